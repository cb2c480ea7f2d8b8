<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formtenka5
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStripfile = New System.Windows.Forms.MenuStrip()
        Me.文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.内存读取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.内存写入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.游戏进程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.打开剧本ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.剧本另存为ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.武将信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.城市信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.势力信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.豪族信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.官位信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.役职信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全局信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.国信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.补丁ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.城市指令不减ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新武将能力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新武将行动力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.士气ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.攻方最大ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.守方最大ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.内存补丁ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全选ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.语言选择ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.简体中文GBKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.繁体中文BIG5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.使用说明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.更新历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timertenka5 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStripman = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.武将修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListViewtenka5 = New System.Windows.Forms.ListView()
        Me.ContextMenuStripnation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.势力修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripcity = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.城市修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripmangroup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.豪族修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripcountry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.国修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripgeneral = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全局修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripfile.SuspendLayout()
        Me.ContextMenuStripman.SuspendLayout()
        Me.ContextMenuStripnation.SuspendLayout()
        Me.ContextMenuStripcity.SuspendLayout()
        Me.ContextMenuStripmangroup.SuspendLayout()
        Me.ContextMenuStripcountry.SuspendLayout()
        Me.ContextMenuStripgeneral.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStripfile
        '
        Me.MenuStripfile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件ToolStripMenuItem, Me.修改ToolStripMenuItem, Me.补丁ToolStripMenuItem, Me.语言选择ToolStripMenuItem, Me.帮助ToolStripMenuItem})
        Me.MenuStripfile.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripfile.Name = "MenuStripfile"
        Me.MenuStripfile.Size = New System.Drawing.Size(769, 24)
        Me.MenuStripfile.TabIndex = 1
        Me.MenuStripfile.Text = "MenuStripfile"
        '
        '文件ToolStripMenuItem
        '
        Me.文件ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.内存读取ToolStripMenuItem, Me.内存写入ToolStripMenuItem, Me.游戏进程ToolStripMenuItem, Me.ToolStripMenuItem1, Me.打开剧本ToolStripMenuItem, Me.剧本另存为ToolStripMenuItem, Me.ToolStripMenuItem4, Me.退出ToolStripMenuItem})
        Me.文件ToolStripMenuItem.Name = "文件ToolStripMenuItem"
        Me.文件ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.文件ToolStripMenuItem.Text = "文件"
        '
        '内存读取ToolStripMenuItem
        '
        Me.内存读取ToolStripMenuItem.Name = "内存读取ToolStripMenuItem"
        Me.内存读取ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.内存读取ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.内存读取ToolStripMenuItem.Text = "内存读取"
        '
        '内存写入ToolStripMenuItem
        '
        Me.内存写入ToolStripMenuItem.Name = "内存写入ToolStripMenuItem"
        Me.内存写入ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.内存写入ToolStripMenuItem.Text = "内存写入"
        '
        '游戏进程ToolStripMenuItem
        '
        Me.游戏进程ToolStripMenuItem.Name = "游戏进程ToolStripMenuItem"
        Me.游戏进程ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.游戏进程ToolStripMenuItem.Text = "游戏进程"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(132, 6)
        '
        '打开剧本ToolStripMenuItem
        '
        Me.打开剧本ToolStripMenuItem.Enabled = False
        Me.打开剧本ToolStripMenuItem.Name = "打开剧本ToolStripMenuItem"
        Me.打开剧本ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.打开剧本ToolStripMenuItem.Text = "打开剧本"
        Me.打开剧本ToolStripMenuItem.Visible = False
        '
        '剧本另存为ToolStripMenuItem
        '
        Me.剧本另存为ToolStripMenuItem.Enabled = False
        Me.剧本另存为ToolStripMenuItem.Name = "剧本另存为ToolStripMenuItem"
        Me.剧本另存为ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.剧本另存为ToolStripMenuItem.Text = "剧本另存为"
        Me.剧本另存为ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(132, 6)
        '
        '退出ToolStripMenuItem
        '
        Me.退出ToolStripMenuItem.Name = "退出ToolStripMenuItem"
        Me.退出ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.退出ToolStripMenuItem.Text = "退出"
        '
        '修改ToolStripMenuItem
        '
        Me.修改ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全局信息ToolStripMenuItem, Me.势力信息ToolStripMenuItem, Me.豪族信息ToolStripMenuItem, Me.城市信息ToolStripMenuItem, Me.武将信息ToolStripMenuItem, Me.官位信息ToolStripMenuItem, Me.役职信息ToolStripMenuItem, Me.国信息ToolStripMenuItem})
        Me.修改ToolStripMenuItem.Name = "修改ToolStripMenuItem"
        Me.修改ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.修改ToolStripMenuItem.Text = "修改"
        '
        '武将信息ToolStripMenuItem
        '
        Me.武将信息ToolStripMenuItem.Name = "武将信息ToolStripMenuItem"
        Me.武将信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.武将信息ToolStripMenuItem.Text = "武将信息"
        '
        '城市信息ToolStripMenuItem
        '
        Me.城市信息ToolStripMenuItem.Name = "城市信息ToolStripMenuItem"
        Me.城市信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.城市信息ToolStripMenuItem.Text = "城市信息"
        '
        '势力信息ToolStripMenuItem
        '
        Me.势力信息ToolStripMenuItem.Name = "势力信息ToolStripMenuItem"
        Me.势力信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.势力信息ToolStripMenuItem.Text = "大名势力信息"
        '
        '豪族信息ToolStripMenuItem
        '
        Me.豪族信息ToolStripMenuItem.Name = "豪族信息ToolStripMenuItem"
        Me.豪族信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.豪族信息ToolStripMenuItem.Text = "豪族信息"
        '
        '官位信息ToolStripMenuItem
        '
        Me.官位信息ToolStripMenuItem.Name = "官位信息ToolStripMenuItem"
        Me.官位信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.官位信息ToolStripMenuItem.Text = "官位信息"
        Me.官位信息ToolStripMenuItem.Visible = False
        '
        '役职信息ToolStripMenuItem
        '
        Me.役职信息ToolStripMenuItem.Name = "役职信息ToolStripMenuItem"
        Me.役职信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.役职信息ToolStripMenuItem.Text = "役职信息"
        Me.役职信息ToolStripMenuItem.Visible = False
        '
        '全局信息ToolStripMenuItem
        '
        Me.全局信息ToolStripMenuItem.Name = "全局信息ToolStripMenuItem"
        Me.全局信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.全局信息ToolStripMenuItem.Text = "全局信息"
        '
        '国信息ToolStripMenuItem
        '
        Me.国信息ToolStripMenuItem.Name = "国信息ToolStripMenuItem"
        Me.国信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.国信息ToolStripMenuItem.Text = "国信息"
        '
        '补丁ToolStripMenuItem
        '
        Me.补丁ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.城市指令不减ToolStripMenuItem, Me.新武将能力ToolStripMenuItem, Me.新武将行动力ToolStripMenuItem, Me.士气ToolStripMenuItem, Me.内存补丁ToolStripMenuItem, Me.全选ToolStripMenuItem})
        Me.补丁ToolStripMenuItem.Name = "补丁ToolStripMenuItem"
        Me.补丁ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.补丁ToolStripMenuItem.Text = "补丁"
        '
        '城市指令不减ToolStripMenuItem
        '
        Me.城市指令不减ToolStripMenuItem.CheckOnClick = True
        Me.城市指令不减ToolStripMenuItem.Enabled = False
        Me.城市指令不减ToolStripMenuItem.Name = "城市指令不减ToolStripMenuItem"
        Me.城市指令不减ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.城市指令不减ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.城市指令不减ToolStripMenuItem.Text = "城市指令不减"
        Me.城市指令不减ToolStripMenuItem.Visible = False
        '
        '新武将能力ToolStripMenuItem
        '
        Me.新武将能力ToolStripMenuItem.CheckOnClick = True
        Me.新武将能力ToolStripMenuItem.Enabled = False
        Me.新武将能力ToolStripMenuItem.Name = "新武将能力ToolStripMenuItem"
        Me.新武将能力ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.新武将能力ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.新武将能力ToolStripMenuItem.Text = "新武将能力"
        Me.新武将能力ToolStripMenuItem.Visible = False
        '
        '新武将行动力ToolStripMenuItem
        '
        Me.新武将行动力ToolStripMenuItem.CheckOnClick = True
        Me.新武将行动力ToolStripMenuItem.Enabled = False
        Me.新武将行动力ToolStripMenuItem.Name = "新武将行动力ToolStripMenuItem"
        Me.新武将行动力ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.新武将行动力ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.新武将行动力ToolStripMenuItem.Text = "新武将行动力"
        Me.新武将行动力ToolStripMenuItem.Visible = False
        '
        '士气ToolStripMenuItem
        '
        Me.士气ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.攻方最大ToolStripMenuItem, Me.守方最大ToolStripMenuItem})
        Me.士气ToolStripMenuItem.Enabled = False
        Me.士气ToolStripMenuItem.Name = "士气ToolStripMenuItem"
        Me.士气ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.士气ToolStripMenuItem.Text = "士气"
        Me.士气ToolStripMenuItem.Visible = False
        '
        '攻方最大ToolStripMenuItem
        '
        Me.攻方最大ToolStripMenuItem.Name = "攻方最大ToolStripMenuItem"
        Me.攻方最大ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.攻方最大ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.攻方最大ToolStripMenuItem.Text = "攻方最大"
        '
        '守方最大ToolStripMenuItem
        '
        Me.守方最大ToolStripMenuItem.Name = "守方最大ToolStripMenuItem"
        Me.守方最大ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.守方最大ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.守方最大ToolStripMenuItem.Text = "守方最大"
        '
        '内存补丁ToolStripMenuItem
        '
        Me.内存补丁ToolStripMenuItem.Enabled = False
        Me.内存补丁ToolStripMenuItem.Name = "内存补丁ToolStripMenuItem"
        Me.内存补丁ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.内存补丁ToolStripMenuItem.Text = "内存补丁"
        Me.内存补丁ToolStripMenuItem.Visible = False
        '
        '全选ToolStripMenuItem
        '
        Me.全选ToolStripMenuItem.Name = "全选ToolStripMenuItem"
        Me.全选ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.全选ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.全选ToolStripMenuItem.Text = "全选"
        Me.全选ToolStripMenuItem.Visible = False
        '
        '语言选择ToolStripMenuItem
        '
        Me.语言选择ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.简体中文GBKToolStripMenuItem, Me.繁体中文BIG5ToolStripMenuItem})
        Me.语言选择ToolStripMenuItem.Name = "语言选择ToolStripMenuItem"
        Me.语言选择ToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.语言选择ToolStripMenuItem.Text = "语言选择"
        '
        '简体中文GBKToolStripMenuItem
        '
        Me.简体中文GBKToolStripMenuItem.Checked = True
        Me.简体中文GBKToolStripMenuItem.CheckOnClick = True
        Me.简体中文GBKToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.简体中文GBKToolStripMenuItem.Name = "简体中文GBKToolStripMenuItem"
        Me.简体中文GBKToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.简体中文GBKToolStripMenuItem.Text = "简体中文GBK"
        '
        '繁体中文BIG5ToolStripMenuItem
        '
        Me.繁体中文BIG5ToolStripMenuItem.CheckOnClick = True
        Me.繁体中文BIG5ToolStripMenuItem.Name = "繁体中文BIG5ToolStripMenuItem"
        Me.繁体中文BIG5ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.繁体中文BIG5ToolStripMenuItem.Text = "繁体中文BIG5"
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
        'ContextMenuStripman
        '
        Me.ContextMenuStripman.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.武将修改ToolStripMenuItem})
        Me.ContextMenuStripman.Name = "ContextMenuStripman"
        Me.ContextMenuStripman.Size = New System.Drawing.Size(119, 26)
        '
        '武将修改ToolStripMenuItem
        '
        Me.武将修改ToolStripMenuItem.Name = "武将修改ToolStripMenuItem"
        Me.武将修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.武将修改ToolStripMenuItem.Text = "武将修改"
        '
        'ListViewtenka5
        '
        Me.ListViewtenka5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewtenka5.FullRowSelect = True
        Me.ListViewtenka5.GridLines = True
        Me.ListViewtenka5.Location = New System.Drawing.Point(0, 24)
        Me.ListViewtenka5.Name = "ListViewtenka5"
        Me.ListViewtenka5.Size = New System.Drawing.Size(769, 657)
        Me.ListViewtenka5.TabIndex = 3
        Me.ListViewtenka5.UseCompatibleStateImageBehavior = False
        Me.ListViewtenka5.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStripnation
        '
        Me.ContextMenuStripnation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.势力修改ToolStripMenuItem})
        Me.ContextMenuStripnation.Name = "ContextMenuStripnation"
        Me.ContextMenuStripnation.Size = New System.Drawing.Size(119, 26)
        '
        '势力修改ToolStripMenuItem
        '
        Me.势力修改ToolStripMenuItem.Name = "势力修改ToolStripMenuItem"
        Me.势力修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.势力修改ToolStripMenuItem.Text = "势力修改"
        '
        'ContextMenuStripcity
        '
        Me.ContextMenuStripcity.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.城市修改ToolStripMenuItem})
        Me.ContextMenuStripcity.Name = "ContextMenuStripcity"
        Me.ContextMenuStripcity.Size = New System.Drawing.Size(119, 26)
        '
        '城市修改ToolStripMenuItem
        '
        Me.城市修改ToolStripMenuItem.Name = "城市修改ToolStripMenuItem"
        Me.城市修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.城市修改ToolStripMenuItem.Text = "城市修改"
        '
        'ContextMenuStripmangroup
        '
        Me.ContextMenuStripmangroup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.豪族修改ToolStripMenuItem})
        Me.ContextMenuStripmangroup.Name = "ContextMenuStripmangroup"
        Me.ContextMenuStripmangroup.Size = New System.Drawing.Size(119, 26)
        '
        '豪族修改ToolStripMenuItem
        '
        Me.豪族修改ToolStripMenuItem.Name = "豪族修改ToolStripMenuItem"
        Me.豪族修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.豪族修改ToolStripMenuItem.Text = "豪族修改"
        '
        'ContextMenuStripcountry
        '
        Me.ContextMenuStripcountry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.国修改ToolStripMenuItem})
        Me.ContextMenuStripcountry.Name = "ContextMenuStripcountry"
        Me.ContextMenuStripcountry.Size = New System.Drawing.Size(107, 26)
        '
        '国修改ToolStripMenuItem
        '
        Me.国修改ToolStripMenuItem.Name = "国修改ToolStripMenuItem"
        Me.国修改ToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.国修改ToolStripMenuItem.Text = "国修改"
        '
        'ContextMenuStripgeneral
        '
        Me.ContextMenuStripgeneral.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全局修改ToolStripMenuItem})
        Me.ContextMenuStripgeneral.Name = "ContextMenuStripgeneral"
        Me.ContextMenuStripgeneral.Size = New System.Drawing.Size(153, 48)
        '
        '全局修改ToolStripMenuItem
        '
        Me.全局修改ToolStripMenuItem.Name = "全局修改ToolStripMenuItem"
        Me.全局修改ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.全局修改ToolStripMenuItem.Text = "全局修改"
        '
        'Formtenka5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 681)
        Me.Controls.Add(Me.ListViewtenka5)
        Me.Controls.Add(Me.MenuStripfile)
        Me.Name = "Formtenka5"
        Me.Text = "Formtenka5"
        Me.MenuStripfile.ResumeLayout(False)
        Me.MenuStripfile.PerformLayout()
        Me.ContextMenuStripman.ResumeLayout(False)
        Me.ContextMenuStripnation.ResumeLayout(False)
        Me.ContextMenuStripcity.ResumeLayout(False)
        Me.ContextMenuStripmangroup.ResumeLayout(False)
        Me.ContextMenuStripcountry.ResumeLayout(False)
        Me.ContextMenuStripgeneral.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStripfile As System.Windows.Forms.MenuStrip
    Friend WithEvents 文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存读取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存写入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 游戏进程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打开剧本ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 剧本另存为ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 退出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 武将信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 城市信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 势力信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 豪族信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 官位信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 役职信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全局信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 补丁ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 城市指令不减ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新武将能力ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新武将行动力ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 士气ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 攻方最大ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 守方最大ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存补丁ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 语言选择ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 简体中文GBKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 繁体中文BIG5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 使用说明ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更新历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timertenka5 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStripman As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 武将修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListViewtenka5 As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuStripnation As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 势力修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripcity As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 城市修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripmangroup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 豪族修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全选ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 国信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripcountry As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 国修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripgeneral As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 全局修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
