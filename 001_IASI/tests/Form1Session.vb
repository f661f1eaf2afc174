' Shared by the tests of 001 and 003, which both drive Form1.
Module Form1Session
    ' What the board received while the port was opened.
    Public Opened As String

    ' Shows Form1, opens the stand-in's port and runs body; then sets the board back to its
    ' factory state and closes the form.
    Sub WithOpenPort(ByVal body As Action)
        OnFormThread(Sub()
                         Form1.Show()
                         Received()
                         ' A user takes a while before opening: the spinners send only once Timer1 has ticked.
                         IASI.wait(1)
                         Form1.cboPort.SelectedItem = "/dev/ttyUSB0"
                         Form1.cmdOpen.PerformClick()
                         Opened = Received()
                         Try
                             body()
                         Finally
                             If Form1.port1.IsOpen Then
                                 Form1.Sout(Form1.txtAddress.Text & "U")
                                 Form1.Sout(Form1.txtAddress.Text & "FYeS")
                                 IASI.wait(5)
                                 Form1.port1.Close()
                             End If
                             Form1.Close()
                         End Try
                     End Sub)
    End Sub

    ' Chooses a system command, fills its boxes and presses Do It.
    Sub DoIt(ByVal command As String, Optional ByVal a As String = "", Optional ByVal c As String = "")
        Form1.cboSystem.SelectedItem = command
        Form1.txtA.Text = a
        Form1.txtC.Text = c
        Form1.cmdDoIt.PerformClick()
    End Sub
End Module
