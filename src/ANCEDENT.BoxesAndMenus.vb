Partial Public Class ANCEDENT
    Inherits System.Windows.Forms.Form

#Region " Routines to process the 63 text boxes on the Data Page "

#Region " General Text Data Box Mgt "
    Private Function Zulu(ByVal refz As Integer) As String
        Dim ry As String, ny As String
        On Error GoTo 2
        Select Case refz
            Case 1
                ry = "1,1," : ny = Tb101.Text
            Case 2
                ry = "2,1," : ny = Tb201.Text
            Case 3
                ry = "2,2," : ny = Tb202.Text
            Case 4
                ry = "3,1," : ny = Tb301.Text
            Case 5
                ry = "3,2," : ny = Tb302.Text
            Case 6
                ry = "3,3," : ny = Tb303.Text
            Case 7
                ry = "3,4," : ny = Tb304.Text
            Case 8
                ry = "4,1," : ny = Tb401.Text
            Case 9
                ry = "4,2," : ny = Tb402.Text
            Case 10
                ry = "4,3," : ny = Tb403.Text
            Case 11
                ry = "4,4," : ny = Tb404.Text
            Case 12
                ry = "4,5," : ny = Tb405.Text
            Case 13
                ry = "4,6," : ny = Tb406.Text
            Case 14
                ry = "4,7," : ny = Tb407.Text
            Case 15
                ry = "4,8," : ny = Tb408.Text
            Case 16
                ry = "5,1," : ny = Tb501.Text
            Case 17
                ry = "5,2," : ny = Tb502.Text
            Case 18
                ry = "5,3," : ny = Tb503.Text
            Case 19
                ry = "5,4," : ny = Tb504.Text
            Case 20
                ry = "5,5," : ny = Tb505.Text
            Case 21
                ry = "5,6," : ny = Tb506.Text
            Case 22
                ry = "5,7," : ny = Tb507.Text
            Case 23
                ry = "5,8," : ny = Tb508.Text
            Case 24
                ry = "5,9," : ny = Tb509.Text
            Case 25
                ry = "5,10," : ny = Tb510.Text
            Case 26
                ry = "5,11," : ny = Tb511.Text
            Case 27
                ry = "5,12," : ny = Tb512.Text
            Case 28
                ry = "5,13," : ny = Tb513.Text
            Case 29
                ry = "5,14," : ny = Tb514.Text
            Case 30
                ry = "5,15," : ny = Tb515.Text
            Case 31
                ry = "5,16," : ny = Tb516.Text
            Case 32
                ry = "6,1," : ny = Tb601.Text
            Case 33
                ry = "6,2," : ny = Tb602.Text
            Case 34
                ry = "6,3," : ny = Tb603.Text
            Case 35
                ry = "6,4," : ny = Tb604.Text
            Case 36
                ry = "6,5," : ny = Tb605.Text
            Case 37
                ry = "6,6," : ny = Tb606.Text
            Case 38
                ry = "6,7," : ny = Tb607.Text
            Case 39
                ry = "6,8," : ny = Tb608.Text
            Case 40
                ry = "6,9," : ny = Tb609.Text
            Case 41
                ry = "6,10," : ny = Tb610.Text
            Case 42
                ry = "6,11," : ny = Tb611.Text
            Case 43
                ry = "6,12," : ny = Tb612.Text
            Case 44
                ry = "6,13," : ny = Tb613.Text
            Case 45
                ry = "6,14," : ny = Tb614.Text
            Case 46
                ry = "6,15," : ny = Tb615.Text
            Case 47
                ry = "6,16," : ny = Tb616.Text
            Case 48
                ry = "6,17," : ny = Tb617.Text
            Case 49
                ry = "6,18," : ny = Tb618.Text
            Case 50
                ry = "6,19," : ny = Tb619.Text
            Case 51
                ry = "6,20," : ny = Tb620.Text
            Case 52
                ry = "6,21," : ny = Tb621.Text
            Case 53
                ry = "6,22," : ny = Tb622.Text
            Case 54
                ry = "6,23," : ny = Tb623.Text
            Case 55
                ry = "6,24," : ny = Tb624.Text
            Case 56
                ry = "6,25," : ny = Tb625.Text
            Case 57
                ry = "6,26," : ny = Tb626.Text
            Case 58
                ry = "6,27," : ny = Tb627.Text
            Case 59
                ry = "6,28," : ny = Tb628.Text
            Case 60
                ry = "6,29," : ny = Tb629.Text
            Case 61
                ry = "6,30," : ny = Tb630.Text
            Case 62
                ry = "6,31," : ny = Tb631.Text
            Case 63
                ry = "6,32," : ny = Tb632.Text
            Case Else
                Return ""
        End Select
        ny = Trim(ny)
        If ny = "" Then Return ""

        Return ry & ny
