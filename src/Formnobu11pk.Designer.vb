Partial Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStripfile = New System.Windows.Forms.MenuStrip()
        Me.文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.内存读取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.内存写入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.游戏进程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.打开新武将存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存新武将存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全局信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.势力信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.城市信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.武将信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.家宝信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.官位信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.役职信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.异名信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.建筑信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.其他ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.城市指令不减ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.ContextMenuStripbyname = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.异名修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStripgeneral = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全局修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripnation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.势力修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripcity = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.城市修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripman = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.武将修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全特技ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStriptreasure = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.家宝修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripofficialtitle = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.官位修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripmilitaryrank = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.役职修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripbuilding = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.建筑修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timercommand = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStripnewmen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.新武将修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripfile.SuspendLayout()
        Me.ContextMenuStripbyname.SuspendLayout()
        Me.ContextMenuStripgeneral.SuspendLayout()
        Me.ContextMenuStripnation.SuspendLayout()
        Me.ContextMenuStripcity.SuspendLayout()
        Me.ContextMenuStripman.SuspendLayout()
        Me.ContextMenuStriptreasure.SuspendLayout()
        Me.ContextMenuStripofficialtitle.SuspendLayout()
        Me.ContextMenuStripmilitaryrank.SuspendLayout()
        Me.ContextMenuStripbuilding.SuspendLayout()
        Me.ContextMenuStripnewmen.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStripfile
        '
        Me.MenuStripfile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件ToolStripMenuItem, Me.修改ToolStripMenuItem, Me.其他ToolStripMenuItem, Me.语言选择ToolStripMenuItem, Me.帮助ToolStripMenuItem})
        Me.MenuStripfile.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripfile.Name = "MenuStripfile"
        Me.MenuStripfile.Size = New System.Drawing.Size(760, 24)
        Me.MenuStripfile.TabIndex = 2
        Me.MenuStripfile.Text = "MenuStripfile"
        '
        '文件ToolStripMenuItem
        '
        Me.文件ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.内存读取ToolStripMenuItem, Me.内存写入ToolStripMenuItem, Me.游戏进程ToolStripMenuItem, Me.ToolStripMenuItem1, Me.打开新武将存档ToolStripMenuItem, Me.保存新武将存档ToolStripMenuItem})
        Me.文件ToolStripMenuItem.Name = "文件ToolStripMenuItem"
        Me.文件ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.文件ToolStripMenuItem.Text = "文件"
        '
        '内存读取ToolStripMenuItem
        '
        Me.内存读取ToolStripMenuItem.Name = "内存读取ToolStripMenuItem"
        Me.内存读取ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.内存读取ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.内存读取ToolStripMenuItem.Text = "内存读取"
        '
        '内存写入ToolStripMenuItem
        '
        Me.内存写入ToolStripMenuItem.Name = "内存写入ToolStripMenuItem"
        Me.内存写入ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.内存写入ToolStripMenuItem.Text = "内存写入"
        '
        '游戏进程ToolStripMenuItem
        '
        Me.游戏进程ToolStripMenuItem.Name = "游戏进程ToolStripMenuItem"
        Me.游戏进程ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.游戏进程ToolStripMenuItem.Text = "游戏进程"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(151, 6)
        '
        '打开新武将存档ToolStripMenuItem
        '
        Me.打开新武将存档ToolStripMenuItem.Name = "打开新武将存档ToolStripMenuItem"
        Me.打开新武将存档ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.打开新武将存档ToolStripMenuItem.Text = "打开新武将存档"
        '
        '保存新武将存档ToolStripMenuItem
        '
        Me.保存新武将存档ToolStripMenuItem.Name = "保存新武将存档ToolStripMenuItem"
        Me.保存新武将存档ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.保存新武将存档ToolStripMenuItem.Text = "保存新武将存档"
        '
        '修改ToolStripMenuItem
        '
        Me.修改ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全局信息ToolStripMenuItem, Me.势力信息ToolStripMenuItem, Me.城市信息ToolStripMenuItem, Me.武将信息ToolStripMenuItem, Me.家宝信息ToolStripMenuItem, Me.官位信息ToolStripMenuItem, Me.役职信息ToolStripMenuItem, Me.异名信息ToolStripMenuItem, Me.建筑信息ToolStripMenuItem})
        Me.修改ToolStripMenuItem.Name = "修改ToolStripMenuItem"
        Me.修改ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.修改ToolStripMenuItem.Text = "修改"
        '
        '全局信息ToolStripMenuItem
        '
        Me.全局信息ToolStripMenuItem.Name = "全局信息ToolStripMenuItem"
        Me.全局信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.全局信息ToolStripMenuItem.Text = "全局信息"
        '
        '势力信息ToolStripMenuItem
        '
        Me.势力信息ToolStripMenuItem.Name = "势力信息ToolStripMenuItem"
        Me.势力信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.势力信息ToolStripMenuItem.Text = "势力信息"
        '
        '城市信息ToolStripMenuItem
        '
        Me.城市信息ToolStripMenuItem.Name = "城市信息ToolStripMenuItem"
        Me.城市信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.城市信息ToolStripMenuItem.Text = "城市信息"
        '
        '武将信息ToolStripMenuItem
        '
        Me.武将信息ToolStripMenuItem.Name = "武将信息ToolStripMenuItem"
        Me.武将信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.武将信息ToolStripMenuItem.Text = "武将信息"
        '
        '家宝信息ToolStripMenuItem
        '
        Me.家宝信息ToolStripMenuItem.Name = "家宝信息ToolStripMenuItem"
        Me.家宝信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.家宝信息ToolStripMenuItem.Text = "家宝信息"
        '
        '官位信息ToolStripMenuItem
        '
        Me.官位信息ToolStripMenuItem.Name = "官位信息ToolStripMenuItem"
        Me.官位信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.官位信息ToolStripMenuItem.Text = "官位信息"
        '
        '役职信息ToolStripMenuItem
        '
        Me.役职信息ToolStripMenuItem.Name = "役职信息ToolStripMenuItem"
        Me.役职信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.役职信息ToolStripMenuItem.Text = "役职信息"
        '
        '异名信息ToolStripMenuItem
        '
        Me.异名信息ToolStripMenuItem.Name = "异名信息ToolStripMenuItem"
        Me.异名信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.异名信息ToolStripMenuItem.Text = "异名信息"
        '
        '建筑信息ToolStripMenuItem
        '
        Me.建筑信息ToolStripMenuItem.Name = "建筑信息ToolStripMenuItem"
        Me.建筑信息ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.建筑信息ToolStripMenuItem.Text = "建筑信息"
        '
        '其他ToolStripMenuItem
        '
        Me.其他ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.城市指令不减ToolStripMenuItem, Me.士气ToolStripMenuItem, Me.内存补丁ToolStripMenuItem, Me.全选ToolStripMenuItem})
        Me.其他ToolStripMenuItem.Name = "其他ToolStripMenuItem"
        Me.其他ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.其他ToolStripMenuItem.Text = "其他"
        '
        '城市指令不减ToolStripMenuItem
        '
        Me.城市指令不减ToolStripMenuItem.CheckOnClick = True
        Me.城市指令不减ToolStripMenuItem.Name = "城市指令不减ToolStripMenuItem"
        Me.城市指令不减ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.城市指令不减ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.城市指令不减ToolStripMenuItem.Text = "城市指令不减"
        '
        '士气ToolStripMenuItem
        '
        Me.士气ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.攻方最大ToolStripMenuItem, Me.守方最大ToolStripMenuItem})
        Me.士气ToolStripMenuItem.Name = "士气ToolStripMenuItem"
        Me.士气ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.士气ToolStripMenuItem.Text = "士气"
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
        Me.内存补丁ToolStripMenuItem.Name = "内存补丁ToolStripMenuItem"
        Me.内存补丁ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.内存补丁ToolStripMenuItem.Text = "内存补丁"
        '
        '全选ToolStripMenuItem
        '
        Me.全选ToolStripMenuItem.Name = "全选ToolStripMenuItem"
        Me.全选ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.全选ToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.全选ToolStripMenuItem.Text = "全选"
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
        'ContextMenuStripbyname
        '
        Me.ContextMenuStripbyname.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.异名修改ToolStripMenuItem})
        Me.ContextMenuStripbyname.Name = "ContextMenuStripbyname"
        Me.ContextMenuStripbyname.Size = New System.Drawing.Size(119, 26)
        '
        '异名修改ToolStripMenuItem
        '
        Me.异名修改ToolStripMenuItem.Name = "异名修改ToolStripMenuItem"
        Me.异名修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.异名修改ToolStripMenuItem.Text = "异名修改"
        '
        'ListView1
        '
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(0, 24)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(2)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(760, 502)
        Me.ListView1.TabIndex = 3
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStripgeneral
        '
        Me.ContextMenuStripgeneral.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全局修改ToolStripMenuItem})
        Me.ContextMenuStripgeneral.Name = "ContextMenuStripgeneral"
        Me.ContextMenuStripgeneral.Size = New System.Drawing.Size(119, 26)
        '
        '全局修改ToolStripMenuItem
        '
        Me.全局修改ToolStripMenuItem.Name = "全局修改ToolStripMenuItem"
        Me.全局修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.全局修改ToolStripMenuItem.Text = "全局修改"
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
        'ContextMenuStripman
        '
        Me.ContextMenuStripman.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.武将修改ToolStripMenuItem, Me.全特技ToolStripMenuItem})
        Me.ContextMenuStripman.Name = "ContextMenuStripman"
        Me.ContextMenuStripman.Size = New System.Drawing.Size(119, 48)
        '
        '武将修改ToolStripMenuItem
        '
        Me.武将修改ToolStripMenuItem.Name = "武将修改ToolStripMenuItem"
        Me.武将修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.武将修改ToolStripMenuItem.Text = "武将修改"
        '
        '全特技ToolStripMenuItem
        '
        Me.全特技ToolStripMenuItem.Name = "全特技ToolStripMenuItem"
        Me.全特技ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.全特技ToolStripMenuItem.Text = "全特技"
        '
        'ContextMenuStriptreasure
        '
        Me.ContextMenuStriptreasure.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.家宝修改ToolStripMenuItem})
        Me.ContextMenuStriptreasure.Name = "ContextMenuStriptreasure"
        Me.ContextMenuStriptreasure.Size = New System.Drawing.Size(119, 26)
        '
        '家宝修改ToolStripMenuItem
        '
        Me.家宝修改ToolStripMenuItem.Name = "家宝修改ToolStripMenuItem"
        Me.家宝修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.家宝修改ToolStripMenuItem.Text = "家宝修改"
        '
        'ContextMenuStripofficialtitle
        '
        Me.ContextMenuStripofficialtitle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.官位修改ToolStripMenuItem})
        Me.ContextMenuStripofficialtitle.Name = "ContextMenuStripofficialtitle"
        Me.ContextMenuStripofficialtitle.Size = New System.Drawing.Size(119, 26)
        '
        '官位修改ToolStripMenuItem
        '
        Me.官位修改ToolStripMenuItem.Name = "官位修改ToolStripMenuItem"
        Me.官位修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.官位修改ToolStripMenuItem.Text = "官位修改"
        '
        'ContextMenuStripmilitaryrank
        '
        Me.ContextMenuStripmilitaryrank.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.役职修改ToolStripMenuItem})
        Me.ContextMenuStripmilitaryrank.Name = "ContextMenuStripmilitaryrank"
        Me.ContextMenuStripmilitaryrank.Size = New System.Drawing.Size(119, 26)
        '
        '役职修改ToolStripMenuItem
        '
        Me.役职修改ToolStripMenuItem.Name = "役职修改ToolStripMenuItem"
        Me.役职修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.役职修改ToolStripMenuItem.Text = "役职修改"
        '
        'ContextMenuStripbuilding
        '
        Me.ContextMenuStripbuilding.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.建筑修改ToolStripMenuItem})
        Me.ContextMenuStripbuilding.Name = "ContextMenuStripbuilding"
        Me.ContextMenuStripbuilding.Size = New System.Drawing.Size(119, 26)
        '
        '建筑修改ToolStripMenuItem
        '
        Me.建筑修改ToolStripMenuItem.Name = "建筑修改ToolStripMenuItem"
        Me.建筑修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.建筑修改ToolStripMenuItem.Text = "建筑修改"
        '
        'Timercommand
        '
        Me.Timercommand.Interval = 1000
        '
        'ContextMenuStripnewmen
        '
        Me.ContextMenuStripnewmen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新武将修改ToolStripMenuItem})
        Me.ContextMenuStripnewmen.Name = "ContextMenuStripnewmen"
        Me.ContextMenuStripnewmen.Size = New System.Drawing.Size(131, 26)
        '
        '新武将修改ToolStripMenuItem
        '
        Me.新武将修改ToolStripMenuItem.Name = "新武将修改ToolStripMenuItem"
        Me.新武将修改ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.新武将修改ToolStripMenuItem.Text = "新武将修改"
        '
        'Formnobu11pk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 526)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.MenuStripfile)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Formnobu11pk"
        Me.Text = "Formnobu11pk"
        Me.MenuStripfile.ResumeLayout(False)
        Me.MenuStripfile.PerformLayout()
        Me.ContextMenuStripbyname.ResumeLayout(False)
        Me.ContextMenuStripgeneral.ResumeLayout(False)
        Me.ContextMenuStripnation.ResumeLayout(False)
        Me.ContextMenuStripcity.ResumeLayout(False)
        Me.ContextMenuStripman.ResumeLayout(False)
        Me.ContextMenuStriptreasure.ResumeLayout(False)
        Me.ContextMenuStripofficialtitle.ResumeLayout(False)
        Me.ContextMenuStripmilitaryrank.ResumeLayout(False)
        Me.ContextMenuStripbuilding.ResumeLayout(False)
        Me.ContextMenuStripnewmen.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStripfile As System.Windows.Forms.MenuStrip
End Class
