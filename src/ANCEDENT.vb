' The designer-side half of a Windows Forms window: it declares the form's text boxes, panels,
' labels, menu items and file dialogs, plus a few string and Boolean fields. The constructor
' assigns slanc before InitializeComponent builds the controls. Dispose releases the designer's
' component container before the base Form tears down the rest.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ANCEDENT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no container was created. When disposing is False the call
        ' comes from the finalizer, so managed objects are left alone and only the base cleanup
        ' runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on every path, whether or not disposing, so the base Form always releases its
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these fields. Assigning a different
    ''' control to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Tb615 As System.Windows.Forms.TextBox
    Friend WithEvents Tb614 As System.Windows.Forms.TextBox
    Friend WithEvents Tb613 As System.Windows.Forms.TextBox
    Friend WithEvents Tb612 As System.Windows.Forms.TextBox
    Friend WithEvents Tb611 As System.Windows.Forms.TextBox
    Friend WithEvents Tb617 As System.Windows.Forms.TextBox
    Friend WithEvents Tb618 As System.Windows.Forms.TextBox
    Friend WithEvents Tb619 As System.Windows.Forms.TextBox
    Friend WithEvents Tb620 As System.Windows.Forms.TextBox
    Friend WithEvents Tb621 As System.Windows.Forms.TextBox
    Friend WithEvents Tb622 As System.Windows.Forms.TextBox
    Friend WithEvents Tb623 As System.Windows.Forms.TextBox
    Friend WithEvents Tb624 As System.Windows.Forms.TextBox
    Friend WithEvents Tb625 As System.Windows.Forms.TextBox
    Friend WithEvents Tb626 As System.Windows.Forms.TextBox
    Friend WithEvents Tb627 As System.Windows.Forms.TextBox
    Friend WithEvents Tb628 As System.Windows.Forms.TextBox
    Friend WithEvents Tb629 As System.Windows.Forms.TextBox
    Friend WithEvents Tb630 As System.Windows.Forms.TextBox
    Friend WithEvents Tb631 As System.Windows.Forms.TextBox
    Friend WithEvents Tb632 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Tb202 As System.Windows.Forms.TextBox
    Friend WithEvents Tb201 As System.Windows.Forms.TextBox
    Friend WithEvents Tb101 As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' The dialogs do nothing until their ShowDialog is called, and they return the chosen path
    ''' through FileName.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CircleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RectangleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraColoursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DemonstrationModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Laode As System.Windows.Forms.Label
    Friend WithEvents InformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaBxHint As System.Windows.Forms.Label
    Friend WithEvents SemicircleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyrightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The bound 4 is an upper index, giving five elements, 0 through 4, each Nothing until
    ''' assigned.
    ''' </summary>
    Dim ni(4) As String
    ''' <summary>
    ''' ull starts as False.
    ''' </summary>
    Dim ull As Boolean
    Dim sns As String
    ''' <summary>
    ''' rgst and akt start as Nothing. Only slanc gets an initial value, and that happens in the
    ''' constructor.
    ''' </summary>
    Dim rgst, akt, slanc As String

    Public Sub New()
        ' The assignment comes before InitializeComponent, so slanc already holds "C:\" while the
        ' controls are created and wired.
        slanc = "C:\"
        InitializeComponent()
    End Sub
End Class