2:
        Zulu = "" : MsgBox("A833", MsgBoxStyle.OkOnly, "Error with text boxes")
    End Function

    Private Sub CircleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CircleToolStripMenuItem.Click
        If ull Then UpRay()
        CIOR.ShowDialog()
    End Sub

    Private Sub SemicircleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SemicircleToolStripMenuItem.Click
        If ull Then UpRay()
        LEATH.ShowDialog()
    End Sub

    ' Remember colours, modify, Hide, Show, Restore Colour
    Private Sub Gck(ByVal ck As Object)
        Dim acol As Color
        On Error GoTo 2
        acol = ck.Backcolor
        ck.BackColor = Color.Yellow : ck.ForeColor = Color.Red
        ee = ck.Text : bx = Mid(ck.Name.ToString, 3, 3) ' 201
        DENTED.ShowDialog()
        ck.BackColor = acol : ck.ForeColor = Color.Black : ck.Text = ee : ee = ""
        Exit Sub
2:
        MsgBox("A732", MsgBoxStyle.OkOnly, "Error with data string")
    End Sub

    Private Sub Tb101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb101.Click
        Gck(sender)
    End Sub
    Private Sub Tb201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb201.Click
        Gck(sender)
    End Sub
    Private Sub Tb202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb202.Click
        Gck(sender)
    End Sub

    Private Sub TextBoxes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Tb302.Click, Tb301.Click, Tb304.Click, Tb303.Click, _
        Tb404.Click, Tb403.Click, Tb402.Click, Tb401.Click, Tb408.Click, Tb407.Click, Tb406.Click, Tb405.Click, _
        Tb508.Click, Tb507.Click, Tb506.Click, Tb505.Click, Tb504.Click, Tb503.Click, Tb502.Click, Tb501.Click, _
        Tb516.Click, Tb515.Click, Tb514.Click, Tb513.Click, Tb512.Click, Tb511.Click, Tb510.Click, Tb509.Click, _
        Tb608.Click, Tb607.Click, Tb606.Click, Tb605.Click, Tb604.Click, Tb603.Click, Tb602.Click, Tb601.Click, _
        Tb610.Click, Tb609.Click, Tb616.Click, Tb615.Click, Tb614.Click, Tb613.Click, Tb612.Click, Tb611.Click, _
        Tb617.Click, Tb618.Click, Tb619.Click, Tb620.Click, Tb621.Click, Tb622.Click, Tb623.Click, Tb624.Click, _
        Tb625.Click, Tb626.Click, Tb627.Click, Tb628.Click, Tb629.Click, Tb630.Click, Tb631.Click, Tb632.Click
        Gck(sender)
    End Sub
#End Region

