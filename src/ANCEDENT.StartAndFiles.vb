' Runs the start-up and file handling for a data-entry form that holds ancestor names in text
' boxes grouped in nine panels. On load it checks the working directory and the install state
' through Srath, Tiva and Vesa, and sets the menus to match. It then enters either normal running
' or a demonstration mode, fills the default colour palette, and reads the remembered folders for
' data and image files. Open passes each line of a .anc file to Opars, which routes
' "generation,position,text" lines to the matching Tb box, and Save and Save As write the boxes
' back through Xav. Shared state includes actpafi for the current file path, slanc and slpng for
' the remembered folders, and nas, which is reset to False by new, open, load and a successful
' save.
Partial Public Class ANCEDENT
    Inherits System.Windows.Forms.Form

    Private Sub ANCEDENT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'form with ANC data input lines
        actpafi = ""
        bsho = True
        rsho = True
        nas = False
        ' All four file menu items start disabled. Only the ull branch further down re-enables
        ' New, Open and Save As, and Save stays disabled until a file is opened.
        Me.NewToolStripMenuItem.Enabled = False
        Me.OpenToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveAsToolStripMenuItem.Enabled = False
        Me.RegistrationToolStripMenuItem.Enabled = True
        Me.ActivationToolStripMenuItem.Enabled = True
        Me.InformationToolStripMenuItem.Enabled = True

        ' xedir is the process working directory. It is used for the drive test and as the folder
        ' expected to hold ACTIVATE.txt, OUANC.txt and OUPNG.txt.
        xedir = FileIO.FileSystem.CurrentDirectory
        ' The drive letter is compared in upper case, so "c:\..." also passes, as does a folder on
        ' the root file system "/". Me.Close does not leave this Sub; the code after the outer
        ' End If still runs.
        If UCase(Mid(xedir, 1, 2)) <> "C:" And Mid(xedir, 1, 1) <> "/" Then
            MsgBox("Software must be installed on the C:\ drive," & vbCrLf & "sometimes referred to as the Local Disk." & vbCrLf & vbCrLf & "Further information on installation can be" & vbCrLf & "found at:" & vbCrLf & vbCrLf & "www.meridiansoftworks.example", vbOKOnly, "ANCESTORS installation incomplete")
            Me.Close()
        Else
            'Are we running under WINDOWS 7 - or what
            sns = Srath("C:\")

            ' An empty result from Srath is treated as an unsupported system or location, and the
            ' form is closed. As with the drive check, Me.Close does not stop the rest of this
            ' Sub.
            If sns = "" Then
                MsgBox("Suggest check the following:" & vbCrLf & _
                        "  Is the software running on a Microsoft Operating System: XP or later?" & vbCrLf & _
                        "  Is the software installed in a valid directory on the C:\ drive?" & vbCrLf & _
                            vbCrLf & _
                            "If not YES to both questions, take the appropriate action." & vbCrLf & _
                            vbCrLf & _
                            "More information available at www.meridiansoftworks.example", vbOKOnly, "ANCESTORS installation problem")
                Me.Close()
            ElseIf Tiva() Then
                'if file exists: ACTIVATE then activation done, "registration and activation not available
                If My.Computer.FileSystem.FileExists(xedir & "\ACTIVATE.txt") Then
                    'activation done
                    If Vesa() Then
                        ' The registration menus are hidden and ull is set only when ACTIVATE.txt
                        ' exists and Vesa returns True. If Vesa returns False, this path assigns
                        ' neither ull nor the menus.
                        Me.RegistrationToolStripMenuItem.Enabled = False
                        Me.ActivationToolStripMenuItem.Enabled = False
                        Me.RegistrationToolStripMenuItem.Visible = False
                        Me.ActivationToolStripMenuItem.Visible = False
                        ull = True
                        nord = "Normal"
                        rsho = False
                    End If
                Else
                    'no activation file - must be new data
                    Me.NewToolStripMenuItem.Enabled = False
                    ' These three items are already disabled at the top of the Sub, so this branch
                    ' leaves the menu state unchanged.
                    Me.OpenToolStripMenuItem.Enabled = False
                    Me.SaveAsToolStripMenuItem.Enabled = False
                End If
            Else
                'trial install
                Me.RegistrationToolStripMenuItem.Enabled = False
                Me.ActivationToolStripMenuItem.Enabled = False

            End If
        End If

        ' ull decides the mode. Normal running re-enables the file menus. Demonstration mode runs
        ' UpRay only after Phyct returns True, and disables both save items so the fictitious data
        ' cannot be written.
        If ull Then
            'normal running
            Laode.Visible = False
            Me.NewToolStripMenuItem.Enabled = True
            Me.OpenToolStripMenuItem.Enabled = True
            Me.SaveAsToolStripMenuItem.Enabled = True
            Me.Text = "Ancestor Charts Data Page - no data file loaded"
        Else
            If Phyct() Then
                UpRay()
                Me.SaveToolStripMenuItem.Enabled = False
                Me.SaveAsToolStripMenuItem.Enabled = False
                Laode.Visible = True
                Me.Text = "Ancestor Charts Data Page - Demonstration Mode with fictitious data"
            Else
                MsgBox("Unable to initiate Demonstration Mode", MsgBoxStyle.OkOnly, "ANCESTORS set up")
                Me.Close()
            End If
        End If
        ' Save is disabled in either mode because no file path is loaded yet. In this class, only
        ' a successful Open enables it.
        Me.SaveToolStripMenuItem.Enabled = False

        ' cotarg gets a fixed 106 by 21 rectangle at the origin.
        cotarg.X = 0
        cotarg.Y = 0
        cotarg.Width = 106
        cotarg.Height = 21

        krid = " " & vbCrLf & Chr(169) & " Copyright MERIDIAN SOFTWORKS, 2009" & vbCrLf & _
                           vbCrLf & _
                           "www.meridiansoftworks.example" & vbCrLf & _
                           vbCrLf & _
                           "This software is made available via download from the above" & vbCrLf & _
                           "web site. No other distribution route is authorised." & vbCrLf & _
                           vbCrLf & _
                           "The software is protected by law and must not be sold, copied" & vbCrLf & _
                           "transmitted, decompiled, reverse engineered or modified, in any" & vbCrLf & _
                           "way."

        bcauz = "Because large fonts create large images it is suggested that" & vbCrLf & _
                    "most chart designing is done with a smaller font size. Then," & vbCrLf & _
                    "when you are happy with design and colours, increase to" & vbCrLf & _
                    "desired font size prior to saving as a 'png' file. This" & vbCrLf & _
                    "strategy saves time as very large font size charts can take" & vbCrLf & _
                    "several seconds to redraw."
        'set up ancestor tool chart colour pallette
        Kacq()

        ' Showing and then closing KORMAT makes its load handling run once at start-up, after Kacq
        ' has filled the palette that KORMAT.Troax also works on.
        KORMAT.Show()
        KORMAT.Close()
        'get user data and graphics locations
        Dusr()

    End Sub

    ''' <summary>
    ''' Fills the chart defaults. mxco(0..5) all start at 2, and ko is filled as (palette item,
    ''' layer, channel) for six items. Layers 0 to 2 get fixed colours, and layers 3 to 5 are marked
    ''' unset. Any error only shows the coded message box; the colours assigned before the error are
    ''' kept.
    ''' </summary>
    Private Sub Kacq()
        'set up or build-up all ancestor chart colour choices (ko)
        'also sets up some others used as background layers
        On Error GoTo TROUBLE

        Dim I As Integer

        'default cape value - puts a cap on number of lines/rows and columns for the three tool panes
        For I = 0 To 5
            ' Each of the six tool-pane limits starts at 2, for example mxco(3) = 2.
            mxco(I) = 2
        Next I

        'set some colour values - these are default colours

        'COLOUR PALETTE -watermark, background texture and lines
        'red  , green , blue
        'pallet item 0 =  Green
        ko(0, 0, 0) = 144 : ko(0, 0, 1) = 238 : ko(0, 0, 2) = 144
        ko(0, 1, 0) = 165 : ko(0, 1, 1) = 255 : ko(0, 1, 2) = 170
        ko(0, 2, 0) = 255 : ko(0, 2, 1) = 255 : ko(0, 2, 2) = 255
        'pallet item 1 =  Blue
        ko(1, 0, 0) = 0 : ko(1, 0, 1) = 0 : ko(1, 0, 2) = 0
        ko(1, 1, 0) = 0 : ko(1, 1, 1) = 0 : ko(1, 1, 2) = 205
        ko(1, 2, 0) = 240 : ko(1, 2, 1) = 0 : ko(1, 2, 2) = 0
        'pallet item 2 =  Green
        ko(2, 0, 0) = 0 : ko(2, 0, 1) = 0 : ko(2, 0, 2) = 0
        ko(2, 1, 0) = 0 : ko(2, 1, 1) = 0 : ko(2, 1, 2) = 205
        ko(2, 2, 0) = 0 : ko(2, 2, 1) = 166 : ko(2, 2, 2) = 0
        'pallet item 3 =  grey
        ko(3, 0, 0) = 173 : ko(3, 0, 1) = 216 : ko(3, 0, 2) = 230
        ko(3, 1, 0) = 205 : ko(3, 1, 1) = 250 : ko(3, 1, 2) = 255
        ko(3, 2, 0) = 255 : ko(3, 2, 1) = 255 : ko(3, 2, 2) = 255
        'pallet item 4 =  Pink with red edge
        ko(4, 0, 0) = 255 : ko(4, 0, 1) = 182 : ko(4, 0, 2) = 193
        ko(4, 1, 0) = 255 : ko(4, 1, 1) = 226 : ko(4, 1, 2) = 240
        ko(4, 2, 0) = 255 : ko(4, 2, 1) = 255 : ko(4, 2, 2) = 255
        'pallet item 5 =  Yellow
        ko(5, 0, 0) = 255 : ko(5, 0, 1) = 255 : ko(5, 0, 2) = 255
        ko(5, 1, 0) = 240 : ko(5, 1, 1) = 225 : ko(5, 1, 2) = 165
        ko(5, 2, 0) = 255 : ko(5, 2, 1) = 230 : ko(5, 2, 2) = 160

        'set the rest to -1
        For I = 0 To 5
            For J As Integer = 3 To 5
                ' Layers 3 to 5 of every item get -1 in all three channels. This value lies
                ' outside the 0 to 255 channel range, so it cannot be mistaken for a set colour.
                ko(I, J, 0) = -1
                ko(I, J, 1) = -1
                ko(I, J, 2) = -1
            Next
        Next

        'COLOUR PALETTE TOOLS used in Chart design - to aid pane button locations in chart
        KORMAT.Troax()

        ' Exit Sub keeps the normal path from falling into the error message below.
        Exit Sub
TROUBLE:
        MsgBox("A213", MsgBoxStyle.OkOnly, "Error setting colours")

    End Sub

    Private Sub Dusr()
        'get userdir and graphics directory for ancestor charts

        On Error GoTo ECH

        Dim ccas As String = ""
        Dim chara As Integer
        Dim I As Integer = 1
        Dim idar As Integer
        Dim lerr() As Integer

        'USER defined directory file names and paths OPTIONAL

        If System.IO.File.Exists(xedir & "\OUANC.txt") Then

            ' FreeFile supplies an unused file number. Only the first line is read, and FileClose
            ' is given a one-element array holding that number.
            idar = FreeFile()
            FileOpen(idar, xedir & "\OUANC.txt", OpenMode.Input)
            ccas = Trim(LineInput(idar))
            'File misc settings
            ReDim lerr(0)
            lerr(0) = idar
            FileClose(lerr)
            chara = Len(ccas)
            ' Accepts only a line longer than two characters, starting with C, c or / and ending
            ' with a backslash; "C:\Charts\" becomes "C:\Charts". Anything else falls back to "C:", and
            ' Diwri is given "C:\".
            If chara > 2 And _
                (UCase(Mid(ccas, 1, 1)) = "C" Or Mid(ccas, 1, 1) = "/") And _
                (Mid(ccas, chara, 1) = "\") Then
                ' Mid with chara - 1 drops the trailing backslash, for example "C:\Charts\" (10
                ' characters) becomes "C:\Charts".
                ccas = Mid(ccas, 1, chara - 1)

                ' A well-formed path whose folder is missing also falls back. For example,
                ' "C:\Old\" becomes "C:\Old"; if that folder does not exist, slanc is set to "C:"
                ' and Diwri is called with "C:\".
                If System.IO.Directory.Exists(ccas) Then
                    slanc = ccas
                Else
                    slanc = "C:"
                    Diwri("ANC", slanc & "\")
                End If

            Else
                'slanc default
                slanc = "C:"
                Diwri("ANC", slanc & "\")
            End If
        Else
            'slanc default
            slanc = "C:"
            Diwri("ANC", slanc & "\")
        End If

        ' From here the same rules are repeated for the image folder, using OUPNG.txt, slpng and
        ' the "PNG" key.
        ccas = ""
        I = 2
        If System.IO.File.Exists(xedir & "\OUPNG.txt") Then

            idar = FreeFile()
            FileOpen(idar, xedir & "\OUPNG.txt", OpenMode.Input)
            ccas = Trim(LineInput(idar))
            'File misc settings
            ReDim lerr(0)
            lerr(0) = idar
            FileClose(lerr)
            chara = Len(ccas)
            If chara > 2 And _
                (UCase(Mid(ccas, 1, 1)) = "C" Or Mid(ccas, 1, 1) = "/") And _
                (Mid(ccas, chara, 1) = "\") Then
                ccas = Mid(ccas, 1, chara - 1)

                If System.IO.Directory.Exists(ccas) Then
                    slpng = ccas
                Else
                    slpng = "C:"
                    Diwri("PNG", slpng & "\")

                End If
            Else
                'slpng default
                slpng = "C:"
                Diwri("PNG", slpng & "\")

            End If
        Else
            'slpng default
            slpng = "C:"
            Diwri("PNG", slpng & "\")

        End If
        ' Stage 3 means both folders were settled without error.
        I = 3
        Exit Sub
ECH:
        ' An error, such as LineInput on an empty file, skips the FileClose above.
        FileClose(idar)
        ' The handler assigns neither slanc nor slpng; it only closes idar and reports the stage.
        MsgBox("Possible problem with knowing where to start looking" & vbCrLf & _
                          "for user data and graphics files." & vbCrLf & _
                          vbCrLf & _
                          "A431 Stage = " & I & vbCrLf & _
                          vbCrLf & _
                          "Default start looking will be C:\", MsgBoxStyle.OkOnly, "User File Locations")

    End Sub

    ''' <summary>
    ''' Clears the text boxes of the panels numbered beg to fin, where 1 to 9 map to Panel1 to
    ''' Panel9. An index outside that range keeps the previous value of A, which starts as Panel1,
    ''' so that panel is cleared again.
    ''' </summary>
    Private Sub KlrMulti(ByVal beg As Integer, ByVal fin As Integer)
        Dim I As Integer
        Dim A As Control = Panel1
        For I = beg To fin
            Select Case I
                Case 1
                    A = Me.Panel1
                Case 2
                    A = Me.Panel2
                Case 3
                    A = Me.Panel3
                Case 4
                    A = Me.Panel4
                Case 5
                    A = Me.Panel5
                Case 6
                    A = Me.Panel6
                Case 7
                    A = Me.Panel7
                Case 8
                    A = Me.Panel8
                Case 9
                    A = Me.Panel9
                Case Else

            End Select
            Klere(A)
        Next
    End Sub

    ''' <summary>
    ''' Only the direct children of container are checked. A text box nested inside another
    ''' container within the panel is not cleared.
    ''' </summary>
    Private Sub Klere(ByVal container As Control)

        'goes through container and clears each text box

        For Each c As Control In container.Controls
            If TypeOf c Is TextBox Then
                c.Text = ""

            End If
        Next c

    End Sub


    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click

        'option to create a new ancestor file by clearing the some variables

        'returns true if user cancels 
        If Queri("start new data entry") Then Exit Sub

        ' All nine panels are cleared. actpafi is emptied and Save is disabled together, so only
        ' Save As can name the next file.
        KlrMulti(1, 9)
        nas = False
        Me.Text = "Ancestor Charts Data Page - no data file loaded"
        actpafi = ""
        Me.SaveToolStripMenuItem.Enabled = False
        Me.Tb101.Focus()

    End Sub

    ''' <summary>
    ''' Writes to the current actpafi through Xav. Save is enabled only by a successful Open in this
    ''' class, so actpafi then holds the opened path. A False result gets the failure message, and a
    ''' run-time error goes to label 10.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        On Error GoTo 10

        If Xav() Then Exit Sub
        MsgBox("Data may not have been saved to" & vbCrLf & _
              "   " & actpafi & "Try saving to a different filename.", MsgBoxStyle.OkOnly, "FAILED file operation")
        Exit Sub

10:
        Beep()
        MsgBox("A114", MsgBoxStyle.OkOnly, "Failure to save")

    End Sub

    ''' <summary>
    ''' Asks for a .anc file name, starting in slanc. actpafi is set before Xav runs, so it holds
    ''' the new name even if the write fails. The window title changes only on success.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click

        On Error GoTo ECH

        Me.SaveFileDialog1.InitialDirectory = slanc
        Me.SaveFileDialog1.Filter = "Ancestor Text Files|*.anc"
        Me.SaveFileDialog1.Title = "Save As"
        Me.SaveFileDialog1.FileName = "*.anc"

        Dim ScrpDir As String

        'write user data file
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            actpafi = SaveFileDialog1.FileName
            If Xav() Then
                ScrpDir = System.IO.Path.GetDirectoryName(actpafi)
                ' An unchanged folder needs nothing. For example, saving to "D:\Fam\smith.anc"
                ' while slanc is "C:" gives ScrpDir "D:\Fam"; if that folder exists, slanc becomes
                ' "D:\Fam" and Diwri stores "D:\Fam\", so the next dialog opens there.
                If ScrpDir = slanc Then
                ElseIf System.IO.Directory.Exists(ScrpDir) Then
                    slanc = ScrpDir
                    Diwri("ANC", slanc & "\")
                Else
                End If
                Me.Text = "Ancestor Charts Data Page - " & actpafi
            Else
                MsgBox("Data may not have been saved to" & vbCrLf & _
                  "   " & actpafi & "Try saving to a different filename.", MsgBoxStyle.OkOnly, "FAILED file operation")
            End If

        Else
            Beep()
            MsgBox("No Filename selected", MsgBoxStyle.OkOnly, "Unable to Save")
        End If


        Exit Sub

ECH:
        Beep()
        MsgBox("A111", MsgBoxStyle.OkOnly, "Failure to save")

    End Sub

    ''' <summary>
    ''' Queri runs first so the user can keep the current data. The boxes are cleared only after a
    ''' file is chosen, so cancelling the dialog leaves them as they were. Each line is then passed
    ''' to Opars, the data folder is remembered as in Save As, and Save is enabled.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        On Error GoTo TROUBLE

        'returns true if user cancels 
        If Queri("open another file") Then Exit Sub

        Me.OpenFileDialog1.InitialDirectory = slanc
        Me.OpenFileDialog1.Filter = "Ancestor Text Files|*.anc"
        Me.OpenFileDialog1.Title = "Select an Ancestor File"
        Me.OpenFileDialog1.FileName = "*.anc"
        Me.OpenFileDialog1.Multiselect = False

        'get file to open
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            actpafi = OpenFileDialog1.FileName
        Else
            Beep()
            MsgBox("No Ancestor File selected", MsgBoxStyle.OkOnly, "File Open Failed")
            Exit Sub
        End If
        ' Clearing before reading means a box with no line in the file ends up empty rather than
        ' keeping old text.
        KlrMulti(1, 9)
        nas = False
        Dim xws As String
        Dim ScrpDir As String
        Dim idar As Integer = FreeFile()
        Dim lerr() As Integer

        FileOpen(idar, actpafi, OpenMode.Input)
        ' Every line, header lines included, goes to Opars, which skips any line not starting with
        ' a digit from 1 to 9. Its Boolean result is not used here.
        Do While Not EOF(idar)
            xws = LineInput(idar)

            Call Opars(xws)

        Loop
        ReDim lerr(0)
        lerr(0) = idar
        FileClose(lerr)

        ScrpDir = System.IO.Path.GetDirectoryName(actpafi)
        ' Same folder rule as Save As: a different folder that exists replaces slanc and is stored
        ' with Diwri.
        If ScrpDir = slanc Then
        ElseIf System.IO.Directory.Exists(ScrpDir) Then
            slanc = ScrpDir
            Diwri("ANC", slanc & "\")
        Else
        End If


        MsgBox("Filename " & actpafi, MsgBoxStyle.OkOnly, "Ancestor File Opened Successfully")

        Me.SaveToolStripMenuItem.Enabled = True
        Me.Text = "Ancestor Charts Data Page - " & actpafi
        Me.Tb101.Focus()

        Exit Sub

' Any error while choosing or reading the file lands here. By then actpafi already holds the
' chosen path, and Save has not been enabled.
TROUBLE:
        Beep()
        MsgBox("A675", MsgBoxStyle.OkOnly, "Problem Opening Ancestor File")

    End Sub

    ''' <summary>
    ''' Parses one saved line of the form "generation,position,text" into the matching Tb box. A
    ''' comma is appended so the last field is also ended by a comma. Text containing a comma is cut
    ''' at that comma, because only the first three fields are taken.
    ''' </summary>
    Private Function Opars(ByVal ly As String) As Boolean

        ' get data from input file

        On Error GoTo ECH
        ly = Trim(ly) & ","

        'is first character alpha or numeric
        If Val(Mid(ly, 1, 1)) < 1 Then
            ' Val of the first character is 0 for a letter, a space or "0". This is how the three
            ' header lines written by Xav are skipped. For example, "ANCESTOR FILE..." gives 0.
            Exit Function
        End If

        Dim lb As Integer = Len(ly)
        Dim ic As Integer = 1
        Dim ib, id, ie, jj As Integer
        Dim itx, ibx, icx As String
        itx = ""
        ibx = ""
        icx = ""
        ' Each pass takes the text up to the next comma: field 1 goes to jj, field 2 to ie, and
        ' field 3 (trimmed) to icx. A fourth pass only raises id to 4, which ends the loop. The
        ' loop also stops early when no comma remains or the end of the line is reached.
        Do Until id > 3
            ib = InStr(ic, ly, ",", CompareMethod.Binary)
            If ib = 0 Then
                Exit Do
            End If
            id = id + 1
            Select Case id
                Case 1
                    jj = Val(Mid(ly, ic, ib - ic))
                Case 2
                    ie = Val(Mid(ly, ic, ib - ic))
                Case 3
                    icx = Trim(Mid(ly, ic, ib - ic))

            End Select
            ic = ib + 1
            If ic > lb Then
                Exit Do
            End If
        Loop

        ' Generations above 6, and positions outside 1 to 32, are ignored without any message.
        If jj > 6 Then

            Exit Function

        End If
        If ie < 1 Or ie > 32 Then
            Exit Function
        End If

        ' The box number is built as the generation followed by a two-digit position. For example,
        ' "4,7,John Smith" gives "4" & "07", which is 407, and fills Tb407. A pair with no box,
        ' such as 3,9 giving 309, matches no Case and changes nothing.
        jj = Val(Format(jj, "#") & Format(ie, "00"))

        Select Case jj


            Case 101
                Tb101.Text = icx
            Case 201
                Tb201.Text = icx
            Case 202
                Tb202.Text = icx
            Case 301
                Tb301.Text = icx
            Case 302
                Tb302.Text = icx
            Case 303
                Tb303.Text = icx
            Case 304
                Tb304.Text = icx

            Case 401
                Tb401.Text = icx
            Case 402
                Tb402.Text = icx
            Case 403
                Tb403.Text = icx
            Case 404
                Tb404.Text = icx
            Case 405
                Tb405.Text = icx
            Case 406
                Tb406.Text = icx
            Case 407
                Tb407.Text = icx
            Case 408
                Tb408.Text = icx

            Case 501
                Tb501.Text = icx
            Case 502
                Tb502.Text = icx
            Case 503
                Tb503.Text = icx
            Case 504
                Tb504.Text = icx
            Case 505
                Tb505.Text = icx
            Case 506
                Tb506.Text = icx
            Case 507
                Tb507.Text = icx
            Case 508
                Tb508.Text = icx
            Case 509
                Tb509.Text = icx
            Case 510
                Tb510.Text = icx
            Case 511
                Tb511.Text = icx
            Case 512
                Tb512.Text = icx
            Case 513
                Tb513.Text = icx
            Case 514
                Tb514.Text = icx
            Case 515
                Tb515.Text = icx
            Case 516
                Tb516.Text = icx


            Case 601
                Tb601.Text = icx
            Case 602
                Tb602.Text = icx
            Case 603
                Tb603.Text = icx
            Case 604
                Tb604.Text = icx
            Case 605
                Tb605.Text = icx
            Case 606
                Tb606.Text = icx
            Case 607
                Tb607.Text = icx
            Case 608
                Tb608.Text = icx
            Case 609
                Tb609.Text = icx
            Case 610
                Tb610.Text = icx
            Case 611
                Tb611.Text = icx
            Case 612
                Tb612.Text = icx
            Case 613
                Tb613.Text = icx
            Case 614
                Tb614.Text = icx
            Case 615
                Tb615.Text = icx
            Case 616
                Tb616.Text = icx
            Case 617
                Tb617.Text = icx
            Case 618
                Tb618.Text = icx
            Case 619
                Tb619.Text = icx
            Case 620
                Tb620.Text = icx
            Case 621
                Tb621.Text = icx
            Case 622
                Tb622.Text = icx
            Case 623
                Tb623.Text = icx
            Case 624
                Tb624.Text = icx
            Case 625
                Tb625.Text = icx
            Case 626
                Tb626.Text = icx
            Case 627
                Tb627.Text = icx
            Case 628
                Tb628.Text = icx
            Case 629
                Tb629.Text = icx
            Case 630
                Tb630.Text = icx
            Case 631
                Tb631.Text = icx
            Case 632
                Tb632.Text = icx


        End Select
        ' True is returned whenever the Select is reached, even if no Case matched. Skipped lines
        ' and errors return the default False.
        Return True

ECH:
        MsgBox("A671", MsgBoxStyle.OkOnly, "Error assembling data from file")

        Exit Function

    End Function

    ''' <summary>
    ''' Overwrites actpafi with three header lines, then one line per non-empty Zulu result. Returns
    ''' True on success, and False after an error such as an empty or unwritable path.
    ''' </summary>
    Public Function Xav() As Boolean

        ' order is important
        On Error GoTo Shoe

        Dim idar As Integer
        idar = FreeFile()

        ' Output mode replaces any existing content of the file.
        FileOpen(idar, actpafi, OpenMode.Output)

        PrintLine(idar, "ANCESTOR FILE Format - Extension (.anc)")
        PrintLine(idar, "Avoid manual edits to this ASCII/ANSI text file")
        PrintLine(idar, "This file written by ANCESTORS")

        Dim icf As Integer
        Dim xws As String
        Dim lerr() As Integer

        ' 63 matches the number of boxes across six generations (1+2+4+8+16+32). An empty string
        ' from Zulu means no line is written for that index.
        For icf = 1 To 63
            xws = Zulu(icf)

            If xws <> "" Then
                PrintLine(idar, xws)
            End If

        Next


        ReDim lerr(0)
        lerr(0) = idar
        FileClose(lerr)

        MsgBox("Filename " & actpafi, MsgBoxStyle.OkOnly, "Ancestor File Saved Successfully")
        nas = False
        Return True
        Exit Function
' The error path closes idar, reports the failure and returns False, which the callers turn into
' their own failure message.
Shoe:
        FileClose(idar)
        MsgBox("A614", MsgBoxStyle.OkOnly, "Error with saving")
        Exit Function

    End Function


End Class
