''' <summary>
''' Runs Form1's system commands through DoIt, which picks an item in cboSystem, fills txtA and txtC
''' and presses Do It, then checks the messages in editHelp and the exact commands the board logged.
''' The board's replies decide each outcome: a reply ends in '&gt;' while ACK is on, and an unknown
''' or malformed command gives Error while error reporting is on. Board state carries over within a
''' test until R, which restores ACK, error reporting and inversion, or until the factory reset that
''' WithOpenPort sends on closing.
''' </summary>
Public Class SystemTests
    <Fact>
    Sub SelectingACommandEnablesItsFields()
        WithOpenPort(Sub()
                         Form1.cboSystem.SelectedItem = "B-Write to EEPROM as Text"
                         ' Each command enables only the boxes it uses and relabels them: B takes
                         ' an address and text, C nothing, D a delay.
                         Assert.Equal({True, False, True}, {Form1.txtA.Enabled, Form1.txtB.Enabled, Form1.txtC.Enabled})
                         Assert.Equal("< Text", Form1.labC.Text)
                         Form1.cboSystem.SelectedItem = "C-Turn off ACK"
                         Assert.Equal({False, False, False}, {Form1.txtA.Enabled, Form1.txtB.Enabled, Form1.txtC.Enabled})
                         Form1.cboSystem.SelectedItem = "D-Delay"
                         Assert.Equal({True, False, False}, {Form1.txtA.Enabled, Form1.txtB.Enabled, Form1.txtC.Enabled})
                         Assert.Equal("< Delay", Form1.labA.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub SetAddressMovesCurrentAddress()
        WithOpenPort(Sub()
                         DoIt("A-Set Address", "b")
                         Assert.Equal("b", Form1.txtAddress.Text)
                         Assert.EndsWith("New address set, default address changed", Form1.editHelp.Text)
                         ' aL goes first and is answered with a bare prompt; aAb then moves the
                         ' board to b. Because txtAddress now reads b, WithOpenPort's cleanup
                         ' still reaches the board with bU and bFYeS.
                         Assert.Equal("aL|aAb|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub

    <Fact>
    Sub SetAddressUnacknowledgedKeepsCurrentAddress()
        WithOpenPort(Sub()
                         Form1.txtAddress.Text = "c"
                         DoIt("A-Set Address", "d")
                         ' The board answers only lines that begin with its own address, still a,
                         ' so nothing sent to c gets a reply and the form keeps c.
                         Assert.Equal("c", Form1.txtAddress.Text)
                         Assert.Equal("Cant set address", Form1.editHelp.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub EepromWrittenIsReadAndPrinted()
        WithOpenPort(Sub()
                         DoIt("B-Write to EEPROM as Text", "10", "hi")
                         Assert.EndsWith("'hi' written to EEPROM at 0x10", Form1.editHelp.Text)
                         DoIt("G-Read EEPROM", "10")
                         ' The count 10 is read as hex by the board, so 16 bytes come back: h and
                         ' i as 68 and 69, then fourteen 00s.
                         Assert.EndsWith("Values returned:68 69 00 00 00 00 00 00 00 00 00 00 00 00 00 00 >", Form1.editHelp.Text)
                         DoIt("P-Print contents of EEPROM", "10")
                         ' P stops at the first zero byte, so only hi comes back.
                         Assert.EndsWith("Text returned:hi>", Form1.editHelp.Text)
                         ' Start addresses are hex.
                         DoIt("B-Write to EEPROM as Text", "1A", "ok")
                         DoIt("G-Read EEPROM", "1A")
                         Assert.EndsWith("Values returned:6F 6B 00 00 00 00 00 00 00 00 00 00 00 00 00 00 >", Form1.editHelp.Text)
                         ' Given in lower case, 1a is still expected to go out as 1A, per the log
                         ' below.
                         DoIt("P-Print contents of EEPROM", "1a")
                         Assert.EndsWith("Text returned:ok>", Form1.editHelp.Text)
                         Assert.Equal("aB10 'hi'|aG 10 10|aP 10 10|aB1A 'ok'|aG 1A 10|aP 1A 10|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub

    <Fact>
    Sub AckOffSilencesVersionUntilReset()
        WithOpenPort(Sub()
                         DoIt("C-Turn off ACK")
                         Assert.EndsWith("ACK now off, reset to get it back on", Form1.editHelp.Text)
                         DoIt("V-Version")
                         ' With ACK off the board sends 1.0 with no '>', and the test expects no
                         ' version shown, as with any reply lacking the prompt.
                         Assert.Equal("Version is ", Form1.editHelp.Text)
                         DoIt("R-Reset")
                         Assert.EndsWith("Device now reset, will need to select connect button again", Form1.editHelp.Text)
                         DoIt("V-Version")
                         ' R turns ACK back on, so the prompt returns.
                         Assert.Equal("Version is 1.0>", Form1.editHelp.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub NonInvertStopsPrintAndErrorsOffHidesTheError()
        WithOpenPort(Sub()
                         DoIt("N-Switch to non-invert")
                         Assert.EndsWith("Output for this device is now non-inverted", Form1.editHelp.Text)
                         DoIt("P-Print contents of EEPROM", "10")
                         ' The board honours P only while inverted, so this aP now fails and, with
                         ' error reporting on, its reply is Error.
                         Assert.EndsWith("Text returned:Error>", Form1.editHelp.Text)
                         DoIt("E-Turn off Error Reporting")
                         Assert.EndsWith("Error reporting now off, reset to get it back on", Form1.editHelp.Text)
                         DoIt("P-Print contents of EEPROM", "10")
                         ' With error reporting off the failing aP gets an empty reply, so only
                         ' the prompt follows.
                         Assert.EndsWith("Text returned:>", Form1.editHelp.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub FactoryResetBringsAddressBackToA()
        WithOpenPort(Sub()
                         DoIt("A-Set Address", "b")
                         DoIt("F Factory Reset")
                         Assert.Equal("a", Form1.txtAddress.Text)
                         Assert.EndsWith("Device set back to factory defaults", Form1.editHelp.Text)
                         DoIt("V-Version")
                         Assert.Equal("Version is 1.0>", Form1.editHelp.Text)
                         ' The board honours FYeS only when its previous command was U, so bU must
                         ' come first. The factory state brings the address back to a, so V is
                         ' then sent to a.
                         Assert.EndsWith("bU|bFYeS|aV|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub

    <Fact>
    Sub MacroAndDelayCommandsAreSent()
        WithOpenPort(Sub()
                         ' Only the C box is filled; the board keeps everything after Z as the
                         ' macro.
                         DoIt("Z-Create Macro", c:="an100")
                         Assert.EndsWith("Sent: aZan100", Form1.editHelp.Text)
                         DoIt("T-Test Macro")
                         Assert.EndsWith("Command sent", Form1.editHelp.Text)
                         DoIt("M-Run Macro at start up")
                         Assert.EndsWith("Macro will now run at start up", Form1.editHelp.Text)
                         DoIt("D-Delay", "20")
                         ' The delay is not checked through editHelp; only its aD20 in the log is.
                         Assert.Equal("aZan100|aT|aM|aD20|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub
End Class