#Region " A-tars, Ti-tars, Deta, Oila, Jel-eta, H2ia"

    Private Sub RectangleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectangleToolStripMenuItem.Click
        If ull Then UpRay()
        FEILEAC.ShowDialog()
    End Sub

    ' Convert Text Data in textboxes to Usable Data
    Private Sub UpRay()
        Dim s200, uta, ns4 As Integer, ctlb, pnl As Control
        On Error GoTo 2

        TSars(Tb101.Text)
        Tars(Tb201.Text) : For uta = 1 To 4 : g2(1, uta) = ni(uta) : Next
        Tars(Tb202.Text) : For uta = 1 To 4 : g2(2, uta) = ni(uta) : Next
        For ns4 = 1 To 4
            Select Case ns4
                Case 1 : Tars(Tb301.Text)
                Case 2 : Tars(Tb302.Text)
                Case 3 : Tars(Tb303.Text)
                Case 4 : Tars(Tb304.Text)
            End Select
            For uta = 1 To 4 : g3(ns4, uta) = ni(uta) : Next
        Next

        pnl = Panel3
        For s200 = 3 To 8
            Select Case s200
                Case 3 : pnl = Panel3
                Case 4 : pnl = Panel4
                Case 5 : pnl = Panel5
                Case 6 : pnl = Panel6
                Case 7 : pnl = Panel7
                Case 8 : pnl = Panel8
            End Select
            For Each ctlb In pnl.Controls
                If TypeOf ctlb Is TextBox Then
                    ns4 = Val(Mid(ctlb.Name, 4, 2))
                    Select Case s200
                        Case 3, 4
                            Tars(ctlb.Text) : For uta = 1 To 4 : g4(ns4, uta) = ni(uta) : Next
                        Case 5, 6
                            Tars(ctlb.Text) : For uta = 1 To 4 : g5(ns4, uta) = ni(uta) : Next
                        Case 7, 8
                            Tars(ctlb.Text) : For uta = 1 To 4 : g6(ns4, uta) = ni(uta) : Next
                    End Select
                End If
            Next
        Next
        Exit Sub
2:
        MsgBox("A379", MsgBoxStyle.OkOnly, "Error with assembling data for chart drawing")
    End Sub


    ' Textbox String Data into usable data code report
    Private Sub Tars(ByVal t4 As String)
        Dim k, lc As Integer, uta As Integer
        On Error GoTo 2
        For uta = 1 To 4 : ni(uta) = "" : Next uta
        If t4 = "" Then Exit Sub
        lc = 0 : k = 1
        For uta = 1 To 4
            lc = InStr(k, t4, "/") ' Returns 1st no.: 0=no limiter
            If lc = 0 Then ni(uta) = Mid(t4, k, 99) : Exit Sub
            ni(uta) = Mid(t4, k, lc - k) : k = lc + 1
        Next
        Exit Sub
2:
        MsgBox("A219", MsgBoxStyle.OkOnly, "Error with text processing")
    End Sub


    ' Textbox String Data into usable data line 1
    Private Sub TSars(ByVal t12 As String)
        Dim k, lc, uta As Integer, lenx As Integer
        On Error GoTo 2
        lenx = Len(t12)
        For uta = 1 To 12
            g1(1, uta) = ""
        Next uta
        If t12 = "" Then Exit Sub
        lc = 0 : k = 1
        For uta = 1 To 12
            lc = InStr(k, t12, "/") ' Returns 1st no.: 0=no limiter
            If lc = 0 Then g1(1, uta) = Mid(t12, k, lenx - k + 1) : Exit For
            g1(1, uta) = Mid(t12, k, lc - k) : k = lc + 1
        Next

        For uta = 12 To 1 Step -1 ' Set ancest.max.no <-----
            fonemx = uta
            If g1(1, uta) <> "" Then Exit For
        Next
        Exit Sub
2:
        MsgBox("A211", MsgBoxStyle.OkOnly, "Error with text processing")
    End Sub

    Private Sub ExtraColoursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraColoursToolStripMenuItem.Click
        KORMAT.ShowDialog()
    End Sub

#End Region

