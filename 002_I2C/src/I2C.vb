' Sends text commands through i2c_form and reads replies: Sout writes, textIn collects the reply,
' and the counter t1 times the waits and timeouts. Replies end with a ">" prompt.
Option Explicit On 
Option Strict Off
Module i2c
	Sub wait(ByVal tenms)
		Dim x : With i2c_form
			' Busy-waits until t1 passes start plus tenms, calling DoEvents so the form keeps
			' running.
			x = .t1 : Do While .t1 <= x + tenms
				System.Windows.Forms.Application.DoEvents()
			Loop
		End With
	End Sub
	Sub Connect(ByVal invert)
		With i2c_form
			.Sout("") : wait(1)
			.Sout("") : wait(1)
			.Sout("") : wait(1)
			.textIn = ""
			If invert = 0 Then .Sout(Chr(4))
			.Sout(Chr(1)) : wait(80)
		End With
	End Sub
	Function SendText(ByVal text)
		With i2c_form
			SendText = ""
			.textIn = ""
			.Sout(text)
			Dim x As Object = .t1
			Do While .t1 < x + 10
				' Returns all of textIn once a ">" appears, or an empty string after 10 ticks of
				' t1.
				If InStr(.textIn, ">") > 0 Then SendText = .textIn : Exit Do
				System.Windows.Forms.Application.DoEvents()
			Loop
		End With
	End Function
	Sub SendText1(ByVal text)
		If SendText(text) <> ">" Then
			i2c_form.editHelp.Text = i2c_form.editHelp.Text + vbCrLf + "ERROR when sending " + text
		End If
	End Sub
	Function Getvalue(ByVal text)
		Dim ret As String, i As Object : ret = SendText(text)
		i = InStr(ret, ">") - 1
		Debug.Print("text=" + text + ret + " i=" + Str(i))
		' Reply "42>" gives i = 2 and returns "42". A reply that starts with ">" or has none logs
		' an error and returns 0.
		If i > 0 Then Getvalue = Mid(ret, 1, i) Else i2c_form.editHelp.Text += vbCrLf + "ERROR obtaining value " + ret : Getvalue = 0
	End Function
End Module
