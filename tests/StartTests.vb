Public Class StartTests
    <Fact>
    Public Sub StartOpensTheDataPageInDemonstrationModeWithTheFictitiousFamily()
        Dim page = Start()
        ' Start clears Said, so an empty list means startup in Demonstration Mode opened no
        ' message box.
        Assert.Empty(Said)
        Assert.Equal("Demonstration", nord)
        Assert.Equal("Ancestor Charts Data Page - Demonstration Mode with fictitious data", page.Text)
        Assert.True(page.Laode.Visible)
        Assert.Equal("William Jones", page.Tb201.Text)
        Assert.Equal("Maria Gaskill/1820-1902", page.Tb618.Text)
        Assert.Equal("", page.Tb632.Text)
        ' Demonstration Mode leaves the file items off; Ui.Behind turns New, Open and Save As on
        ' to mimic Normal Mode.
        Assert.False(page.NewToolStripMenuItem.Enabled)
        Assert.False(page.OpenToolStripMenuItem.Enabled)
        Assert.False(page.SaveToolStripMenuItem.Enabled)
        Assert.False(page.SaveAsToolStripMenuItem.Enabled)
        Assert.True(page.ActivationToolStripMenuItem.Enabled)
        Assert.Equal("Hubert Johnson", g4(3, 1))
        Assert.Equal("Gloucestershire", g4(3, 4))
    End Sub

    <Fact>
    Public Sub CancelOnTheCopyrightPageClosesTheProgramAndAgreeKeepsItOpen()
        Dim page = Start(agree:=False)
        Assert.True(page.IsDisposed)
        Assert.StartsWith("Ancestors software closing down ...|Because you have not agreed", Said.Single())
        ' Start sets the cached forms to Nothing, so this builds a fresh page rather than reusing
        ' the disposed one.
        page = Start()
        Assert.True(page.Visible)
    End Sub

    <Fact>
    Public Sub RegistrationShowsTheSixCharacterCodeWorkedOutFromTheVolumeSerial()
        Dim page = Start()
        Answer(Sub() page.RegistrationToolStripMenuItem.PerformClick())
        ' The caption is joined to the first text line by "|", so index 2 is the third line of the
        ' message.
        Dim code = Said.Single().Split({vbCrLf}, StringSplitOptions.None)(2)
        Assert.Matches("^[2-9A-HJKMNP-Z]{6}$", code)
        ' stat -f -c %i prints the root file system's ID in hex; its first eight digits,
        ' uppercased, must equal what Srath gives for "C:\".
        Dim stat = Process.Start(New ProcessStartInfo("stat", "-f -c %i /") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Equal(UCase(stat.StandardOutput.ReadToEnd().Substring(0, 8)), Srath("C:\"))
    End Sub

    <Fact>
    Public Sub InformationCopyrightAndHelpShowTheirMessages()
        Dim page = Start()
        ' Each click's message box is answered before the next click runs, so Said keeps the click
        ' order.
        Answer(Sub()
                   page.InformationToolStripMenuItem.PerformClick()
                   page.CopyrightToolStripMenuItem.PerformClick()
                   page.AboutToolStripMenuItem.PerformClick()
                   page.DemonstrationModeToolStripMenuItem.PerformClick()
                   page.FileTypesToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal(5, Said.Count)
        Assert.Equal("User - Information|This Application is operating in Demonstration Mode." & vbCrLf & vbCrLf &
                     "It is installed at:" & vbCrLf & vbCrLf & IO.Directory.GetCurrentDirectory(), Said(0))
        Assert.StartsWith("Copyright| " & vbCrLf & Chr(169) & " Copyright", Said(1))
        Assert.Contains("This is version 2.1." & vbCrLf & "It is installed on this computer at:" & vbCrLf & IO.Directory.GetCurrentDirectory(), Said(2))
        Assert.StartsWith("Help on ANCESTORS Demonstration Mode.|", Said(3))
        Assert.StartsWith("Help on File Types used by this Application|", Said(4))
    End Sub
End Class
