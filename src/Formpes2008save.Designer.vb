<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Formpes2008save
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.打开ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.显示全体球员ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.显示球队成员ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.显示球队名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.搜索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.语言选择ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChineseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.关于ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.使用说明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.更新历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ContextMenuStripplayer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.修改球员ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripteamname = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.队名修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ContextMenuStripplayer.SuspendLayout()
        Me.ContextMenuStripteamname.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件ToolStripMenuItem, Me.修改ToolStripMenuItem, Me.语言选择ToolStripMenuItem, Me.帮助ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1024, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '文件ToolStripMenuItem
        '
        Me.文件ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开ToolStripMenuItem, Me.保存ToolStripMenuItem})
        Me.文件ToolStripMenuItem.Name = "文件ToolStripMenuItem"
        Me.文件ToolStripMenuItem.Text = "文件"
        '
        '打开ToolStripMenuItem
        '
        Me.打开ToolStripMenuItem.Name = "打开ToolStripMenuItem"
        Me.打开ToolStripMenuItem.Text = "打开"
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Enabled = False
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        Me.保存ToolStripMenuItem.Text = "保存"
        '
        '修改ToolStripMenuItem
        '
        Me.修改ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示全体球员ToolStripMenuItem, Me.显示球队成员ToolStripMenuItem, Me.显示球队名ToolStripMenuItem, Me.ToolStripSeparator1, Me.搜索ToolStripMenuItem})
        Me.修改ToolStripMenuItem.Enabled = False
        Me.修改ToolStripMenuItem.Name = "修改ToolStripMenuItem"
        Me.修改ToolStripMenuItem.Text = "修改"
        '
        '显示全体球员ToolStripMenuItem
        '
        Me.显示全体球员ToolStripMenuItem.Name = "显示全体球员ToolStripMenuItem"
        Me.显示全体球员ToolStripMenuItem.Text = "显示全体球员"
        '
        '显示球队成员ToolStripMenuItem
        '
        Me.显示球队成员ToolStripMenuItem.Name = "显示球队成员ToolStripMenuItem"
        Me.显示球队成员ToolStripMenuItem.Text = "显示球队成员"
        '
        '显示球队名ToolStripMenuItem
        '
        Me.显示球队名ToolStripMenuItem.Name = "显示球队名ToolStripMenuItem"
        Me.显示球队名ToolStripMenuItem.Text = "显示球队名"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        '搜索ToolStripMenuItem
        '
        Me.搜索ToolStripMenuItem.Name = "搜索ToolStripMenuItem"
        Me.搜索ToolStripMenuItem.Text = "搜索"
        '
        '语言选择ToolStripMenuItem
        '
        Me.语言选择ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChineseToolStripMenuItem, Me.EnglishToolStripMenuItem})
        Me.语言选择ToolStripMenuItem.Name = "语言选择ToolStripMenuItem"
        Me.语言选择ToolStripMenuItem.Text = "语言选择"
        '
        'ChineseToolStripMenuItem
        '
        Me.ChineseToolStripMenuItem.Checked = True
        Me.ChineseToolStripMenuItem.Name = "ChineseToolStripMenuItem"
        Me.ChineseToolStripMenuItem.Text = "简体中文"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Text = "英文English"
        '
        '帮助ToolStripMenuItem
        '
        Me.帮助ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于ToolStripMenuItem, Me.使用说明ToolStripMenuItem, Me.更新历史ToolStripMenuItem})
        Me.帮助ToolStripMenuItem.Name = "帮助ToolStripMenuItem"
        Me.帮助ToolStripMenuItem.Text = "帮助"
        '
        '关于ToolStripMenuItem
        '
        Me.关于ToolStripMenuItem.Name = "关于ToolStripMenuItem"
        Me.关于ToolStripMenuItem.Text = "关于"
        '
        '使用说明ToolStripMenuItem
        '
        Me.使用说明ToolStripMenuItem.Name = "使用说明ToolStripMenuItem"
        Me.使用说明ToolStripMenuItem.Text = "使用说明"
        '
        '更新历史ToolStripMenuItem
        '
        Me.更新历史ToolStripMenuItem.Name = "更新历史ToolStripMenuItem"
        Me.更新历史ToolStripMenuItem.Text = "更新历史"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PropertyGrid1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1024, 664)
        Me.SplitContainer1.SplitterDistance = 290
        Me.SplitContainer1.TabIndex = 3
        '
        'ListView1
        '
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.Size = New System.Drawing.Size(290, 200)
        Me.PropertyGrid1.TabIndex = 6
        Me.PropertyGrid1.ToolbarVisible = False
        '
        'ListView2
        '
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.TabIndex = 5
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStripplayer
        '
        Me.ContextMenuStripplayer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.修改球员ToolStripMenuItem})
        Me.ContextMenuStripplayer.Name = "ContextMenuStripplayer"
        '
        '修改球员ToolStripMenuItem
        '
        Me.修改球员ToolStripMenuItem.Name = "修改球员ToolStripMenuItem"
        Me.修改球员ToolStripMenuItem.Text = "修改球员"
        '
        'ContextMenuStripteamname
        '
        Me.ContextMenuStripteamname.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.队名修改ToolStripMenuItem})
        Me.ContextMenuStripteamname.Name = "ContextMenuStripteamname"
        '
        '队名修改ToolStripMenuItem
        '
        Me.队名修改ToolStripMenuItem.Name = "队名修改ToolStripMenuItem"
        Me.队名修改ToolStripMenuItem.Text = "队名修改"
        '
        'Formpes2008save
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 688)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Formpes2008save"
        Me.Text = "Formpes2008save"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStripplayer.ResumeLayout(False)
        Me.ContextMenuStripteamname.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示全体球员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示球队成员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示球队名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 搜索ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 语言选择ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChineseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 使用说明ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更新历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuStripplayer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 修改球员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripteamname As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 队名修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