#Region " Help, Registration, Activation "
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("ANCESTORS Chart Drawing software is produced" & vbCrLf & _
               "by HERITAGE SOFTWARE, www.heritagesoftware.example" & vbCrLf & _
               "This is version " & aver & "." & vbCrLf & _
               "It is installed on this computer at:" & vbCrLf & xedir & vbCrLf & vbCrLf & _
               "It is part of the 2^G collection of programs for" & vbCrLf & _
               "Family Historians and Genealogists." & vbCrLf & vbCrLf & _
               "Data is entered on the Data Page of the Application" & vbCrLf & _
               "and may be saved to an '.anc' file for later editing," & vbCrLf & _
               "additions, and use." & vbCrLf & _
               "The purpose of the software is to draw Charts," & vbCrLf & _
               "in a variety of styles." & vbCrLf & _
               "Charts can be saved as compressed bitmaps which may" & vbCrLf & _
               "be inserted into documents or wall charts without" & vbCrLf & _
               "any loss of image quality." & vbCrLf & _
               "The bitmaps can be made small or large, simply by " & vbCrLf & _
               "varying the font size.", _
               MsgBoxStyle.OkOnly, "Help About ANCESTORS")
    End Sub
    Private Sub DemonstrationModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DemonstrationModeToolStripMenuItem.Click
        MsgBox("When this software is started for the first time it is automatically" & vbCrLf & _
               "in Demonstration Mode. There is a fictitious set of ancestors on" & vbCrLf & _
               "the Data Page and these can be displayed in a variety of styles of" & vbCrLf & _
               "Ancestor Charts. All charting options are available." & vbCrLf & vbCrLf & _
               "To enter your own data and produce your own Charts you will need" & vbCrLf & _
               "to Register. Click on the menu > User > Registration.", MsgBoxStyle.OkOnly, "Help on ANCESTORS Demonstration Mode.")
    End Sub

    ' Display date as entered in an anc file
    Private Function Phyct() As Boolean
        On Error GoTo 2
        Tb101.Text = "Henry/Jones//Susan/Jones//Clare/Jones//Jeremy/Jones"
        Tb201.Text = "William Jones"
        Tb202.Text = "Mary Smith"
        Tb301.Text = "George Henry Jones/1923-1997/Plumber in Swansea"
        Tb302.Text = "Helen Johnson"
        Tb303.Text = "Jeremy Smith"
        Tb304.Text = "Jennifer Clarke"
        Tb401.Text = "Henry Albert Jones/1878-1943"
        Tb402.Text = "Doreen Clare Williams"
        Tb403.Text = "Hubert Johnson/1881-1943/Farmer in/Gloucestershire"
        Tb404.Text = "Hilda Renwick"
        Tb405.Text = "Richard William Smith/1884-1917"
        Tb406.Text = "Mary Ellen Whitaker/1890-1949"
        Tb407.Text = "Walter Alan Clarke"
        Tb408.Text = "Maria Hebblethwaite"
        Tb501.Text = "George David Jones/1844-1912"
        Tb502.Text = "Gwyneth Clough/1848-1925"
        Tb503.Text = "Martin John Maxstead/1851-1892"
        Tb504.Text = "Miranda Susan Clew/1853-1955"
        Tb505.Text = "Russell Andrew Johnson/1849-1902"
        Tb506.Text = "Elizabeth Anne Baxter/1853-1944"
        Tb507.Text = "George Renwick/1843-1891"
        Tb508.Text = "Anastasia Viraldi/1848-1946"
        Tb509.Text = "Henry David Smith/1852-1937"
        Tb510.Text = "Edith Florence Kettle/1854-1941"
        Tb511.Text = "Gordon James Whitaker/1858-1928/Watchmaker in/Guildford"
        Tb512.Text = "Elizabeth Delia Branston/1859-1951"
        Tb513.Text = "Alan Benjamin Clarke/1852-1941"
        Tb514.Text = "Mary Eliza Burke/1862-1901"
        Tb515.Text = "Roger Hebblethwaite/1855-1915"
        Tb516.Text = "Margaret Mary Fortescue/1857-1921"
        Tb601.Text = "William Horatio Jones/1818-1875"
        Tb602.Text = "Eliza Boyle/1821-1907"
        Tb605.Text = "James Maxstead/1817-1883/Lawyer in/Edinburgh"
        Tb606.Text = "Sarah Isabel Green/1824-1918"
        Tb607.Text = "Gilbert Henry Clew/1826-1910/Baker in Bristol"
        Tb615.Text = "Julius Viraldi/1825-1874/Painter/in Milan"
        Tb617.Text = "Benjamin Samuel Smith/1816-1895"
        Tb618.Text = "Maria Gaskill/1820-1902"
        Return True
