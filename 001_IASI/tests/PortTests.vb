''' <summary>
''' Checks Form1's port handling: the port and speed lists filled at load, what opening sends and
''' enables, closing again, and the message boxes for a missing or unplugged port, after which the
''' form stays closed. The connect buttons are checked against the board's log, which shows control
''' characters as a caret pair.
''' </summary>
Public Class PortTests
    <Fact>
    Sub LoadListsPortsAndSpeeds()
        OnFormThread(Sub()
                         Form1.Show()
                         Assert.Contains("/dev/ttyUSB0", Form1.cboPort.Items.Cast(Of String)())
                         Assert.Equal(16, Form1.cboSpeed.Items.Count)
                         Assert.Equal("38400", Form1.cboSpeed.Text)
                         Form1.Close()
                     End Sub)
    End Sub

    <Fact>
    Sub OpenEnablesPanelsAndSendsPwmValuesThenCloseDisablesThem()
        WithOpenPort(Sub()
                         Assert.Equal("Open", Form1.cmdOpen.Text)
                         Assert.True(Form1.panSystem.Enabled And Form1.panDevice.Enabled)
                         ' Opened was read just after the open click, so these two lines are all
                         ' that opening sent: a PWM value of 100 for each channel.
                         Assert.Equal("awa 100" & vbLf & "awb 100" & vbLf, Opened)
                         ' The second click closes the port, so WithOpenPort's cleanup finds it
                         ' closed and sends no reset.
                         Form1.cmdOpen.PerformClick()
                         Assert.Equal("Closed", Form1.cmdOpen.Text)
                         Assert.False(Form1.panSystem.Enabled Or Form1.panDevice.Enabled)
                         Assert.False(Form1.port1.IsOpen)
                     End Sub)
    End Sub

    <Fact>
    Sub OpenWithNoPortOrAGoneOneIsShownAndStaysClosed()
        OnFormThread(Sub()
                         Form1.Show()
                         ' With no port chosen, exactly one box is expected; MessagesDuring ends
                         ' each text with '|'.
                         Assert.Equal("Choose a port and a speed first|", MessagesDuring(Sub() Form1.cmdOpen.PerformClick()))
                         ' A port that was listed and then unplugged.
                         Form1.cboPort.SelectedIndex = Form1.cboPort.Items.Add("/dev/ttyUSB9")
                         ' Only the start is fixed, as the text goes on with a reason from the
                         ' failed open.
                         Assert.StartsWith("Cannot open /dev/ttyUSB9: ", MessagesDuring(Sub() Form1.cmdOpen.PerformClick()))
                         Assert.Equal("Closed", Form1.cmdOpen.Text)
                         Assert.False(Form1.panSystem.Enabled Or Form1.port1.IsOpen)
                         Form1.Close()
                     End Sub)
    End Sub

    <Fact>
    Sub ConnectShowsTheSignOnInvertedAndNonInverted()
        WithOpenPort(Sub()
                         Form1.cmdInv.PerformClick()
                         Assert.EndsWith("Device a>", Form1.txtInv.Text)
                         ' The board logs a control character as a caret and the character 64
                         ' above it, so ESC shows as ^[ and Ctrl-A as ^A; it answers each Ctrl-A
                         ' with Device and its address.
                         Assert.Equal("^[|^A|^A|^A|", Received().Replace(vbLf, "|"))
                         Form1.cmdNon.PerformClick()
                         Assert.EndsWith("Device a>", Form1.txtNon.Text)
                         ' The non-inverted connect puts a Ctrl-D, which clears the board's
                         ' inverted flag, before its last Ctrl-A.
                         Assert.Equal("^[|^A|^A|^D|^A|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub
End Class
