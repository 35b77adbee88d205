''' <summary>
''' Drives the data page: clicking a box opens the DENTED editor, Save As and Open round-trip an
''' .anc file, and closing is checked against unsaved changes. The parsing helpers Opars, Tars,
''' TSars and SngSp are called directly. Edit wraps one change to the editor and a press of OK or
''' Cancel, so each box edit is a single Answer call. The editor's OK sets nas, and closing reads
''' it.
''' </summary>
Public Class DataPageTests
    Private Shared Function Edit(change As Action(Of DENTED), Optional ok As Boolean = True) As Action(Of Form)
        Return Sub(f)
                   Dim editor = CType(f, DENTED)
                   change(editor)
                   If ok Then editor.OK_Button.PerformClick() Else editor.Cancel_Button.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub ABoxClickedOpensTheEditorWhoseOkJoinsTheLinesAndCancelKeepsTheBox()
        Dim page = Start()
        Dim lines As String = Nothing
        Answer(Sub() Raise(page.Tb201, "OnClick", EventArgs.Empty),
               Edit(Sub(d)
                        ' Records the title, the first line and whether Txe5 shows, all before any
                        ' edit.
                        lines = d.Text & "|" & d.Txe1.Text & "|" & d.Txe5.Visible
                        ' The padding around the dates is dropped when the lines are joined,
                        ' giving William Jones/1880-1950/Cardiff.
                        d.Txe2.Text = " 1880-1950 "
                        Raise(d, "OnActivated", EventArgs.Empty) ' back from another window
                        d.Txe4.Text = "Cardiff"
                    End Sub))
        Assert.Equal("Data Entry/Edit - Male Parent|William Jones|False", lines)
        Assert.Equal("William Jones/1880-1950/Cardiff", page.Tb201.Text)
        Assert.True(nas)

        ' Cleared so the Cancel case can show that it leaves nas unset.
        nas = False
        Answer(Sub() Raise(page.Tb202, "OnClick", EventArgs.Empty),
               Edit(Sub(d)
                        d.Txe1.Text = "Changed"
                        Raise(d, "OnActivated", EventArgs.Empty)
                    End Sub, ok:=False))
        Assert.Equal("Mary Smith", page.Tb202.Text)
        Assert.False(nas)

        ' The event is kept to see the editor turn the slash into Chr(0), since a slash would
        ' split the line.
        Dim slash As New KeyPressEventArgs("/"c)
        Answer(Sub() Raise(page.Tb101, "OnClick", EventArgs.Empty),
               Edit(Sub(d)
                        lines = d.Text & "|" & d.Txe3.Text & "|" & d.Txe11.Text & "|" & d.Txe12.Visible
                        Raise(d.Txe12, "OnKeyPress", slash)
                        d.Txe12.Text = "Twelfth"
                    End Sub))
        Assert.Equal("Data Entry/Edit - Subject(s) of Chart||Jones|True", lines)
        Assert.Equal(Chr(0), slash.KeyChar)
        ' The lines are rejoined with slashes; the empty third line stays as the double slash, and
        ' the twelfth goes last.
        Assert.Equal("Henry/Jones//Susan/Jones//Clare/Jones//Jeremy/Jones/Twelfth", page.Tb101.Text)

        ' Twelve lines, each over thirty characters: the twelfth must reach Txe12 whole, and
        ' Cancel must leave the box as it was.
        Dim longer = String.Join("/", Enumerable.Range(1, 12).Select(Function(i) "Line " & i & " of a subject longer than thirty"))
        page.Tb101.Text = longer
        Answer(Sub() Raise(page.Tb101, "OnClick", EventArgs.Empty), Edit(Sub(d) lines = d.Txe12.Text, ok:=False))
        Assert.Equal("Line 12 of a subject longer than thirty", lines)
        Assert.Equal(longer, page.Tb101.Text)
    End Sub

    <Fact>
    Public Sub InNormalModeSaveAsWritesTheAncFileOpenReadsItBackAndNewClearsTheBoxes()
        Dim page = Start()
        Behind(page)
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory("data").FullName, "family.anc")
        ' Deleted first so that the check reads only what this save writes.
        IO.File.Delete(file)
        Answer(Sub() page.SaveAsToolStripMenuItem.PerformClick(), FileName(file))
        Dim written = IO.File.ReadAllLines(file)
        ' Three heading lines come first, then one line per box giving generation, box number and
        ' text.
        Assert.Equal({"ANCESTOR FILE Format - Extension (.anc)", "Avoid manual edits to this ASCII/ANSI text file", "This file written by ANCESTORS",
                      "1,1,Henry/Jones//Susan/Jones//Clare/Jones//Jeremy/Jones", "2,1,William Jones"}, written.Take(5))
        Assert.Equal("6,18,Maria Gaskill/1820-1902", written.Last())
        ' Three headings plus 39 box lines.
        Assert.Equal(3 + 39, written.Length)
        Assert.Equal(IO.Path.GetDirectoryName(file) & "\", IO.File.ReadAllLines("OUANC.txt")(0))
        Assert.Equal("Ancestor Charts Data Page - " & file, page.Text)

        Answer(Sub() page.NewToolStripMenuItem.PerformClick())
        ' New empties the boxes, checked here on three of them, and turns Save off.
        Assert.Equal("", page.Tb101.Text & page.Tb201.Text & page.Tb618.Text)
        Assert.False(page.SaveToolStripMenuItem.Enabled)

        Answer(Sub() page.OpenToolStripMenuItem.PerformClick(), FileName(file))
        Assert.Equal("Ancestor File Opened Successfully|Filename " & file, Said.Last())
        Assert.Equal("Henry/Jones//Susan/Jones//Clare/Jones//Jeremy/Jones", page.Tb101.Text)
        Assert.Equal("Maria Gaskill/1820-1902", page.Tb618.Text)
        Assert.True(page.SaveToolStripMenuItem.Enabled)
        ' slanc holds the folder without the trailing backslash that OUANC.txt keeps.
        Assert.Equal(IO.Path.GetDirectoryName(file), Hidden(page, "slanc"))
    End Sub

    <Fact>
    Public Sub ClosingWithUnsavedChangesInNormalModeIsInterceptedAndChangedColoursAreSaved()
        Dim page = Start()
        Behind(page)
        ' With unsaved changes the close is stopped, and two messages follow: Reminder, then
        ' Action needed.
        nas = True
        Answer(Sub() page.Close())
        Assert.False(page.IsDisposed)
        Assert.Equal({"Reminder", "Action needed"}, Said.Select(Function(s) s.Split("|"c)(0)))

        nas = False
        ' With caltd true and nothing unsaved, the close goes ahead and writes EXTRACOL.txt, which
        ' must hold the changed colour 7,8,9.
        caltd = True
        ko(1, 3, 0) = 7 : ko(1, 3, 1) = 8 : ko(1, 3, 2) = 9
        Answer(Sub() page.Close())
        Assert.True(page.IsDisposed)
        Assert.Contains("7,8,9", IO.File.ReadAllLines("EXTRACOL.txt"))
    End Sub

    <Fact>
    Public Sub OparsSkipsHeadingsAndLinesOutsideTheBoxesAndBuildsTheBoxNumber()
        Dim page = Start()
        Assert.False(CBool(Rule(page, "Opars", "ANCESTOR FILE Format - Extension (.anc)")))
        ' Generation 7 is past the last row, box 33 past the last box, and box 0 before the first.
        Assert.False(CBool(Rule(page, "Opars", "7,01,Too old")))
        Assert.False(CBool(Rule(page, "Opars", "6,33,Past the row")))
        Assert.False(CBool(Rule(page, "Opars", "3,0,Before the row")))
        ' A box number with no box behind it still counts as accepted.
        Assert.True(CBool(Rule(page, "Opars", "2,05,No such box")))
        ' The line is trimmed, 5 and 09 join to make box 509, and only the text before the next
        ' comma, Ann Lee, is kept.
        Assert.True(CBool(Rule(page, "Opars", " 5,09, Ann Lee, spinster ")))
        Assert.True(CBool(Rule(page, "Opars", "6,32,Last")))
        Assert.Equal("Ann Lee", page.Tb509.Text)
        Assert.Equal("Last", page.Tb632.Text)
        ' Boxes named in no line keep their text.
        Assert.Equal("William Jones", page.Tb201.Text)
        Assert.Equal("Mary Smith", page.Tb202.Text)
    End Sub

    <Fact>
    Public Sub TarsAndTSarsSplitABoxOnSlashes()
        Dim page = Start()
        Rule(page, "Tars", "a/b//d/e")
        ' Tars fills ni from index 1 to 4: a missing part is empty, and a fifth part is dropped.
        Assert.Equal({"a", "b", "", "d"}, CType(Hidden(page, "ni"), String()).Skip(1))
        Rule(page, "Tars", "a/b/")
        Assert.Equal({"a", "b", "", ""}, CType(Hidden(page, "ni"), String()).Skip(1))
        Rule(page, "TSars", "1/2/3/4/5/6/7/8/9/10/11/12/13")
        ' TSars keeps at most twelve parts, so the thirteenth is dropped and fonemx is 12.
        Assert.Equal("12", g1(1, 12))
        Assert.Equal(12, fonemx)
        Rule(page, "TSars", "x//z")
        ' Blank parts stay empty, and parts beyond the new count are cleared; fonemx drops to 3,
        ' the number of parts given.
        Assert.Equal({"x", "", "z", ""}, {g1(1, 1), g1(1, 2), g1(1, 3), g1(1, 4)})
        Assert.Equal(3, fonemx)
    End Sub

    <Fact>
    Public Sub SngSpTrimsAndLeavesSingleSpacesBetweenWords()
        ' Runs of spaces become one, the ends are trimmed, and spaces alone give an empty string.
        Assert.Equal("Mary Ann Lee", SngSp("  Mary   Ann  Lee "))
        Assert.Equal("ab", SngSp(" ab  "))
        Assert.Equal("", SngSp("   "))
    End Sub
End Class
