''' <summary>
''' Checks the IASI module's send helpers against the board at address a, inside WithOpenPort. zV
''' goes to an address the board ignores, so no reply comes. aL is answered with a bare '&gt;' and
''' aV with '1.0&gt;', so SendText1 logs an error only for aV. Getvalue gives 1.0 for aV, and gives
''' 0 with an error in editHelp for aL.
''' </summary>
Public Class IasiModuleTests
    <Fact>
    Sub SendTextGivesNothingWhenNoPromptComes()
        WithOpenPort(Sub() Assert.Equal("", IASI.SendText("zV")))
    End Sub

    <Fact>
    Sub SendText1ReportsAnyReplyButABarePrompt()
        WithOpenPort(Sub()
                         IASI.SendText1("aL")
                         Assert.Equal("", Form1.editHelp.Text)
                         IASI.SendText1("aV")
                         Assert.Equal(vbCrLf & "ERROR when sending aV", Form1.editHelp.Text)
                     End Sub)
    End Sub

    <Fact>
    Sub GetvalueGivesTheTextBeforeThePromptElseZero()
        WithOpenPort(Sub()
                         Assert.Equal("1.0", IASI.Getvalue("aV"))
                         Assert.Equal(0, IASI.Getvalue("aL"))
                         Assert.Equal(vbCrLf & "ERROR obtaining value >", Form1.editHelp.Text)
                     End Sub)
    End Sub
End Class
