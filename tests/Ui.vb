Imports System.Reflection

''' <summary>
''' Drives the program as a user would: starts the Data Page as App.exe does and answers the modal
''' windows that the program's own handlers open.
''' </summary>
Friend Module Ui
    ''' <summary>Each message box answered, as "caption|text".</summary>
    Friend Said As New List(Of String)

    ''' <summary>
    ''' Runs act while a timer answers each new window on top: a message box is noted in Said and
    ''' closed with its first button; any other window is activated and handed to the next of steps,
    ''' or closed when none is left. A step runs from the window's own message loop, so it may open
    ''' more.
    ''' </summary>
    Friend Sub Answer(act As Action, ParamArray steps() As Action(Of Form))
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim todo As New Queue(Of Action(Of Form))(steps)
        Dim last As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                Dim top = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f))
                If top Is Nothing OrElse top Is last Then Return
                last = top
                ' Mono's Form finalizer lays out the owner on the finalizer thread, which can crash or hang the run.
                GC.SuppressFinalize(top)
                If top.GetType().Name = "MessageBoxForm" Then
                    Said.Add(top.Text & "|" & CStr(Hidden(top, "msgbox_text")))
                    last = Nothing
                    top.Controls.OfType(Of Button)().First().PerformClick()
                ElseIf todo.Count > 0 Then
                    Dim [step] = todo.Dequeue()
                    ' With no window manager here, nothing activates the window; a desktop would.
                    top.BeginInvoke(Sub()
                                        Raise(top, "OnActivated", EventArgs.Empty)
                                        Held(top, Sub() [step](top))
                                    End Sub)
                Else
                    Held(top, AddressOf top.Close)
                End If
            End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs act on a window. On Mono's file dialog it first waits until the dialog's thumbnail thread
    ''' is out of its lock, then holds that lock: closing the dialog while the thread waits on the
    ''' window inside it hangs both.
    ''' </summary>
    Private Sub Held(top As Form, act As Action)
        Dim view = top.Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "MWFFileView")
        Dim thumbs = If(view Is Nothing, Nothing, Hidden(view, "thumbCreator"))
        If thumbs Is Nothing Then
            act()
            Return
        End If
        Dim lock = Hidden(thumbs, "lockobject")
        Do Until Threading.Monitor.TryEnter(lock)
            Application.DoEvents()
        Loop
        Try
            act()
        Finally
            Threading.Monitor.Exit(lock)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the Data Page as App.exe does, in a clean start folder unless keep: the splash is
    ''' closed and the copyright page answered with Agree, or with Cancel.
    ''' </summary>
    Friend Function Start(Optional keep As Boolean = False, Optional agree As Boolean = True) As ANCEDENT
        ' Mono's first window can fail to open the display when GDI+ starts beside it, so GDI+ starts first.
        Call New Bitmap(1, 1).Dispose()
        If Not keep Then
            For Each name In {"OUANC.txt", "OUPNG.txt", "EXTRACOL.txt", "ACTIVATE.txt"}
                IO.File.Delete(name)
            Next
        End If
        With My.MyProject.Forms
            .ANCEDENT = Nothing : .BGOUT = Nothing : .CIOR = Nothing : .DENTED = Nothing : .FEILEAC = Nothing
            .GNIOM = Nothing : .KORMAT = Nothing : .LEATH = Nothing : .RDET = Nothing
        End With
        nord = "Demonstration"
        caltd = False
        Said.Clear()
        Dim page = My.MyProject.Forms.ANCEDENT
        Dim shown = False
        AddHandler page.Shown, Sub() shown = True
        Answer(Sub()
                   page.Show()
                   Dim deadline = Now.AddSeconds(30)
                   Do Until shown OrElse page.IsDisposed OrElse Now > deadline
                       Application.DoEvents()
                       Threading.Thread.Sleep(10)
                   Loop
               End Sub,
               Sub(splash) splash.Close(),
               Sub(copyright) If agree Then CType(copyright, RDET).OK_Button.PerformClick() Else CType(copyright, RDET).Cancel_Button.PerformClick())
        Return page
    End Function

    ''' <summary>
    ''' Puts the started page where a right activation code leaves it (Normal Mode), without a code.
    ''' </summary>
    Friend Sub Behind(page As ANCEDENT)
        Hidden(page, "ull", True)
        nord = "Normal"
        page.NewToolStripMenuItem.Enabled = True
        page.OpenToolStripMenuItem.Enabled = True
        page.SaveAsToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>A step for a file dialog: types name into its name box and presses Save or Open.</summary>
    Friend Function FileName(name As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>Raises a control's own event, such as OnClick, as the user's action does.</summary>
    Friend Sub Raise(c As Control, name As String, e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Reads, or with a value sets, a private field of the program.</summary>
    Friend Function Hidden(o As Object, name As String, Optional value As Object = Nothing) As Object
        Dim f = o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
        If value IsNot Nothing Then f.SetValue(o, value)
        Return f.GetValue(o)
    End Function

    ''' <summary>Calls a private rule of the program.</summary>
    Friend Function Rule(o As Object, name As String, ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Function
End Module
