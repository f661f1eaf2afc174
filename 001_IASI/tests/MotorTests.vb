''' <summary>
''' Drives Form1's motor, channel and line controls on an open port and checks the form's state
''' together with the exact commands the board logged, read through Received. The log is emptied
''' once the port has opened, so each expected log starts after the opening sends. An empty editHelp
''' shows that no error was reported. Line levels and the A/D reading come from the file that
''' SetInputs writes, which the board reads afresh at each query, so a test can change them before
''' or while the port is open.
''' </summary>
Public Class MotorTests
    <Fact>
    Sub StepsRunsDownToZero()
        WithOpenPort(Sub()
                         Form1.txtSteps.Text = "20"
                         Form1.cmdSteps.PerformClick()
                         Assert.Equal(20, Form1.progSteps.Maximum)
                         ' At as100 the board removes 100 steps a second from its count, so an20
                         ' is done after 0.2 s (20 - floor(0.2 × 100) = 0); the bar is expected
                         ' back at 0 of 20 once the board reports none left.
                         Assert.Equal(0, Form1.progSteps.Value)
                         ' Only the start of the log is fixed, so any number of further an queries
                         ' may follow the first.
                         Assert.StartsWith("as100|au3|ahf|ar0|an20|an|", Received().Replace(vbLf, "|"))
                         Assert.Equal("", Form1.editHelp.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub ContinuousFillsProgressAndStopEmptiesIt()
        WithOpenPort(Sub()
                         Form1.cmdContinuous.PerformClick()
                         ' ac gives the board no count, only a flag, and the test expects a full
                         ' bar until Stop, whose ax clears both the flag and the count.
                         Assert.Equal(Form1.progSteps.Maximum, Form1.progSteps.Value)
                         Form1.cmdStop.PerformClick()
                         Assert.Equal(0, Form1.progSteps.Value)
                         Assert.Equal("as100|au3|ahf|ar0|ac|ax|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub

    <Fact>
    Sub HalfStepAndBackAreSent()
        WithOpenPort(Sub()
                         ' Click raises each radio button's mouse click; the log at the end
                         ' expects one command per click, in order: hh, r1, hf, r0.
                         Click(Form1.rdoHalf)
                         Click(Form1.rdoBack)
                         Assert.Equal({False, True, False, True}, {Form1.rdoFull.Checked, Form1.rdoHalf.Checked, Form1.rdoForward.Checked, Form1.rdoBack.Checked})
                         Click(Form1.rdoFull)
                         Click(Form1.rdoForward)
                         Assert.Equal({True, False, True, False}, {Form1.rdoFull.Checked, Form1.rdoHalf.Checked, Form1.rdoForward.Checked, Form1.rdoBack.Checked})
                         Assert.Equal("ahh|ar1|ahf|ar0|", Received().Replace(vbLf, "|"))
                         Assert.Equal("", Form1.editHelp.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub ChannelsTurnAndPwmFollowsItsSpinner()
        WithOpenPort(Sub()
                         ' In the expected log each of B's forward and back is followed by ea1,
                         ' while A's clicks send ma alone.
                         Click(Form1.rdoForwardA) : Click(Form1.rdoBackA) : Click(Form1.rdoOffA)
                         Click(Form1.rdoForwardB) : Click(Form1.rdoBackB) : Click(Form1.rdoOffB)
                         Assert.True(Form1.rdoOffA.Checked And Form1.rdoOffB.Checked And Not Form1.rdoBackB.Checked)
                         Form1.chkPwmA.Checked = True
                         Assert.True(Form1.spnA.Enabled)
                         ' Pausing lets Timer1 tick so that the spinner change is sent: the log
                         ' expects awa 50 between the awa-a and awa-d sent by ticking and clearing
                         ' the box.
                         IASI.wait(1)
                         Form1.spnA.Value = 50
                         Form1.chkPwmA.Checked = False
                         Assert.False(Form1.spnA.Enabled)
                         Form1.chkPwmB.Checked = True
                         IASI.wait(1)
                         Form1.spnB.Value = 60
                         Form1.chkPwmB.Checked = False
                         Assert.Equal("ama1|ama2|ama0|amb1|aea1|amb2|aea1|amb0|awa-a|awa 50|awa-d|awb-a|awb 60|awb-d|", Received().Replace(vbLf, "|"))
                         Assert.Equal("", Form1.editHelp.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub LinesReadAsInputsAndDriveAsOutputs()
        ' Written before the port opens, so the first read of line a, once it is an input, gives
        ' 1.
        SetInputs("da=1")
        WithOpenPort(Sub()
                         Click(Form1.rdoIpA)
                         Assert.True(Form1.chkA.Checked)
                         Assert.False(Form1.chkA.Enabled)
                         Click(Form1.rdoOpB)
                         Assert.True(Form1.chkB.Enabled)
                         Form1.chkB.Checked = True
                         ' The ada1 after the read is expected as well; the board ignores a driven
                         ' level while a line is an input, since it answers reads of input lines
                         ' from the file.
                         Assert.Equal("ada-i|ada|ada1|adb-o|adb0|adb1|", Received().Replace(vbLf, "|"))
                         Assert.Equal("", Form1.editHelp.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub MonitorInputsFollowsTheBoard()
        SetInputs("v=512")
        WithOpenPort(Sub()
                         Click(Form1.rdoIpA)
                         Form1.chkMon.Checked = True
                         ' The wait gives monitoring time to query the board; da is missing from
                         ' the file, which the board reads as 0, so chkA stays clear.
                         IASI.wait(30)
                         Assert.Equal("512", Form1.txtAtoD.Text)
                         Assert.False(Form1.chkA.Checked)
                         ' Changed while monitoring runs; the next queries pick up 300 and a high
                         ' line a without any action on the form.
                         SetInputs("v=300" & vbLf & "da=1")
                         IASI.wait(30)
                         Assert.Equal("300", Form1.txtAtoD.Text)
                         Assert.True(Form1.chkA.Checked)
                         Form1.chkMon.Checked = False
                     End Sub)
    End Sub

    <Fact>
    Sub DoubleClickClearsTheLog()
        ' Needs no port: only the form is shown, and Click raises OnMouseDoubleClick in place of a
        ' click.
        OnFormThread(Sub()
                         Form1.Show()
                         Form1.editHelp.Text = "old"
                         Click(Form1.editHelp, "OnMouseDoubleClick")
                         Assert.Equal("", Form1.editHelp.Text)
                         Form1.Close()
                     End Sub)
    End Sub
End Class
