<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formpesman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control field below, so it must run before any code
    ''' touches the grid, the menu or the timer.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when reached from a finalizer, so the container holding the context
        ' menu and timer is disposed only on an explicit Dispose call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not components is Nothing, so the form's own resources are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridViewpesman = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStripability = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ML能力修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导出ML能力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timerpesman = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataGridViewpesman, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripability.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewpesman
        '
        Me.DataGridViewpesman.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewpesman.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewpesman.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewpesman.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewpesman.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewpesman.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewpesman.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewpesman.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridViewpesman.Name = "DataGridViewpesman"
        Me.DataGridViewpesman.ReadOnly = True
        Me.DataGridViewpesman.RowTemplate.Height = 27
        Me.DataGridViewpesman.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewpesman.Size = New System.Drawing.Size(515, 351)
        Me.DataGridViewpesman.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'ContextMenuStripability
        '
        Me.ContextMenuStripability.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ML能力修改ToolStripMenuItem, Me.导出ML能力ToolStripMenuItem})
        Me.ContextMenuStripability.Name = "ContextMenuStripability"
        Me.ContextMenuStripability.Size = New System.Drawing.Size(147, 48)
        '
        'ML能力修改ToolStripMenuItem
        '
        Me.ML能力修改ToolStripMenuItem.Name = "ML能力修改ToolStripMenuItem"
        Me.ML能力修改ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ML能力修改ToolStripMenuItem.Text = "ML能力修改"
        '
        '导出ML能力ToolStripMenuItem
        '
        Me.导出ML能力ToolStripMenuItem.Name = "导出ML能力ToolStripMenuItem"
        Me.导出ML能力ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.导出ML能力ToolStripMenuItem.Text = "导出ML能力"
        '
        'formpesman
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 351)
        Me.Controls.Add(Me.DataGridViewpesman)
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "formpesman"
        Me.ShowInTaskbar = False
        Me.Text = "pelvoria PES系列ML修改器"
        CType(Me.DataGridViewpesman, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripability.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls; the grid is read-only with
    ''' full-row selection.
    ''' </summary>
    Friend WithEvents DataGridViewpesman As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStripability As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ML能力修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timerpesman As System.Windows.Forms.Timer
    Friend WithEvents 导出ML能力ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Raised by the form itself before the window closes.
    ''' </summary>
    Private Sub game_choice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' New UInteger(100) holds 101 zeroed entries, indices 0 to 100, so the stored row
        ' selection starts empty the next time rather than carrying over.
        My.Forms.Formpes.a.userow1_id = New UInteger(100) {}
        ' Formpes is re-enabled each time this window closes, so it accepts input again.
        My.Forms.Formpes.Enabled = True
    End Sub

End Class
