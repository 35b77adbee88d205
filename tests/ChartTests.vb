Public Class ChartTests
    Private Shared Sub AssertChartSaved(png As String)
        Assert.StartsWith("Save Request Successful|Displayed Chart has been saved to:", Said.Last())
        Using chart As New Bitmap(png)
            ' The subject sits in the middle, drawn in the first centre colour (light green).
            Assert.Equal(Color.FromArgb(255, 144, 238, 144), chart.GetPixel(chart.Width \ 2, chart.Height \ 2))
        End Using
        Assert.Equal(IO.Path.GetDirectoryName(png), slpng)
        Assert.Equal(IO.Path.GetDirectoryName(png) & "\", IO.File.ReadAllLines("OUPNG.txt")(0))
    End Sub

    <Fact>
    Public Sub CircleChartDrawsTheDataPageAndSavesAPng()
        Dim page = Start()
        Dim png = IO.Path.Combine(IO.Directory.CreateDirectory("circle").FullName, "chart.png")
        Dim size As Size
        Answer(Sub() page.CircleToolStripMenuItem.PerformClick(),
               Sub(f)
                   Dim chart = CType(f, CIOR)
                   chart.Drin()
                   size = chart.ChtC.Image.Size
                   chart.SaveDisplayedGraphTobmpFileToolStripMenuItem.PerformClick()
               End Sub,
               FileName(png))
        Assert.True(size.Width > 680 AndAlso size.Width = size.Height)
        AssertChartSaved(png)
    End Sub

    <Fact>
    Public Sub SemicircleChartDrawsTheDataPageAndSavesAPng()
        Dim page = Start()
        Dim png = IO.Path.Combine(IO.Directory.CreateDirectory("semicircle").FullName, "chart.png")
        Dim image As Image = Nothing
        Answer(Sub() page.SemicircleToolStripMenuItem.PerformClick(),
               Sub(f)
                   Dim chart = CType(f, LEATH)
                   chart.Drin()
                   image = chart.ChtL.Image
                   chart.SaveDisplayedToolStripMenuItem.PerformClick()
               End Sub,
               FileName(png))
        Assert.NotNull(image)
        Assert.StartsWith("Save Request Successful|", Said.Last())
        Assert.Equal(IO.Path.GetDirectoryName(png), slpng)
        Using saved As New Bitmap(png)
            Assert.Equal(image.Size, saved.Size)
        End Using
    End Sub

    <Fact>
    Public Sub RectangleChartDrawsTheDataPageAndSavesAPngItsFolderRemembered()
        Dim page = Start()
        Dim png = IO.Path.Combine(IO.Directory.CreateDirectory("rectangle").FullName, "chart.png")
        Dim whole, actual As Boolean
        Answer(Sub() page.ButterflyToolStripMenuItem.PerformClick(),
               Sub(f)
                   Dim chart = CType(f, FEILEAC)
                   Raise(chart.ChtA, "OnClick", EventArgs.Empty)
                   chart.WholeChartToolStripMenuItem.PerformClick()
                   whole = chart.ChtA.SizeMode = PictureBoxSizeMode.Zoom
                   chart.ActualSizeChartToolStripMenuItem.PerformClick()
                   actual = chart.ChtA.SizeMode = PictureBoxSizeMode.Normal
                   chart.ChartDimensionsToolStripMenuItem.PerformClick()
                   chart.SaveDisplayedGraphTobmpFileToolStripMenuItem.PerformClick()
               End Sub,
               FileName(png))
        Assert.True(whole AndAlso actual)
        Dim dimensions = Said.First(Function(s) s.StartsWith("Chart Dimensions in pixels|"))
        AssertChartSaved(png)
        Using saved As New Bitmap(png)
            Assert.Equal("Chart Dimensions in pixels|Width " & saved.Width & ", Height " & saved.Height, dimensions)
        End Using
    End Sub

    <Fact>
    Public Sub TheNextStartReadsBackTheRememberedFoldersAndFallsBackWhenOneIsMissing()
        Dim page = Start()
        Assert.Equal("C:\", IO.File.ReadAllLines("OUANC.txt")(0))
        Dim charts = IO.Directory.CreateDirectory("remembered").FullName
        IO.File.WriteAllText("OUPNG.txt", charts & "\" & vbCrLf)
        IO.File.WriteAllText("OUANC.txt", "/no/such/folder\" & vbCrLf)
        page = Start(keep:=True)
        Assert.Empty(Said)
        Assert.Equal(charts, slpng)
        Assert.Equal("C:", Hidden(page, "slanc"))
        Assert.Equal("C:\", IO.File.ReadAllLines("OUANC.txt")(0))
        Start(keep:=True)
        Assert.Empty(Said)
    End Sub
End Class
