<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formtaige
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.内存读取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.内存写入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.游戏进程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.打开存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.编辑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.主角信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.武将信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.城市信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.语言ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.简体中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.繁体中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.使用说明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.更新历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.全局信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 560)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(804, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(13, 20)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件ToolStripMenuItem, Me.编辑ToolStripMenuItem, Me.语言ToolStripMenuItem, Me.帮助ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(804, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '文件ToolStripMenuItem
        '
        Me.文件ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.内存读取ToolStripMenuItem, Me.内存写入ToolStripMenuItem, Me.游戏进程ToolStripMenuItem, Me.ToolStripMenuItem1, Me.打开存档ToolStripMenuItem, Me.保存存档ToolStripMenuItem})
        Me.文件ToolStripMenuItem.Name = "文件ToolStripMenuItem"
        Me.文件ToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.文件ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.文件ToolStripMenuItem.Text = "文件"
        '
        '内存读取ToolStripMenuItem
        '
        Me.内存读取ToolStripMenuItem.Name = "内存读取ToolStripMenuItem"
        Me.内存读取ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.内存读取ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.内存读取ToolStripMenuItem.Text = "内存读取"
        '
        '内存写入ToolStripMenuItem
        '
        Me.内存写入ToolStripMenuItem.Name = "内存写入ToolStripMenuItem"
        Me.内存写入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.内存写入ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.内存写入ToolStripMenuItem.Text = "内存写入"
        '
        '游戏进程ToolStripMenuItem
        '
        Me.游戏进程ToolStripMenuItem.Name = "游戏进程ToolStripMenuItem"
        Me.游戏进程ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.游戏进程ToolStripMenuItem.Text = "游戏进程"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(156, 6)
        '
        '打开存档ToolStripMenuItem
        '
        Me.打开存档ToolStripMenuItem.Name = "打开存档ToolStripMenuItem"
        Me.打开存档ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.打开存档ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.打开存档ToolStripMenuItem.Text = "打开存档"
        '
        '保存存档ToolStripMenuItem
        '
        Me.保存存档ToolStripMenuItem.Enabled = False
        Me.保存存档ToolStripMenuItem.Name = "保存存档ToolStripMenuItem"
        Me.保存存档ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.保存存档ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.保存存档ToolStripMenuItem.Text = "保存存档"
        '
        '编辑ToolStripMenuItem
        '
        Me.编辑ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全局信息ToolStripMenuItem, Me.主角信息ToolStripMenuItem, Me.武将信息ToolStripMenuItem, Me.城市信息ToolStripMenuItem})
        Me.编辑ToolStripMenuItem.Name = "编辑ToolStripMenuItem"
        Me.编辑ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.编辑ToolStripMenuItem.Text = "编辑"
        '
        '主角信息ToolStripMenuItem
        '
        Me.主角信息ToolStripMenuItem.Enabled = False
        Me.主角信息ToolStripMenuItem.Name = "主角信息ToolStripMenuItem"
        Me.主角信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.主角信息ToolStripMenuItem.Text = "主角信息"
        '
        '武将信息ToolStripMenuItem
        '
        Me.武将信息ToolStripMenuItem.Enabled = False
        Me.武将信息ToolStripMenuItem.Name = "武将信息ToolStripMenuItem"
        Me.武将信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.武将信息ToolStripMenuItem.Text = "武将信息"
        '
        '城市信息ToolStripMenuItem
        '
        Me.城市信息ToolStripMenuItem.Enabled = False
        Me.城市信息ToolStripMenuItem.Name = "城市信息ToolStripMenuItem"
        Me.城市信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.城市信息ToolStripMenuItem.Text = "城市信息"
        '
        '语言ToolStripMenuItem
        '
        Me.语言ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.简体中文ToolStripMenuItem, Me.繁体中文ToolStripMenuItem})
        Me.语言ToolStripMenuItem.Name = "语言ToolStripMenuItem"
        Me.语言ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.语言ToolStripMenuItem.Text = "语言"
        '
        '简体中文ToolStripMenuItem
        '
        Me.简体中文ToolStripMenuItem.Checked = True
        Me.简体中文ToolStripMenuItem.CheckOnClick = True
        Me.简体中文ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.简体中文ToolStripMenuItem.Name = "简体中文ToolStripMenuItem"
        Me.简体中文ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.简体中文ToolStripMenuItem.Text = "简体中文"
        '
        '繁体中文ToolStripMenuItem
        '
        Me.繁体中文ToolStripMenuItem.CheckOnClick = True
        Me.繁体中文ToolStripMenuItem.Name = "繁体中文ToolStripMenuItem"
        Me.繁体中文ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.繁体中文ToolStripMenuItem.Text = "繁体中文"
        '
        '帮助ToolStripMenuItem
        '
        Me.帮助ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于ToolStripMenuItem, Me.使用说明ToolStripMenuItem, Me.更新历史ToolStripMenuItem})
        Me.帮助ToolStripMenuItem.Name = "帮助ToolStripMenuItem"
        Me.帮助ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.帮助ToolStripMenuItem.Text = "帮助"
        '
        '关于ToolStripMenuItem
        '
        Me.关于ToolStripMenuItem.Name = "关于ToolStripMenuItem"
        Me.关于ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.关于ToolStripMenuItem.Text = "关于"
        '
        '使用说明ToolStripMenuItem
        '
        Me.使用说明ToolStripMenuItem.Name = "使用说明ToolStripMenuItem"
        Me.使用说明ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.使用说明ToolStripMenuItem.Text = "使用说明"
        '
        '更新历史ToolStripMenuItem
        '
        Me.更新历史ToolStripMenuItem.Name = "更新历史ToolStripMenuItem"
        Me.更新历史ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.更新历史ToolStripMenuItem.Text = "更新历史"
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(0, 24)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(804, 536)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.修改ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(95, 26)
        '
        '修改ToolStripMenuItem
        '
        Me.修改ToolStripMenuItem.Name = "修改ToolStripMenuItem"
        Me.修改ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.修改ToolStripMenuItem.Text = "修改"
        '
        'Timer1
        '
        '
        '全局信息ToolStripMenuItem
        '
        Me.全局信息ToolStripMenuItem.Enabled = False
        Me.全局信息ToolStripMenuItem.Name = "全局信息ToolStripMenuItem"
        Me.全局信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.全局信息ToolStripMenuItem.Text = "全局信息"
        '
        'Formtaige
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 582)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Formtaige"
        Me.Text = "Formtaige"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents 文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存读取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存写入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 游戏进程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打开存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 编辑ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 语言ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents 武将信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents 简体中文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 繁体中文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 使用说明ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更新历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 主角信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 城市信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全局信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
