''' <summary>
''' Drives the activation page from its menu item and checks the refusals. One incomplete entry and
''' two wrong ones count as three failures, so the third entry draws both a failure message and the
''' closing one. After that the menu item is off, nord stays "Demonstration", Save As stays off and
''' no ACTIVATE.txt exists.
''' </summary>
Public Class ActivationTests
    ''' <summary>
    ''' Builds one answer for the activation form: it fills the four boxes from pairs(0) to pairs(3)
    ''' and presses Button1, so each call needs at least four strings.
    ''' </summary>
    Private Shared Function Enter(ParamArray pairs() As String) As Action(Of Form)
        Return Sub(f)
                   Dim page = CType(f, GNIOM)
                   page.Txt1.Text = pairs(0) : page.Txt2.Text = pairs(1) : page.Txt3.Text = pairs(2) : page.Txt4.Text = pairs(3)
                   page.Button1.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub ActivationRefusesIncompleteAndWrongCodesAndClosesAtTheThirdFailure()
        Dim page = Start()
        ' Activation codes are made of digits only, so letters are always wrong.
        Answer(Sub() page.ActivationToolStripMenuItem.PerformClick(),
               Enter("AB", "CD", "E", "FG"), Enter("AB", "CD", "EF", "GH"), Enter("ZZ", "ZZ", "ZZ", "ZZ"))
        Assert.Equal({"Failed|Incomplete Code Entry",
                      "Activation attempt has FAILED|Correct Activation Codes NOT entered.",
                      "Activation attempt has FAILED|Correct Activation Codes NOT entered.",
                      "The Activation Page will now close|Three failed attempts at activation have been made." & vbCrLf & vbCrLf & "Go to menu > User > Registration."}, Said)
        Assert.False(page.ActivationToolStripMenuItem.Enabled)
        Assert.Equal("Demonstration", nord)
        Assert.False(page.SaveAsToolStripMenuItem.Enabled)
        Assert.False(IO.File.Exists("ACTIVATE.txt"))
    End Sub
End Class
