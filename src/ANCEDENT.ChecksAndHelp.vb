Option Explicit On
Option Strict On

Partial Public Class ANCEDENT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when a line of ACTIVATE.txt in xedir, once trimmed, is exactly 8
    ''' characters and equals akt. A missing or unreadable file shows a message and returns False.
    ''' </summary>
    Private Function Vesa() As Boolean
        'Look in ACTIVATE.txt file to see if your computer has been activated
        'akt holds the activation code for this computer
        'true/false is returned denoting is activated or not
        Dim iqs, tot As Integer
        Dim key As Boolean
        Dim sBuff As String
        On Error GoTo dang

        iqs = FreeFile()
        FileOpen(iqs, xedir & "\ACTIVATE.txt", OpenMode.Input)
        Do While Not EOF(iqs)
            tot += 1
            sBuff = LineInput(iqs)
            sBuff = Trim(sBuff)
            ' An akt whose length is not 8 can never match, whatever the file holds.
            If Len(sBuff) <> 0 AndAlso Len(sBuff) = 8 AndAlso sBuff = akt Then
                key = True
                Exit Do
            End If
            'The ACTIVATE.txt file should only contain one valid activation code
            'However, if that alters in the future, force the search loop to quit once more than 5 records have been searched
            If tot > 5 Then
                MsgBox("ACTIVATE.txt file is corrupted." & vbCrLf & vbCrLf & _
                "Go to Menu > User > Activation." & vbCrLf & vbCrLf & _
                "Re-activate using your Activation Codes.", , "Initialisation problem")
                Exit Do
            End If
        Loop
        FileClose(iqs)
        Return key
' Any runtime error lands here, including a missing file or folder. key is False here unless a
' match was found before the error.
dang:
        MsgBox("Go to Menu > User > Activation." & vbCrLf & vbCrLf & _
                "Re-activate using your Activation Codes." & vbCrLf & vbCrLf & _
                "A451", , "Unable to read ACTIVATE.txt file")
        Return key
    End Function

    Private Sub FileTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileTypesToolStripMenuItem.Click
        'Let the user know about the file types that may be loaded into the Application
        MsgBox("Data may be loaded into this Application from an '.anc' format" & vbCrLf & _
            "file. These files are 'ASCII text files' and are created by" & vbCrLf & _
            "this Application when data is saved. '.anc' files may be examined in" & vbCrLf & _
            "any text editor." & vbCrLf & vbCrLf & _
            "When a Chart has been designed to the user's requirements, the" & vbCrLf & _
            "image may be saved as a '.png' file (Portable Network Graphics)." & vbCrLf & _
            "'.png' files are compressed bitmaps. The compression is 'lossless'," & vbCrLf & _
            "which means that when a file is loaded into another application," & vbCrLf & _
            "such as a word processor or graphics program, the image is" & vbCrLf & _
            "rendered to the same precision as if the file was a bitmap. The" & vbCrLf & _
            "advantage of '.png' files over standard bitmap files is that they" & vbCrLf & _
            "are considerably smaller." & vbCrLf & vbCrLf & _
            "No files are deleted by this Application.", , "Help on File Types used by this Application")
    End Sub

    Private Sub CopyrightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyrightToolStripMenuItem.Click
        MsgBox(krid, , "Copyright")
    End Sub

    ''' <summary>
    ''' Returns True only when nas and ull are both True and the user answers Yes. No save is done
    ''' here; the user is told to do it. Any error returns False.
    ''' </summary>
    Private Function Queri(ByVal whut As String) As Boolean
        'This function is used to catch the possibility of the user having data that has not yet been saved
        'If nas and ull are both true then display a message and offer the chance to go to save or stay
        Dim yz As Integer
        On Error GoTo maj

        If nas And ull Then
            yz = CInt(MsgBox("Your request to " & whut & vbCrLf & "has been intercepted because your recently" & vbCrLf & "altered data has NOT yet been saved." & vbCrLf & vbCrLf & _
                "Do you wish to save your work ?", MsgBoxStyle.YesNo, "Reminder"))
            ' MsgBox returns a MsgBoxResult, so this test relies on MsgBoxResult.Yes and
            ' DialogResult.Yes both being 6.
            If yz = CInt(DialogResult.Yes) Then
                MsgBox("Save has NOT been done for you." & vbCrLf & vbCrLf & "You need to do this yourself, now.", , "Action needed")
                Return True
            End If
        End If
        Return False
maj:
        MsgBox("A835", , "Error with Reminder")
        Return False
    End Function

End Class
