' Windows Forms window that builds one instance of each helper class as public fields when it is
' constructed, and hands the main instance out through three read-only aliases. It also keeps one
' file-open and one file-save dialog for its lifetime. The designer-declared menu items, context
' menus and timer are WithEvents fields, so handlers elsewhere in the partial class can attach to
' them with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before the constructor body, so every one of these objects already
    ''' exists when InitializeComponent creates the controls.
    ''' </summary>
    Public a As New Classnobu11pk
    Public a_nation As New classnobu11pk_nation
    Public a_city As New classnobu11pk_city
    Public a_man As New classnobu11pk_man
    Public a_treasure As New classnobu11pk_treasure
    Public a_officialtitle As New classnobu11pk_officialtitle
    Public a_militaryrank As New classnobu11pk_militaryrank
    Public a_building As New classnobu11pk_building
    Public a_patch As New classnobu11pk_patch
    Public a_save_newmen As New classsave_newmen
    ''' <summary>
    ''' Other names under which the read code, the process picker and the building grid reach a.
    ''' </summary>
    Friend ReadOnly Property nobu() As Classnobu11pk
        Get
            Return a
        End Get
    End Property
    ''' <summary>
    ''' Each alias reads the public field on every call, so assigning a new object to it changes
    ''' what all three return.
    ''' </summary>
    Friend ReadOnly Property app() As Classnobu11pk
        Get
            Return a
        End Get
    End Property
    Friend ReadOnly Property current() As Classnobu11pk
        Get
            Return a
        End Get
    End Property
    ''' <summary>
    ''' Each dialog is created once with the form and reused by every open or save.
    ''' </summary>
    Private openfiledialog As New OpenFileDialog
    Private savefiledialog As New SaveFileDialog

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is False on the finalizer path, where other managed objects must not be
        ' touched. Components stays Nothing if the designer added no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows 窗体设计器生成的代码"

    Private components As System.ComponentModel.IContainer

    Friend WithEvents 官位修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripmilitaryrank As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 役职修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripbuilding As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 建筑修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timercommand As System.Windows.Forms.Timer
    Friend WithEvents 全特技ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打开新武将存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存新武将存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripnewmen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 新武将修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