2:
    End Function

    ' Convert Serial No to Usable code
    ' Reduce to 6 Registration Digits
    ' Activate
    Private Function Tiva() As Boolean
        ' Most calculations, functions, and substitutions use a numbering system 1 to 8
        ' SNS has d-signed characters from left, numbered 8 to 1
        ' This function seems a convoluted way to do the calculations.
        ' But it was standard in the 2^G software range
        ' And easier than re-writing
        Dim ka As Integer, kb, kc, sevkel, a2, iocha As String
        Dim utaa(8) As Integer, atak(6) As Integer, bfit(4) As Integer
        Dim lena, yark As Integer, bret(4) As String

        On Error GoTo 2
        sns = UCase(sns) : lena = Len(sns)
        If lena < 3 Then
            Tiva = False : Exit Function
        ElseIf lena < 8 Then
            Do
                sns = "0" & sns : lena = Len(sns)
            Loop Until lena >= 8
        End If

        sevkel = sns
        For ka = 1 To 8
            kb = Mid(sns, ka, 1) : utaa(ka) = H2ia(kb)
            sevkel = sevkel & vbCrLf & kb & "  " & Format(utaa(ka), "00")
        Next ka

        a2 = "682417353658" : sevkel = sevkel & vbCrLf & a2 & vbCrLf
        For ka = 1 To 6
            atak(ka) = utaa(Val(Mid(a2, ka * 2 - 1, 1))) + utaa(Val(Mid(a2, ka * 2, 1)))
            sevkel = sevkel & Format(ka, "0") & "   " & Format(atak(ka), "00") & vbCrLf
        Next ka

        iocha = ""
        For ka = 1 To 6
            iocha = iocha & Oila(atak(ka))
        Next

        rgst = iocha
        sevkel = sevkel & "oil = " & iocha

        bfit(1) = atak(3) \ 4 + atak(3) + atak(5) + atak(6)
        bfit(2) = atak(1) \ 4 + atak(1) + atak(5) + atak(6)
        bfit(3) = atak(2) \ 4 + atak(2) + atak(3) + atak(4)
        bfit(4) = atak(1) \ 4 + atak(1) + atak(2) + atak(4)

        bret(1) = Format(bfit(1), "00") : bret(2) = Format(bfit(2), "00")
        bret(3) = Format(bfit(3), "00") : bret(4) = Format(bfit(4), "00")
        a2 = bret(1) & bret(2) & bret(3) & bret(4)

        kb = "85236147"
        kc = ""
        For ka = 1 To 8
            kc = kc & Mid(a2, Val(Mid(kb, ka, 1)), 1)
        Next

        akt = kc
        sevkel = sevkel & vbCrLf & "5  3 5 6" & vbCrLf & "8  1 5 6" & vbCrLf & "3  2 3 4" & vbCrLf & "2  1 2 4" & vbCrLf & _
                 "s4e = " & a2 & vbCrLf & "vko = " & kb & vbCrLf & "vat = " & kc & vbCrLf & "akt = " & akt
        Tiva = True : Exit Function
