''' <summary>
''' Holds shared public state for the program, plus three helpers. Srath asks Windows for a drive's
''' volume serial number and returns it as eight hex digits. SngSp trims a string and collapses each
''' run of spaces into one. Diwri overwrites a small text file in the folder named by xedir, so
''' xedir must be set before it is called.
''' </summary>
Module Module1

    Public aver As String = "2.1"
    Public nord As String = "Demonstration"

    Public slpng As String = "C:\"

    Public g1(1, 12) As String
    Public g2(2, 4) As String
    Public g3(4, 4) As String
    Public g4(8, 4) As String
    Public g5(16, 4) As String
    Public g6(32, 4) As String

    Public ko(5, 5, 2) As Integer
    Public mxco(5) As Integer
    Public cobm(5) As Bitmap
    Public sa As String
    Public ee As String

    Public bx As String
    Public fonemx, witch As Integer

    Public actpafi As String
    Public xedir As String

    Public caltd As Boolean
    Public cotarg As Rectangle

    Public nas, bsho, rsho As Boolean
    Public kflag, klc As Integer
    Public krid As String
    Public bcauz As String

    ''' <summary>
    ''' Declares the ANSI Win32 volume-information call; Srath reads back only the serial number,
    ''' through the ByRef argument.
    ''' </summary>
    Public Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Int32, ByRef lpVolumeSerialNumber As Int32, ByVal lpMaximumComponentLength As Int32, ByVal lpFileSystemFlags As Int32, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Int32) As Int32

    Public Function Srath(ByVal drv As String) As String

        On Error GoTo sraerr

        Dim volnamebuffer As String
        Dim maxcomplen As Integer = 255
        Dim scomplen As Integer = 0
        Dim sysmask As Integer = 0
        Dim sysname As String
        Dim volnamelen As Integer
        Dim volnameret As Int32
        Dim volserialbuffer As Int32
        Dim nbzero As String
        Dim l As Integer

        ' Both text buffers are filled to 255 characters so the call has room to write into them.
        volnamebuffer = New String(" "c, 255)

        sysname = New String(" "c, 255)

        volnamelen = 255
        volnameret = GetVolumeInformation(drv, volnamebuffer, maxcomplen, volserialbuffer, scomplen, sysmask, sysname, 255)

        ' A nonzero result means the call succeeded; zero yields an empty string.
        If volnameret Then

            Dim hxstr As String = Hex(volserialbuffer)
            l = Len(hxstr)
            ' Pads with leading zeros to eight digits, e.g. serial &H1A2B3 gives "1A2B3" (length
            ' 5), then "0001A2B3".
            If l < 8 Then
                nbzero = New String("0"c, 8 - l)
                hxstr = nbzero & hxstr
            End If

            Return hxstr
        Else
            Return ""
        End If

sraerr:
        MsgBox("E191", , "Error with System Call")

    End Function

    Public Function SngSp(ByVal zend As String) As String

        Dim phr, bf, hold As String
        Dim j, l As Integer
        bf = ""

        phr = Trim(zend)
        l = Len(phr)

        ' Results of two characters or fewer are returned as trimmed.
        If l <= 2 Then

            hold = phr

        Else

            ' The appended space gives the last word a delimiter. Trace "a  b": "a " is kept, the
            ' empty gap at 3 is skipped, "b " is kept, and the result is "a b".
            phr = phr & " "
            j = 1

            Do
                Dim pos As Integer = InStr(j, phr, " ", CompareMethod.Text)
                If pos = j Then
                Else
                    Dim h As String = Mid(phr, j, pos - j)
                    bf = bf & h & " "
                End If
                j = pos + 1
            Loop While j <= l

            hold = RTrim(bf)
        End If

        Return hold

    End Function

    Public Function Diwri(ByVal ancorpng As String, ByVal dilin As String) As Boolean

        On Error GoTo berr
        Dim slot As Integer

        ' Only "ANC" or "PNG" write, to OUANC.txt or OUPNG.txt; any other value returns False.
        If ancorpng = "ANC" Or ancorpng = "PNG" Then
            slot = FreeFile()
            FileOpen(slot, xedir & "\OU" & ancorpng & ".txt", OpenMode.Output)
            PrintLine(slot, dilin)
            PrintLine(slot, "Keep this file for the 2^G Ancestors Application; avoid edits.")
            FileClose(slot)
            Return True
        End If

        Exit Function

' On failure the slot is closed and the function returns False.
berr:
        FileClose(slot)
        MsgBox("Start Looking data may not have saved." & vbCrLf & vbCrLf & "E495   " & ancorpng, , "File Operations")

    End Function

End Module
