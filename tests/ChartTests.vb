''' <summary>
''' Opens each chart kind from the data page, draws it, and checks the image it saves and the folder
''' it remembers. Drawn calls Drin by name and reads a value before closing the form, and FontSizes
''' copies the fsz sizes, so two draws can be compared either side of a long line put into Tb201.
''' AssertChartSaved checks a saved PNG against the last message, slpng and OUPNG.txt. The last test
''' writes the remembered-folder files by hand and restarts with keep:=True to see them read back.
''' </summary>
Public Class ChartTests
    ''' <summary>
    ''' Needs the success message to be the last one in Said; slpng holds the folder without a
    ''' trailing backslash, while the first line of OUPNG.txt holds it with one.
    ''' </summary>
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
                   ' This first save takes the FileName(png) answer, the only dialog answer given.
                   chart.SaveDisplayedGraphTobmpFileToolStripMenuItem.PerformClick()
                   ' No step is left for this dialog, so it is cancelled.
                   chart.SaveDisplayedGraphTobmpFileToolStripMenuItem.PerformClick()
               End Sub,
               FileName(png))
        ' The drawn image must be square and wider than 680 pixels.
        Assert.True(size.Width > 680 AndAlso size.Width = size.Height)
        AssertChartSaved(png)
        ' The cancelled second dialog adds no message of its own.
        Assert.Single(Said, Function(s) s.Contains("Save Request"))
    End Sub

    ''' <summary>Opens a chart from the menu, draws it as a click on it does, and reads it.</summary>
    Private Shared Function Drawn(Of T)(menu As ToolStripMenuItem, read As Func(Of Form, T)) As T
        Dim value As T
        Answer(Sub() menu.PerformClick(),
               Sub(f)
                   ' Reaching Drin by name lets any chart form with a public Drin serve; the form
                   ' is closed before the value is returned.
                   CallByName(f, "Drin", CallType.Method)
                   value = read(f)
                   f.Close()
               End Sub)
        Return value
    End Function

    Private Shared Function FontSizes(chart As Form) As Single()
        ' The array is cloned so that a later draw cannot alter values already read.
        Return CType(CType(Hidden(chart, "fsz"), Single()).Clone(), Single())
    End Function

    ''' <summary>A long first parent line lowers the font size of generation 2 and of no later one.</summary>
    Private Shared Sub AssertALongParentLineShrinksItsGenerationAlone(page As ANCEDENT, menu As ToolStripMenuItem)
        Dim before = Drawn(menu, AddressOf FontSizes)
        ' Seventy wide letters make the first parent line long enough to force a smaller font.
        page.Tb201.Text = New String("W"c, 70)
        Dim after = Drawn(menu, AddressOf FontSizes)
        ' Index 2 is generation 2; on failure the message shows both arrays.
        Assert.True(after(2) < before(2), String.Join(",", before) & " | " & String.Join(",", after))
        ' Every generation from index 3 up must keep its exact size.
        Assert.Equal(before.Skip(3), after.Skip(3))
    End Sub

    <Fact>
    Public Sub ACircleGenerationIsSizedByItsOwnLinesAlone()
        Dim page = Start()
        Behind(page)
        AssertALongParentLineShrinksItsGenerationAlone(page, page.CircleToolStripMenuItem)
    End Sub

    <Fact>
    Public Sub TheSemicircleCentreHoldsTheSubjectLinesAndAGenerationIsSizedByItsOwnLinesAlone()
        Dim page = Start()
        Behind(page)
        page.Tb101.Text = "Henry Jones Smith/Cardiff/Wales/1900"
        ' centre(1) rebuilds a bound from hidden fields: six times the whole part of g1fohi plus
        ' ug1diamadj, so a g1fohi of 12.7 with an adjustment of 4 gives 6 × 12 + 4 = 76, and
        ' cenrad must reach it.
        Dim centre = Drawn(page.SemicircleToolStripMenuItem, Function(f) {CInt(Hidden(f, "cenrad")), CInt((4 + 2) * Int(CSng(Hidden(f, "g1fohi")))) + CInt(Hidden(f, "ug1diamadj"))})
        Assert.True(centre(0) >= centre(1), centre(0) & " < " & centre(1))
        AssertALongParentLineShrinksItsGenerationAlone(page, page.SemicircleToolStripMenuItem)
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
        Answer(Sub() page.RectangleToolStripMenuItem.PerformClick(),
               Sub(f)
                   Dim chart = CType(f, FEILEAC)
                   ' The chart is clicked first; the two size items then switch SizeMode to Zoom
                   ' and back to Normal.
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
        ' The dimensions message must match the width and height of the bitmap saved afterwards.
        Dim dimensions = Said.First(Function(s) s.StartsWith("Chart Dimensions in pixels|"))
        AssertChartSaved(png)
        Using saved As New Bitmap(png)
            Assert.Equal("Chart Dimensions in pixels|Width " & saved.Width & ", Height " & saved.Height, dimensions)
        End Using
    End Sub

    <Fact>
    Public Sub TheNextStartReadsBackTheRememberedFoldersAndFallsBackWhenOneIsMissing()
        Dim page = Start()
        ' A first start leaves C:\ as the remembered data folder.
        Assert.Equal("C:\", IO.File.ReadAllLines("OUANC.txt")(0))
        Dim charts = IO.Directory.CreateDirectory("remembered").FullName
        IO.File.WriteAllText("OUPNG.txt", charts & "\" & vbCrLf)
        ' A folder that does not exist: the next start falls back to C: and rewrites OUANC.txt as
        ' C:\.
        IO.File.WriteAllText("OUANC.txt", "/no/such/folder\" & vbCrLf)
        page = Start(keep:=True)
        ' Neither the valid chart folder nor the missing data folder brings a message.
        Assert.Empty(Said)
        Assert.Equal(charts, slpng)
        Assert.Equal("C:", Hidden(page, "slanc"))
        Assert.Equal("C:\", IO.File.ReadAllLines("OUANC.txt")(0))
        ' A third start, after the rewrite, also shows nothing.
        Start(keep:=True)
        Assert.Empty(Said)
    End Sub
End Class
