''' <summary>
''' Talks to a device through Form1: each routine writes with Form1.Sout, then loops on Form1.t1 as
''' a clock, calling Application.DoEvents so replies can build up in textIn. SendText waits for a
''' "&gt;" prompt; SendText1 and Getvalue build on it and log failures to editHelp.
''' </summary>
Module IASI
    'wait tenms tenths of seconds
    Public Sub wait(ByVal tenms)
        Dim t As Object

        With Form1
            t = .t1

            ' With t1 in tenths of seconds, wait(10) pauses about one second.
            Do While .t1 <= t + tenms
                Application.DoEvents()
            Loop
        End With

    End Sub
    'Pulses on-line reset
    Public Sub Connect(ByVal invert)
        With Form1
            .Sout(Chr(27))
            wait(1)
            .Sout(Chr(1))
            wait(1)
            .Sout(Chr(1))
            wait(1)
            .textIn = ""

            If invert = 0 Then .Sout(Chr(4)) 'invert at end of connection
            wait(10)
            .Sout(Chr(1))
            wait(80)
        End With
    End Sub
    'Send Text
    Public Function SendText(ByVal text)
        Dim i
        With Form1
            SendText = ""
            .textIn = ""
            .Sout(text)
            i = .t1
            ' After ten t1 ticks without a ">" in textIn, the function returns "".
            Do While .t1 < i + 10
                If InStr(.textIn, ">") > 0 Then
                    SendText = .textIn
                    Exit Do
                End If
                Application.DoEvents()
            Loop

        End With
    End Function

    'send text and no value is expected in return
    Public Sub SendText1(ByVal text)
        If SendText(text) <> ">" Then Form1.editHelp.Text = (Form1.editHelp.Text & ControlChars.NewLine & "ERROR when sending ") + text
    End Sub
    'get value of a variable
    Public Function Getvalue(ByVal text)
        Dim s As String
        s = SendText(text)

        Dim i1 As Object = InStr(s, ">") - 1
        Debug.Print("text=" + text + s + " i=" + Str(i1))
        ' No ">" gives i1 = -1 and a leading ">" gives 0, and both return 0; a reply of "42>"
        ' gives i1 = 2 and the value "42".
        If i1 > 0 Then
            Getvalue = Mid(s, 1, i1)
        Else
            Form1.editHelp.Text = Form1.editHelp.Text & ControlChars.NewLine & "ERROR obtaining value " + s
            Getvalue = 0
        End If


    End Function
End Module
