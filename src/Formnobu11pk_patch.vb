<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Formnobu11pk_patch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor only builds the controls; the grid is bound to its object later, in the Load
    ''' handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆盖 Dispose 以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container holds the timer, so it is disposed here, but only when called
        ' from Dispose rather than from a finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.启用补丁ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.载入设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.启用补丁ToolStripMenuItem, Me.保存设置ToolStripMenuItem, Me.载入设置ToolStripMenuItem, Me.退出ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(83, 475)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '启用补丁ToolStripMenuItem
        '
        Me.启用补丁ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.启用补丁ToolStripMenuItem.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.启用补丁ToolStripMenuItem.Name = "启用补丁ToolStripMenuItem"
        Me.启用补丁ToolStripMenuItem.Size = New System.Drawing.Size(74, 19)
        Me.启用补丁ToolStripMenuItem.Text = "启用补丁"
        '
        '保存设置ToolStripMenuItem
        '
        Me.保存设置ToolStripMenuItem.Name = "保存设置ToolStripMenuItem"
        Me.保存设置ToolStripMenuItem.Size = New System.Drawing.Size(74, 19)
        Me.保存设置ToolStripMenuItem.Text = "保存设置"
        '
        '载入设置ToolStripMenuItem
        '
        Me.载入设置ToolStripMenuItem.Name = "载入设置ToolStripMenuItem"
        Me.载入设置ToolStripMenuItem.Size = New System.Drawing.Size(74, 19)
        Me.载入设置ToolStripMenuItem.Text = "载入设置"
        '
        '退出ToolStripMenuItem
        '
        Me.退出ToolStripMenuItem.Name = "退出ToolStripMenuItem"
        Me.退出ToolStripMenuItem.Size = New System.Drawing.Size(74, 19)
        Me.退出ToolStripMenuItem.Text = "退出"
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGrid1.Location = New System.Drawing.Point(83, 0)
        Me.PropertyGrid1.Margin = New System.Windows.Forms.Padding(4)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.Size = New System.Drawing.Size(715, 475)
        Me.PropertyGrid1.TabIndex = 2
        Me.PropertyGrid1.ToolbarVisible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Formnobu11pk_patch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 475)
        Me.Controls.Add(Me.PropertyGrid1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Formnobu11pk_patch"
        Me.Text = "Formnobu11pk_patch"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid

    ''' <summary>
    ''' Stores a3 as four little-endian bytes in slot a2, which starts at byte 4*a2. For example,
    ''' a2=2 and a3=&amp;H01020304 give bytes 8 to 11 = 04 03 02 01. Returns the low byte.
    ''' </summary>
    Public Function save1(ByVal a1() As Byte, ByVal a2 As UInt32, ByVal a3 As UInt32)

        ' The caller must pass an array of at least 4*a2+4 bytes, or these writes go out of range.
        a1(4 * a2) = a3 Mod 256
        a1(4 * a2 + 1) = (a3 Mod 65536) \ 256
        ' The \ operator binds tighter than Mod, so this reads (a3 \ 65536) Mod 256.
        a1(4 * a2 + 2) = a3 \ 65536 Mod 256
        a1(4 * a2 + 3) = a3 \ 16777216
        Return a1(4 * a2)
    End Function
    ''' <summary>
    ''' Reverses save1: reading slot 2 after the example in its summary returns &amp;H01020304.
    ''' </summary>
    Public Function load1(ByVal a1() As Byte, ByVal a2 As UInt32) As UInt32

        ' The UI suffix keeps the top-byte product as UInt32, because an Integer product overflows
        ' once that byte is 128 or more.
        Return a1(4 * a2) + a1(4 * a2 + 1) * 256 + a1(4 * a2 + 2) * 65536 + a1(4 * a2 + 3) * 16777216UI
    End Function

    Private Sub Formnobu11pk_patch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice + " patch"
        ' The grid edits Formnobu11pk.a_patch in place, so changes reach that object directly.
        Me.PropertyGrid1.SelectedObject = Formnobu11pk.a_patch
        ' This runs after SelectedObject is set, because the grid items exist only once an object
        ' is bound.
        Me.PropertyGrid1.CollapseAllGridItems()
    End Sub

End Class
