''' <summary>
''' Checks i2c_form against the same board as Form1: its lists at load, opening and closing, the
''' boxes for a missing or unplugged port, and the Send box, whose reply is added to editHelp. Its
''' own WithOpenPort opens without waiting for a timer. Unlike Form1's, it sends no reset
''' afterwards, so board state left by a test is not undone here.
''' </summary>
Public Class I2cFormTests
    ' Shows i2c_form, opens the stand-in's port and runs body, then closes the form.
    Sub WithOpenPort(ByVal body As Action)
        OnFormThread(Sub()
                         i2c_form.Show()
                         i2c_form.cboPort.SelectedItem = "/dev/ttyUSB0"
                         i2c_form.cmdOpen.PerformClick()
                         Try
                             body()
                         Finally
                             i2c_form.Close()
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Sub LoadListsPortsAndSpeeds()
        OnFormThread(Sub()
                         i2c_form.Show()
                         Assert.Contains("/dev/ttyUSB0", i2c_form.cboPort.Items.Cast(Of String)())
                         Assert.Equal(16, i2c_form.cboSpeed.Items.Count)
                         Assert.Equal("38400", i2c_form.cboSpeed.Text)
                         i2c_form.Close()
                     End Sub)
    End Sub

    <Fact>
    Sub OpenEnablesSendingThenCloseDisablesIt()
        WithOpenPort(Sub()
                         Assert.Equal("Open", i2c_form.cmdOpen.Text)
                         Assert.True(i2c_form.panSystem.Enabled)
                         i2c_form.cmdOpen.PerformClick()
                         Assert.Equal("Closed", i2c_form.cmdOpen.Text)
                         Assert.False(i2c_form.panSystem.Enabled)
                         Assert.False(i2c_form.port1.IsOpen)
                     End Sub)
    End Sub

    <Fact>
    Sub OpenWithNoPortOrAGoneOneIsShownAndStaysClosed()
        OnFormThread(Sub()
                         i2c_form.Show()
                         Assert.Equal("Choose a port and a speed first|", MessagesDuring(Sub() i2c_form.cmdOpen.PerformClick()))
                         ' A port that was listed and then unplugged.
                         i2c_form.cboPort.SelectedIndex = i2c_form.cboPort.Items.Add("/dev/ttyUSB9")
                         Assert.StartsWith("Cannot open /dev/ttyUSB9: ", MessagesDuring(Sub() i2c_form.cmdOpen.PerformClick()))
                         Assert.Equal("Closed", i2c_form.cmdOpen.Text)
                         Assert.False(i2c_form.panSystem.Enabled Or i2c_form.port1.IsOpen)
                         i2c_form.Close()
                     End Sub)
    End Sub

    <Fact>
    Sub SendShowsTheReplyOrNothingWithoutAPrompt()
        WithOpenPort(Sub()
                         ' Empties the board's log of anything sent on opening, so the final check
                         ' sees just the two sends.
                         Received()
                         i2c_form.txtSend.Text = "aV"
                         i2c_form.cmdSend.PerformClick()
                         ' aV is answered with 1.0 and the prompt, added after a line break.
                         Assert.Equal(vbCrLf & "1.0>", i2c_form.editHelp.Text)
                         i2c_form.txtSend.Text = "zV"
                         i2c_form.cmdSend.PerformClick()
                         ' zV is for an address the board does not answer, so only the line break
                         ' is added.
                         Assert.Equal(vbCrLf & "1.0>" & vbCrLf, i2c_form.editHelp.Text)
                         Assert.Equal("aV|zV|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub
End Class
