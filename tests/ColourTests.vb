''' <summary>
''' Checks the extra colours kept in ko and counted in mxco. Travx writes them to a file that the
''' next start reads back. The Extra Colours form keeps a picked colour on OK, puts it into cobm and
''' sets caltd, while Cancel restores. Par2ko takes one line at a time and refuses bad ones.
''' PickThenPress supplies the three answers the menu path needs, in order: a mouse-up on PB0, the
''' colour dialog, then OK or Cancel.
''' </summary>
Public Class ColourTests
    <Fact>
    Public Sub ExtraColoursWrittenByTravxAreReadBackAtTheNextStart()
        Start()
        ' Row 2 gets slot 3 and row 4 gets slots 3 and 4, so their counts rise to 3 and 4.
        ko(2, 3, 0) = 10 : ko(2, 3, 1) = 20 : ko(2, 3, 2) = 30 : mxco(2) = 3
        ko(4, 3, 0) = 200 : ko(4, 3, 1) = 0 : ko(4, 3, 2) = 255
        ko(4, 4, 0) = 1 : ko(4, 4, 1) = 2 : ko(4, 4, 2) = 3 : mxco(4) = 4
        Answer(Sub() Assert.True(My.MyProject.Forms.KORMAT.Travx()))
        Assert.StartsWith("Extra Colours File saved successfully|", Said.Single())
        Start(keep:=True)
        Assert.Equal({10, 20, 30, 200, 0, 255, 1, 2, 3}, {ko(2, 3, 0), ko(2, 3, 1), ko(2, 3, 2), ko(4, 3, 0), ko(4, 3, 1), ko(4, 3, 2), ko(4, 4, 0), ko(4, 4, 1), ko(4, 4, 2)})
        ' Untouched rows come back at 2, and slot 4 of row 2, never written, stays -1.
        Assert.Equal({2, 2, 3, 2, 4, 2}, mxco)
        Assert.Equal(-1, ko(2, 4, 0))
    End Sub

    ''' <summary>Format > Extra Colours: a click on the fourth square of row 0 picks a colour there.</summary>
    Private Shared Function PickThenPress(ok As Boolean) As Action(Of Form)()
        ' The mouse-up at x 60, y 10 is the point later read back from cobm(0).
        Return {Sub(f) Raise(CType(f, KORMAT).PB0, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 60, 10, 0)),
                Sub(dialog)
                    ' The colour dialog's swatch grid is found by its type name; its fourth swatch
                    ' is clicked before OK.
                    Dim swatches = dialog.Controls.Cast(Of Control)().Single(Function(c) c.GetType().Name = "BaseColorControl")
                    Raise(swatches.Controls(3), "OnClick", EventArgs.Empty)
                    dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
                End Sub,
                Sub(f) If ok Then CType(f, KORMAT).CmdOK.PerformClick() Else CType(f, KORMAT).CmdCncl.PerformClick()}
    End Function

    <Fact>
    Public Sub AnExtraColourIsKeptByOkAndOfferedToTheChartsWhileCancelRestores()
        Dim page = Start()
        Answer(Sub() page.ExtraColoursToolStripMenuItem.PerformClick(), PickThenPress(ok:=False))
        ' Cancel leaves slot 3 of row 0 unset, its count at 2 and caltd false.
        Assert.Equal({-1, -1, -1}, {ko(0, 3, 0), ko(0, 3, 1), ko(0, 3, 2)})
        Assert.Equal(2, mxco(0))
        Assert.False(caltd)

        page = Start()
        Answer(Sub() page.ExtraColoursToolStripMenuItem.PerformClick(), PickThenPress(ok:=True))
        Dim picked = My.MyProject.Forms.KORMAT.ColorDialog1.Color
        Assert.Equal({CInt(picked.R), CInt(picked.G), CInt(picked.B)}, {ko(0, 3, 0), ko(0, 3, 1), ko(0, 3, 2)})
        Assert.Equal(3, mxco(0))
        Assert.True(caltd)
        ' The picked colour must show in cobm(0) at the clicked point.
        Assert.Equal(picked.ToArgb(), cobm(0).GetPixel(60, 10).ToArgb())
    End Sub

    <Fact>
    Public Sub Par2koTakesLinesInSlotOrderAndRefusesValuesOutOfBounds()
        Dim page = Start()
        Dim colours = My.MyProject.Forms.KORMAT
        Assert.True(CBool(Rule(colours, "Par2ko", 8, "1,2,3")))
        Assert.Equal({1, 2, 3, 4}, {ko(1, 4, 0), ko(1, 4, 1), ko(1, 4, 2), mxco(1)})
        ' Slot 3 is still unset under slot 4: the row drops back to its standard colours, which draw.
        Answer(Sub() page.ExtraColoursToolStripMenuItem.PerformClick())
        Assert.Equal(2, mxco(1))
        ' Point 27,10 of cobm(1) shows the standard colour (0, 0, 205).
        Assert.Equal(Color.FromArgb(0, 0, 205).ToArgb(), cobm(1).GetPixel(27, 10).ToArgb())
        ' All -1 clears a slot without failing, and mxco(5) stays at 2.
        Assert.True(CBool(Rule(colours, "Par2ko", 18, "-1,-1,-1")))
        Assert.Equal({-1, 2}, {ko(5, 5, 0), mxco(5)})
        ' Index 19, a value of 256, a value of -2 and a line of two values are each refused.
        Assert.False(CBool(Rule(colours, "Par2ko", 19, "4,5,6")))
        Assert.False(CBool(Rule(colours, "Par2ko", 1, "4,5,256")))
        Assert.False(CBool(Rule(colours, "Par2ko", 1, "-2,5,6")))
        Assert.False(CBool(Rule(colours, "Par2ko", 1, "4,5")))
        ' Refused lines leave row 0 untouched.
        Assert.Equal({-1, 2}, {ko(0, 3, 0), mxco(0)})
    End Sub
End Class
