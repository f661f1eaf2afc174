''' <summary>
''' Talks to a device through Form1: Sout writes text, replies collect in Form1.textIn, and Form1.t1
''' acts as a tick counter. Connect sends the opening sequence first. SendText then polls up to 10
''' ticks for a reply containing "&gt;", which SendText1 checks and Getvalue parses.
''' </summary>
Module IASI
    'waits until the timer counter has advanced by tenms
    Public Sub wait(ByVal tenms)
        Dim ta = Form1.t1
        ' The loop exits only once t1 passes ta + tenms, so wait(1) lasts at least one full tick;
        ' DoEvents lets the form keep processing events meanwhile.
        While Form1.t1 <= ta + tenms : Application.DoEvents() : End While
    End Sub
    Public Sub Connect(ByVal invert)
        With Form1
            .Sout("") : wait(1) : .Sout("") : wait(1)
            .Sout("") : wait(1) : .textIn = ""
            If invert = 0 Then .Sout(Chr(4))
            .Sout(Chr(1))
            wait(80)
        End With
    End Sub
    Public Function SendText(ByVal text)
        'clears input
        'writes text
        'wait.SendText result
        'text=result
        With Form1 : SendText = "" : .textIn = ""
            .Sout(text) : Dim ta = .t1 : While .t1 < ta + 10
                If InStr(.textIn, ">") > 0 Then
                    SendText = .textIn
                    Exit While
                End If
                Application.DoEvents() 'espera algun segundo
            End While
        End With
    End Function
    Public Sub SendText1(ByVal text)
        If SendText(text) <> ">" Then
            MsgBox("ERROR when sending " + text)
        End If
    End Sub
    Public Function Getvalue(ByVal text)
        Dim s As String = SendText(text)
        ' For example, the reply "25>" gives i = 2 and returns "25", while a bare ">" or a reply
        ' without ">" gives i <= 0 and returns 0 after a message.
        Dim i = InStr(s, ">") - 1
        Debug.Print("text=" + text + s + " i=" + Str$(i))
        If i > 0 Then Return Mid(s, 1, i) Else MsgBox("ERROR obtaining value " + s) : Return 0
    End Function
End Module
