Public Class ColourTests
    <Fact>
    Public Sub ExtraColoursWrittenByTravxAreReadBackAtTheNextStart()
        Start()
        ko(2, 3, 0) = 10 : ko(2, 3, 1) = 20 : ko(2, 3, 2) = 30 : mxco(2) = 3
        ko(4, 3, 0) = 200 : ko(4, 3, 1) = 0 : ko(4, 3, 2) = 255
        ko(4, 4, 0) = 1 : ko(4, 4, 1) = 2 : ko(4, 4, 2) = 3 : mxco(4) = 4
        Answer(Sub() Assert.True(My.MyProject.Forms.KORMAT.Travx()))
        Assert.StartsWith("Extra Colours File saved successfully|", Said.Single())
        Start(keep:=True)
        Assert.Equal({10, 20, 30, 200, 0, 255, 1, 2, 3}, {ko(2, 3, 0), ko(2, 3, 1), ko(2, 3, 2), ko(4, 3, 0), ko(4, 3, 1), ko(4, 3, 2), ko(4, 4, 0), ko(4, 4, 1), ko(4, 4, 2)})
        Assert.Equal({2, 2, 3, 2, 4, 2}, mxco)
        Assert.Equal(-1, ko(2, 4, 0))
    End Sub
End Class