2:
        Tiva = False : MsgBox("A294", MsgBoxStyle.OkOnly, "Problem with Activation")
    End Function

    ' Convert Hexadecimal To Integer Alpha
    Private Function H2ia(ByVal hstr As String) As Integer
        On Error GoTo 4
        Select Case hstr
            Case "0" To "9"
                H2ia = Asc(hstr) - 48
            Case "A" To "F"
                H2ia = Asc(hstr) - 55
        End Select
        Exit Function
4:
        MsgBox("A829", MsgBoxStyle.OkOnly, "Conversion problem")
    End Function

    ' Integer to Oil Code
    Private Function Oila(ByVal e2 As Integer) As String
        On Error GoTo 2
        Select Case e2
            Case 0 To 3
                Oila = Format(e2 + 2, "0")
            Case 4 To 11
                Oila = Chr(e2 + 61)
            Case 12
                Oila = "N"
            Case 13
                Oila = "M"
            Case 14
                Oila = "K"
            Case 15
                Oila = "J"
            Case 16 To 26
                Oila = Chr(e2 + 64)
            Case 27 To 30
                Oila = Format(e2 - 21, "0")
            Case Else
                Oila = ""
        End Select
        Exit Function
2:
        Oila = "" : MsgBox("A693", MsgBoxStyle.OkOnly, "Error with codes")
    End Function

    ' Oil code to integer
    Private Function Deta(ByVal oich As String) As Integer
        On Error GoTo 2
        Select Case oich
            Case "2" To "5" : Deta = Asc(oich) - 50
            Case "6" To "9" : Deta = Asc(oich) - 27
            Case "A" To "H" : Deta = Asc(oich) - 61
            Case "J" : Deta = 15
            Case "K" : Deta = 14
            Case "M" : Deta = 13
            Case "N" : Deta = 12
            Case "P" To "Z" : Deta = Asc(oich) - 64
            Case Else : Deta = -1
        End Select
        Exit Function
2:
        Deta = -1 : MsgBox("A452", MsgBoxStyle.OkOnly, "Error with codes")
    End Function

    Public Function Juta(ByVal atemp As String) As Boolean
        If Pria(atemp) Then Juta = True
    End Function

    ' Turn on user function
    Private Function Pria(ByVal usen As String) As Boolean
        Dim fcod As Integer
        On Error GoTo 2
        If usen = akt Then
            fcod = FreeFile() : FileOpen(fcod, xedir & "\ACTIVATE.txt", OpenMode.Output)
            PrintLine(fcod, usen) : PrintLine(fcod, "Keep this file.")
            PrintLine(fcod, "Do NOT edit or move as the 2^G Applications will not function.")
            FileClose(fcod) : ull = True : Return True
        Else
            Return False
        End If
2:
        Pria = False : MsgBox("A799", MsgBoxStyle.OkOnly, "Error Saving ACTIVATE.txt file")
    End Function

    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        MsgBox("Your Registration Codes are:" & vbCrLf & vbCrLf & rgst & vbCrLf & vbCrLf & _
               "Copy the 6 characters to the Registration Form" & vbCrLf & _
               "which can be found at" & vbCrLf & _
               "www.heritagesoftware.example/regfrm2g.html", _
               MsgBoxStyle.OkOnly, "User - Registration")
    End Sub

    Private Sub ActivationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivationToolStripMenuItem.Click
        GNIOM.ShowDialog() ' Open Activation dialogue box
        If ull Then KlrMulti(1, 9) : UpRay() : nas = False : Me.Text = "Ancestor Charts Data Page - no data file loaded" : actpafi = ""
    End Sub
    Private Sub InformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformationToolStripMenuItem.Click
        MsgBox("This Application is operating in " & nord & " Mode." & vbCrLf & vbCrLf & "It is installed at:" & vbCrLf & vbCrLf & xedir, MsgBoxStyle.OkOnly, "User - Information")
    End Sub
#End Region

#End Region
End Class
