' 003's own IASI module drives Form1 here: its connect sequence, and its errors by message box.
Public Class IasiModuleTests
    <Fact>
    Sub ConnectSendsEmptyLinesThenTheSignOnIsShown()
        WithOpenPort(Sub()
                         Form1.cmdInv.PerformClick()
                         Assert.EndsWith("Device a>", Form1.txtInv.Text)
                         ' Connect sends three empty lines, which the board skips, then a single
                         ' Ctrl-A, logged as ^A.
                         Assert.Equal("|||^A|", Received().Replace(vbLf, "|"))
                         Form1.cmdNon.PerformClick()
                         Assert.EndsWith("Device a>", Form1.txtNon.Text)
                         ' The non-inverted connect puts a Ctrl-D before its Ctrl-A.
                         Assert.Equal("|||^D|^A|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub

    <Fact>
    Sub CommandAcknowledgedShowsNoMessage()
        WithOpenPort(Sub()
                         ' Errors show here as message boxes, so no box means the hh command was
                         ' acknowledged.
                         Assert.Equal("", MessagesDuring(Sub() Click(Form1.rdoHalf)))
                         Assert.Equal("ahh|", Received().Replace(vbLf, "|"))
                     End Sub)
    End Sub

    <Fact>
    Sub ValueIsTheTextBeforeThePrompt()
        SetInputs("da=1")
        WithOpenPort(Sub()
                         ' No box is expected, and line a reads 1 from the file written before
                         ' opening.
                         Assert.Equal("", MessagesDuring(Sub() Click(Form1.rdoIpA)))
                         Assert.True(Form1.chkA.Checked)
                     End Sub)
    End Sub

    <Fact>
    Sub ErrorsAreShownByMessageBox()
        WithOpenPort(Sub()
                         ' zV goes to an address the board ignores, giving an empty result and no
                         ' box.
                         Assert.Equal("", IASI.SendText("zV"))
                         ' aV's reply 1.0> is not a bare prompt, so SendText1 shows one box; aL's
                         ' bare '>' leaves Getvalue no value, so it gives 0 and shows one box too.
                         Assert.Equal("ERROR when sending aV|", MessagesDuring(Sub() IASI.SendText1("aV")))
                         Assert.Equal("ERROR obtaining value >|", MessagesDuring(Sub() Assert.Equal(0, IASI.Getvalue("aL"))))
                     End Sub)
    End Sub
End Class
