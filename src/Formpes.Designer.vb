<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formpes
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.DataGridViewpes = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.内存读取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.内存写入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.游戏进程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.导入ML能力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.打开PES2008EXEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存PES2008EXEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.球队信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ML能力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.特殊功能ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.进入训练ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.其它ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ML新建球队初始资金ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.语言选择ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChineseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.关于ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.使用说明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.更新历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStriphideman = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.隐藏球员修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timerpes = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ContextMenuStripclub = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.球队修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.成员信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripclub_member = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.成员修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转到ML能力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.DataGridViewpes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStriphideman.SuspendLayout()
        Me.ContextMenuStripclub.SuspendLayout()
        Me.ContextMenuStripclub_member.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewpes
        '
        Me.DataGridViewpes.AllowUserToResizeRows = False
        Me.DataGridViewpes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewpes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DataGridViewpes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewpes.Location = New System.Drawing.Point(0, 24)
        Me.DataGridViewpes.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridViewpes.Name = "DataGridViewpes"
        Me.DataGridViewpes.ReadOnly = True
        Me.DataGridViewpes.RowTemplate.Height = 27
        Me.DataGridViewpes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewpes.Size = New System.Drawing.Size(507, 378)
        Me.DataGridViewpes.TabIndex = 0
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
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件ToolStripMenuItem, Me.修改ToolStripMenuItem, Me.特殊功能ToolStripMenuItem, Me.语言选择ToolStripMenuItem, Me.帮助ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(507, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '文件ToolStripMenuItem
        '
        Me.文件ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.内存读取ToolStripMenuItem, Me.内存写入ToolStripMenuItem, Me.游戏进程ToolStripMenuItem, Me.ToolStripMenuItem1, Me.导入ML能力ToolStripMenuItem, Me.ToolStripMenuItem2, Me.打开PES2008EXEToolStripMenuItem, Me.保存PES2008EXEToolStripMenuItem})
        Me.文件ToolStripMenuItem.Name = "文件ToolStripMenuItem"
        Me.文件ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.文件ToolStripMenuItem.Text = "文件"
        '
        '内存读取ToolStripMenuItem
        '
        Me.内存读取ToolStripMenuItem.Name = "内存读取ToolStripMenuItem"
        Me.内存读取ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.内存读取ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.内存读取ToolStripMenuItem.Text = "内存读取"
        '
        '内存写入ToolStripMenuItem
        '
        Me.内存写入ToolStripMenuItem.Enabled = False
        Me.内存写入ToolStripMenuItem.Name = "内存写入ToolStripMenuItem"
        Me.内存写入ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.内存写入ToolStripMenuItem.Text = "内存写入"
        '
        '游戏进程ToolStripMenuItem
        '
        Me.游戏进程ToolStripMenuItem.Name = "游戏进程ToolStripMenuItem"
        Me.游戏进程ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.游戏进程ToolStripMenuItem.Text = "游戏进程"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(159, 6)
        '
        '导入ML能力ToolStripMenuItem
        '
        Me.导入ML能力ToolStripMenuItem.Name = "导入ML能力ToolStripMenuItem"
        Me.导入ML能力ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.导入ML能力ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.导入ML能力ToolStripMenuItem.Text = "导入ML能力"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(159, 6)
        '
        '打开PES2008EXEToolStripMenuItem
        '
        Me.打开PES2008EXEToolStripMenuItem.Name = "打开PES2008EXEToolStripMenuItem"
        Me.打开PES2008EXEToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.打开PES2008EXEToolStripMenuItem.Text = "打开PES2008.EXE"
        Me.打开PES2008EXEToolStripMenuItem.Visible = False
        '
        '保存PES2008EXEToolStripMenuItem
        '
        Me.保存PES2008EXEToolStripMenuItem.Name = "保存PES2008EXEToolStripMenuItem"
        Me.保存PES2008EXEToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.保存PES2008EXEToolStripMenuItem.Text = "保存PES2008.EXE"
        Me.保存PES2008EXEToolStripMenuItem.Visible = False
        '
        '修改ToolStripMenuItem
        '
        Me.修改ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.球队信息ToolStripMenuItem, Me.ToolStripSeparator1, Me.ML能力ToolStripMenuItem})
        Me.修改ToolStripMenuItem.Name = "修改ToolStripMenuItem"
        Me.修改ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.修改ToolStripMenuItem.Text = "修改"
        '
        '球队信息ToolStripMenuItem
        '
        Me.球队信息ToolStripMenuItem.Name = "球队信息ToolStripMenuItem"
        Me.球队信息ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.球队信息ToolStripMenuItem.Text = "球队信息"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(122, 6)
        '
        'ML能力ToolStripMenuItem
        '
        Me.ML能力ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ML能力ToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ML能力ToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.ML能力ToolStripMenuItem.Name = "ML能力ToolStripMenuItem"
        Me.ML能力ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ML能力ToolStripMenuItem.Text = "ML能力"
        '
        '特殊功能ToolStripMenuItem
        '
        Me.特殊功能ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.进入训练ToolStripMenuItem, Me.其它ToolStripMenuItem, Me.ML新建球队初始资金ToolStripMenuItem})
        Me.特殊功能ToolStripMenuItem.Name = "特殊功能ToolStripMenuItem"
        Me.特殊功能ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.特殊功能ToolStripMenuItem.Text = "特殊功能"
        '
        '进入训练ToolStripMenuItem
        '
        Me.进入训练ToolStripMenuItem.CheckOnClick = True
        Me.进入训练ToolStripMenuItem.Name = "进入训练ToolStripMenuItem"
        Me.进入训练ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.进入训练ToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.进入训练ToolStripMenuItem.Text = "进入训练"
        '
        '其它ToolStripMenuItem
        '
        Me.其它ToolStripMenuItem.Name = "其它ToolStripMenuItem"
        Me.其它ToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.其它ToolStripMenuItem.Text = "其它"
        '
        'ML新建球队初始资金ToolStripMenuItem
        '
        Me.ML新建球队初始资金ToolStripMenuItem.Name = "ML新建球队初始资金ToolStripMenuItem"
        Me.ML新建球队初始资金ToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ML新建球队初始资金ToolStripMenuItem.Text = "ML新建球队初始资金"
        '
        '语言选择ToolStripMenuItem
        '
        Me.语言选择ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChineseToolStripMenuItem, Me.EnglishToolStripMenuItem})
        Me.语言选择ToolStripMenuItem.Name = "语言选择ToolStripMenuItem"
        Me.语言选择ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.语言选择ToolStripMenuItem.Text = "语言选择"
        '
        'ChineseToolStripMenuItem
        '
        Me.ChineseToolStripMenuItem.Checked = True
        Me.ChineseToolStripMenuItem.CheckOnClick = True
        Me.ChineseToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChineseToolStripMenuItem.Name = "ChineseToolStripMenuItem"
        Me.ChineseToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ChineseToolStripMenuItem.Text = "简体中文"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.CheckOnClick = True
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.EnglishToolStripMenuItem.Text = "英文English"
        '
        '帮助ToolStripMenuItem
        '
        Me.帮助ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于ToolStripMenuItem, Me.使用说明ToolStripMenuItem, Me.更新历史ToolStripMenuItem})
        Me.帮助ToolStripMenuItem.Name = "帮助ToolStripMenuItem"
        Me.帮助ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.帮助ToolStripMenuItem.Text = "帮助"
        '
        '关于ToolStripMenuItem
        '
        Me.关于ToolStripMenuItem.Name = "关于ToolStripMenuItem"
        Me.关于ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.关于ToolStripMenuItem.Text = "关于"
        '
        '使用说明ToolStripMenuItem
        '
        Me.使用说明ToolStripMenuItem.Name = "使用说明ToolStripMenuItem"
        Me.使用说明ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.使用说明ToolStripMenuItem.Text = "使用说明"
        '
        '更新历史ToolStripMenuItem
        '
        Me.更新历史ToolStripMenuItem.Name = "更新历史ToolStripMenuItem"
        Me.更新历史ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.更新历史ToolStripMenuItem.Text = "更新历史"
        '
        'ContextMenuStriphideman
        '
        Me.ContextMenuStriphideman.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.隐藏球员修改ToolStripMenuItem})
        Me.ContextMenuStriphideman.Name = "ContextMenuStriphideman"
        Me.ContextMenuStriphideman.Size = New System.Drawing.Size(147, 26)
        '
        '隐藏球员修改ToolStripMenuItem
        '
        Me.隐藏球员修改ToolStripMenuItem.Name = "隐藏球员修改ToolStripMenuItem"
        Me.隐藏球员修改ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.隐藏球员修改ToolStripMenuItem.Text = "隐藏球员修改"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ContextMenuStripclub
        '
        Me.ContextMenuStripclub.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.球队修改ToolStripMenuItem, Me.成员信息ToolStripMenuItem})
        Me.ContextMenuStripclub.Name = "ContextMenuStripclub"
        Me.ContextMenuStripclub.Size = New System.Drawing.Size(123, 48)
        '
        '球队修改ToolStripMenuItem
        '
        Me.球队修改ToolStripMenuItem.Name = "球队修改ToolStripMenuItem"
        Me.球队修改ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.球队修改ToolStripMenuItem.Text = "球队修改"
        '
        '成员信息ToolStripMenuItem
        '
        Me.成员信息ToolStripMenuItem.Name = "成员信息ToolStripMenuItem"
        Me.成员信息ToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.成员信息ToolStripMenuItem.Text = "成员信息"
        '
        'ContextMenuStripclub_member
        '
        Me.ContextMenuStripclub_member.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.成员修改ToolStripMenuItem, Me.转到ML能力ToolStripMenuItem})
        Me.ContextMenuStripclub_member.Name = "ContextMenuStripclub_member"
        Me.ContextMenuStripclub_member.Size = New System.Drawing.Size(136, 48)
        '
        '成员修改ToolStripMenuItem
        '
        Me.成员修改ToolStripMenuItem.Name = "成员修改ToolStripMenuItem"
        Me.成员修改ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.成员修改ToolStripMenuItem.Text = "成员修改"
        '
        '转到ML能力ToolStripMenuItem
        '
        Me.转到ML能力ToolStripMenuItem.Name = "转到ML能力ToolStripMenuItem"
        Me.转到ML能力ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.转到ML能力ToolStripMenuItem.Text = "转到ML能力"
        '
        'Formpes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(507, 402)
        Me.Controls.Add(Me.DataGridViewpes)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Formpes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "pelvoria PES系列ML修改器（VB2005）"
        CType(Me.DataGridViewpes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStriphideman.ResumeLayout(False)
        Me.ContextMenuStripclub.ResumeLayout(False)
        Me.ContextMenuStripclub_member.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewpes As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存读取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存写入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 特殊功能ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 语言选择ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChineseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStriphideman As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 隐藏球员修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timerpes As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导入ML能力ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents 球队信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripclub As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 球队修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成员信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripclub_member As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 成员修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 进入训练ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其它ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ML能力ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 转到ML能力ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 游戏进程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 使用说明ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更新历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ML新建球队初始资金ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打开PES2008EXEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存PES2008EXEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
