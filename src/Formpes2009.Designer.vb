Partial Class Formpes2009
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.内存读取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.内存写入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.游戏进程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.打开edit存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存edit存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.打开BL存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存BL存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.打开ML存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存ML存档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.编辑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BL信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ML球队信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ML其他信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ML初始资金ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.主角信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.主角技能卡ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.球队信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EDITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.显示全体球员ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.导出全体球员ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.导入全体球员ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.显示球队名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.显示球队ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.显示国籍ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.显示全体球员ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.显示球队ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.复制ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.粘贴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.全选ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.搜索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ContextMenuStripmlclub = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.球队修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.成员修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripmlclubplayer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ML球员修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.禁赛ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.解除禁赛ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripplayer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.修改球员ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.集体加数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripsaveteam = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.成员修改ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripteamname = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.队名修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Edit1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Edit2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Edit3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Edit1aToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Edit2aToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Edit3aToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ContextMenuStripmlclub.SuspendLayout()
        Me.ContextMenuStripmlclubplayer.SuspendLayout()
        Me.ContextMenuStripplayer.SuspendLayout()
        Me.ContextMenuStripsaveteam.SuspendLayout()
        Me.ContextMenuStripteamname.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件ToolStripMenuItem, Me.编辑ToolStripMenuItem, Me.特殊功能ToolStripMenuItem, Me.语言选择ToolStripMenuItem, Me.帮助ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1024, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '文件ToolStripMenuItem
        '
        Me.文件ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.内存读取ToolStripMenuItem, Me.内存写入ToolStripMenuItem, Me.游戏进程ToolStripMenuItem, Me.ToolStripMenuItem1, Me.打开edit存档ToolStripMenuItem, Me.保存edit存档ToolStripMenuItem, Me.ToolStripMenuItem4, Me.打开BL存档ToolStripMenuItem, Me.保存BL存档ToolStripMenuItem, Me.ToolStripMenuItem2, Me.打开ML存档ToolStripMenuItem, Me.保存ML存档ToolStripMenuItem})
        Me.文件ToolStripMenuItem.Name = "文件ToolStripMenuItem"
        Me.文件ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.文件ToolStripMenuItem.Text = "文件"
        '
        '内存读取ToolStripMenuItem
        '
        Me.内存读取ToolStripMenuItem.Name = "内存读取ToolStripMenuItem"
        Me.内存读取ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.内存读取ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.内存读取ToolStripMenuItem.Text = "内存读取"
        '
        '内存写入ToolStripMenuItem
        '
        Me.内存写入ToolStripMenuItem.Enabled = False
        Me.内存写入ToolStripMenuItem.Name = "内存写入ToolStripMenuItem"
        Me.内存写入ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.内存写入ToolStripMenuItem.Text = "内存写入"
        '
        '游戏进程ToolStripMenuItem
        '
        Me.游戏进程ToolStripMenuItem.Name = "游戏进程ToolStripMenuItem"
        Me.游戏进程ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.游戏进程ToolStripMenuItem.Text = "游戏进程"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(216, 6)
        '
        '打开edit存档ToolStripMenuItem
        '
        Me.打开edit存档ToolStripMenuItem.Name = "打开edit存档ToolStripMenuItem"
        Me.打开edit存档ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.打开edit存档ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.打开edit存档ToolStripMenuItem.Text = "打开EDIT存档"
        '
        '保存edit存档ToolStripMenuItem
        '
        Me.保存edit存档ToolStripMenuItem.Enabled = False
        Me.保存edit存档ToolStripMenuItem.Name = "保存edit存档ToolStripMenuItem"
        Me.保存edit存档ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.保存edit存档ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.保存edit存档ToolStripMenuItem.Text = "保存EDIT存档"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(216, 6)
        '
        '打开BL存档ToolStripMenuItem
        '
        Me.打开BL存档ToolStripMenuItem.Name = "打开BL存档ToolStripMenuItem"
        Me.打开BL存档ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.打开BL存档ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.打开BL存档ToolStripMenuItem.Text = "打开BL存档"
        '
        '保存BL存档ToolStripMenuItem
        '
        Me.保存BL存档ToolStripMenuItem.Enabled = False
        Me.保存BL存档ToolStripMenuItem.Name = "保存BL存档ToolStripMenuItem"
        Me.保存BL存档ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.保存BL存档ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.保存BL存档ToolStripMenuItem.Text = "保存BL存档"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(216, 6)
        '
        '打开ML存档ToolStripMenuItem
        '
        Me.打开ML存档ToolStripMenuItem.Name = "打开ML存档ToolStripMenuItem"
        Me.打开ML存档ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.打开ML存档ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.打开ML存档ToolStripMenuItem.Text = "打开ML存档"
        '
        '保存ML存档ToolStripMenuItem
        '
        Me.保存ML存档ToolStripMenuItem.Enabled = False
        Me.保存ML存档ToolStripMenuItem.Name = "保存ML存档ToolStripMenuItem"
        Me.保存ML存档ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.保存ML存档ToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.保存ML存档ToolStripMenuItem.Text = "保存ML存档"
        '
        '编辑ToolStripMenuItem
        '
        Me.编辑ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BL信息ToolStripMenuItem, Me.ML球队信息ToolStripMenuItem, Me.ML其他信息ToolStripMenuItem, Me.ML初始资金ToolStripMenuItem, Me.BLToolStripMenuItem, Me.EDITToolStripMenuItem, Me.MLToolStripMenuItem, Me.ToolStripSeparator1, Me.复制ToolStripMenuItem, Me.粘贴ToolStripMenuItem, Me.全选ToolStripMenuItem, Me.搜索ToolStripMenuItem})
        Me.编辑ToolStripMenuItem.Name = "编辑ToolStripMenuItem"
        Me.编辑ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.编辑ToolStripMenuItem.Text = "编辑"
        '
        'BL信息ToolStripMenuItem
        '
        Me.BL信息ToolStripMenuItem.Enabled = False
        Me.BL信息ToolStripMenuItem.Name = "BL信息ToolStripMenuItem"
        Me.BL信息ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.BL信息ToolStripMenuItem.Text = "BL信息"
        '
        'ML球队信息ToolStripMenuItem
        '
        Me.ML球队信息ToolStripMenuItem.Enabled = False
        Me.ML球队信息ToolStripMenuItem.Name = "ML球队信息ToolStripMenuItem"
        Me.ML球队信息ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ML球队信息ToolStripMenuItem.Text = "BL ML球队信息"
        '
        'ML其他信息ToolStripMenuItem
        '
        Me.ML其他信息ToolStripMenuItem.Enabled = False
        Me.ML其他信息ToolStripMenuItem.Name = "ML其他信息ToolStripMenuItem"
        Me.ML其他信息ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ML其他信息ToolStripMenuItem.Text = "BL ML其他信息"
        '
        'ML初始资金ToolStripMenuItem
        '
        Me.ML初始资金ToolStripMenuItem.Enabled = False
        Me.ML初始资金ToolStripMenuItem.Name = "ML初始资金ToolStripMenuItem"
        Me.ML初始资金ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ML初始资金ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ML初始资金ToolStripMenuItem.Text = "ML新建球队初始资金"
        '
        'BLToolStripMenuItem
        '
        Me.BLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.主角信息ToolStripMenuItem, Me.主角技能卡ToolStripMenuItem, Me.球队信息ToolStripMenuItem})
        Me.BLToolStripMenuItem.Enabled = False
        Me.BLToolStripMenuItem.Name = "BLToolStripMenuItem"
        Me.BLToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.BLToolStripMenuItem.Text = "BL"
        '
        '主角信息ToolStripMenuItem
        '
        Me.主角信息ToolStripMenuItem.Enabled = False
        Me.主角信息ToolStripMenuItem.Name = "主角信息ToolStripMenuItem"
        Me.主角信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.主角信息ToolStripMenuItem.Text = "主角信息"
        '
        '主角技能卡ToolStripMenuItem
        '
        Me.主角技能卡ToolStripMenuItem.Enabled = False
        Me.主角技能卡ToolStripMenuItem.Name = "主角技能卡ToolStripMenuItem"
        Me.主角技能卡ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.主角技能卡ToolStripMenuItem.Text = "主角技能卡"
        '
        '球队信息ToolStripMenuItem
        '
        Me.球队信息ToolStripMenuItem.Enabled = False
        Me.球队信息ToolStripMenuItem.Name = "球队信息ToolStripMenuItem"
        Me.球队信息ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.球队信息ToolStripMenuItem.Text = "球队信息"
        '
        'EDITToolStripMenuItem
        '
        Me.EDITToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示全体球员ToolStripMenuItem, Me.导出全体球员ToolStripMenuItem, Me.导入全体球员ToolStripMenuItem, Me.显示球队名ToolStripMenuItem, Me.显示球队ToolStripMenuItem, Me.显示国籍ToolStripMenuItem})
        Me.EDITToolStripMenuItem.Name = "EDITToolStripMenuItem"
        Me.EDITToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.EDITToolStripMenuItem.Text = "EDIT"
        '
        '显示全体球员ToolStripMenuItem
        '
        Me.显示全体球员ToolStripMenuItem.Name = "显示全体球员ToolStripMenuItem"
        Me.显示全体球员ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.显示全体球员ToolStripMenuItem.Text = "显示全体球员"
        '
        '导出全体球员ToolStripMenuItem
        '
        Me.导出全体球员ToolStripMenuItem.Name = "导出全体球员ToolStripMenuItem"
        Me.导出全体球员ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.导出全体球员ToolStripMenuItem.Text = "导出全体球员"
        '
        '导入全体球员ToolStripMenuItem
        '
        Me.导入全体球员ToolStripMenuItem.Name = "导入全体球员ToolStripMenuItem"
        Me.导入全体球员ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.导入全体球员ToolStripMenuItem.Text = "导入全体球员"
        '
        '显示球队名ToolStripMenuItem
        '
        Me.显示球队名ToolStripMenuItem.Enabled = False
        Me.显示球队名ToolStripMenuItem.Name = "显示球队名ToolStripMenuItem"
        Me.显示球队名ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.显示球队名ToolStripMenuItem.Text = "显示球队名"
        '
        '显示球队ToolStripMenuItem
        '
        Me.显示球队ToolStripMenuItem.Name = "显示球队ToolStripMenuItem"
        Me.显示球队ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.显示球队ToolStripMenuItem.Text = "显示球队"
        '
        '显示国籍ToolStripMenuItem
        '
        Me.显示国籍ToolStripMenuItem.Name = "显示国籍ToolStripMenuItem"
        Me.显示国籍ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.显示国籍ToolStripMenuItem.Text = "显示国籍"
        '
        'MLToolStripMenuItem
        '
        Me.MLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示全体球员ToolStripMenuItem1, Me.显示球队ToolStripMenuItem1})
        Me.MLToolStripMenuItem.Enabled = False
        Me.MLToolStripMenuItem.Name = "MLToolStripMenuItem"
        Me.MLToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.MLToolStripMenuItem.Text = "ML"
        '
        '显示全体球员ToolStripMenuItem1
        '
        Me.显示全体球员ToolStripMenuItem1.Enabled = False
        Me.显示全体球员ToolStripMenuItem1.Name = "显示全体球员ToolStripMenuItem1"
        Me.显示全体球员ToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.显示全体球员ToolStripMenuItem1.Text = "显示全体球员"
        '
        '显示球队ToolStripMenuItem1
        '
        Me.显示球队ToolStripMenuItem1.Enabled = False
        Me.显示球队ToolStripMenuItem1.Name = "显示球队ToolStripMenuItem1"
        Me.显示球队ToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.显示球队ToolStripMenuItem1.Text = "显示球队"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        '
        '复制ToolStripMenuItem
        '
        Me.复制ToolStripMenuItem.Enabled = False
        Me.复制ToolStripMenuItem.Name = "复制ToolStripMenuItem"
        Me.复制ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.复制ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.复制ToolStripMenuItem.Text = "复制"
        '
        '粘贴ToolStripMenuItem
        '
        Me.粘贴ToolStripMenuItem.Enabled = False
        Me.粘贴ToolStripMenuItem.Name = "粘贴ToolStripMenuItem"
        Me.粘贴ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.粘贴ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.粘贴ToolStripMenuItem.Text = "粘贴"
        '
        '全选ToolStripMenuItem
        '
        Me.全选ToolStripMenuItem.Name = "全选ToolStripMenuItem"
        Me.全选ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.全选ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.全选ToolStripMenuItem.Text = "全选"
        '
        '搜索ToolStripMenuItem
        '
        Me.搜索ToolStripMenuItem.Enabled = False
        Me.搜索ToolStripMenuItem.Name = "搜索ToolStripMenuItem"
        Me.搜索ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.搜索ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.搜索ToolStripMenuItem.Text = "搜索"
        '
        '特殊功能ToolStripMenuItem
        '
        Me.特殊功能ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.进入训练ToolStripMenuItem, Me.其它ToolStripMenuItem, Me.ML新建球队初始资金ToolStripMenuItem})
        Me.特殊功能ToolStripMenuItem.Enabled = False
        Me.特殊功能ToolStripMenuItem.Name = "特殊功能ToolStripMenuItem"
        Me.特殊功能ToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.特殊功能ToolStripMenuItem.Text = "特殊功能"
        '
        '进入训练ToolStripMenuItem
        '
        Me.进入训练ToolStripMenuItem.CheckOnClick = True
        Me.进入训练ToolStripMenuItem.Name = "进入训练ToolStripMenuItem"
        Me.进入训练ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.进入训练ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.进入训练ToolStripMenuItem.Text = "进入训练"
        '
        '其它ToolStripMenuItem
        '
        Me.其它ToolStripMenuItem.Name = "其它ToolStripMenuItem"
        Me.其它ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.其它ToolStripMenuItem.Text = "其它"
        '
        'ML新建球队初始资金ToolStripMenuItem
        '
        Me.ML新建球队初始资金ToolStripMenuItem.Name = "ML新建球队初始资金ToolStripMenuItem"
        Me.ML新建球队初始资金ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.ML新建球队初始资金ToolStripMenuItem.Text = "ML新建球队初始资金"
        '
        '语言选择ToolStripMenuItem
        '
        Me.语言选择ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChineseToolStripMenuItem, Me.EnglishToolStripMenuItem})
        Me.语言选择ToolStripMenuItem.Name = "语言选择ToolStripMenuItem"
        Me.语言选择ToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.语言选择ToolStripMenuItem.Text = "语言选择"
        '
        'ChineseToolStripMenuItem
        '
        Me.ChineseToolStripMenuItem.Checked = True
        Me.ChineseToolStripMenuItem.CheckOnClick = True
        Me.ChineseToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChineseToolStripMenuItem.Name = "ChineseToolStripMenuItem"
        Me.ChineseToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ChineseToolStripMenuItem.Text = "简体中文"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.CheckOnClick = True
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.EnglishToolStripMenuItem.Text = "英文English"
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
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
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
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(2)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(290, 664)
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ListView2
        '
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.Location = New System.Drawing.Point(0, 0)
        Me.ListView2.Margin = New System.Windows.Forms.Padding(2)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(730, 664)
        Me.ListView2.TabIndex = 5
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStripmlclub
        '
        Me.ContextMenuStripmlclub.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.球队修改ToolStripMenuItem, Me.成员修改ToolStripMenuItem})
        Me.ContextMenuStripmlclub.Name = "ContextMenuStripmlclub"
        Me.ContextMenuStripmlclub.Size = New System.Drawing.Size(119, 48)
        '
        '球队修改ToolStripMenuItem
        '
        Me.球队修改ToolStripMenuItem.Name = "球队修改ToolStripMenuItem"
        Me.球队修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.球队修改ToolStripMenuItem.Text = "球队修改"
        '
        '成员修改ToolStripMenuItem
        '
        Me.成员修改ToolStripMenuItem.Name = "成员修改ToolStripMenuItem"
        Me.成员修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.成员修改ToolStripMenuItem.Text = "成员修改"
        '
        'ContextMenuStripmlclubplayer
        '
        Me.ContextMenuStripmlclubplayer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ML球员修改ToolStripMenuItem, Me.禁赛ToolStripMenuItem, Me.解除禁赛ToolStripMenuItem})
        Me.ContextMenuStripmlclubplayer.Name = "ContextMenuStripmlclubplayer"
        Me.ContextMenuStripmlclubplayer.Size = New System.Drawing.Size(131, 70)
        '
        'ML球员修改ToolStripMenuItem
        '
        Me.ML球员修改ToolStripMenuItem.Name = "ML球员修改ToolStripMenuItem"
        Me.ML球员修改ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ML球员修改ToolStripMenuItem.Text = "ML球员修改"
        '
        '禁赛ToolStripMenuItem
        '
        Me.禁赛ToolStripMenuItem.Name = "禁赛ToolStripMenuItem"
        Me.禁赛ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.禁赛ToolStripMenuItem.Text = "禁赛"
        '
        '解除禁赛ToolStripMenuItem
        '
        Me.解除禁赛ToolStripMenuItem.Name = "解除禁赛ToolStripMenuItem"
        Me.解除禁赛ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.解除禁赛ToolStripMenuItem.Text = "解除禁赛"
        '
        'ContextMenuStripplayer
        '
        Me.ContextMenuStripplayer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.修改球员ToolStripMenuItem, Me.集体加数ToolStripMenuItem})
        Me.ContextMenuStripplayer.Name = "ContextMenuStripplayer"
        Me.ContextMenuStripplayer.Size = New System.Drawing.Size(119, 48)
        '
        '修改球员ToolStripMenuItem
        '
        Me.修改球员ToolStripMenuItem.Name = "修改球员ToolStripMenuItem"
        Me.修改球员ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.修改球员ToolStripMenuItem.Text = "修改球员"
        '
        '集体加数ToolStripMenuItem
        '
        Me.集体加数ToolStripMenuItem.Name = "集体加数ToolStripMenuItem"
        Me.集体加数ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.集体加数ToolStripMenuItem.Text = "集体加数"
        '
        'ContextMenuStripsaveteam
        '
        Me.ContextMenuStripsaveteam.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.成员修改ToolStripMenuItem1})
        Me.ContextMenuStripsaveteam.Name = "ContextMenuStripsaveteam"
        Me.ContextMenuStripsaveteam.Size = New System.Drawing.Size(119, 26)
        '
        '成员修改ToolStripMenuItem1
        '
        Me.成员修改ToolStripMenuItem1.Name = "成员修改ToolStripMenuItem1"
        Me.成员修改ToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.成员修改ToolStripMenuItem1.Text = "成员修改"
        '
        'ContextMenuStripteamname
        '
        Me.ContextMenuStripteamname.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.队名修改ToolStripMenuItem})
        Me.ContextMenuStripteamname.Name = "ContextMenuStripteamname"
        Me.ContextMenuStripteamname.Size = New System.Drawing.Size(119, 26)
        '
        '队名修改ToolStripMenuItem
        '
        Me.队名修改ToolStripMenuItem.Name = "队名修改ToolStripMenuItem"
        Me.队名修改ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.队名修改ToolStripMenuItem.Text = "队名修改"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Edit1ToolStripMenuItem, Me.Edit2ToolStripMenuItem, Me.Edit3ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 92)
        '
        'Edit1ToolStripMenuItem
        '
        Me.Edit1ToolStripMenuItem.Name = "Edit1ToolStripMenuItem"
        Me.Edit1ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Edit1ToolStripMenuItem.Text = "edit1"
        '
        'Edit2ToolStripMenuItem
        '
        Me.Edit2ToolStripMenuItem.Name = "Edit2ToolStripMenuItem"
        Me.Edit2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Edit2ToolStripMenuItem.Text = "edit2"
        '
        'Edit3ToolStripMenuItem
        '
        Me.Edit3ToolStripMenuItem.Name = "Edit3ToolStripMenuItem"
        Me.Edit3ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Edit3ToolStripMenuItem.Text = "edit3"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Edit1aToolStripMenuItem, Me.Edit2aToolStripMenuItem, Me.Edit3aToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(107, 70)
        '
        'Edit1aToolStripMenuItem
        '
        Me.Edit1aToolStripMenuItem.Name = "Edit1aToolStripMenuItem"
        Me.Edit1aToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.Edit1aToolStripMenuItem.Text = "edit1a"
        '
        'Edit2aToolStripMenuItem
        '
        Me.Edit2aToolStripMenuItem.Name = "Edit2aToolStripMenuItem"
        Me.Edit2aToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.Edit2aToolStripMenuItem.Text = "edit2a"
        '
        'Edit3aToolStripMenuItem
        '
        Me.Edit3aToolStripMenuItem.Name = "Edit3aToolStripMenuItem"
        Me.Edit3aToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.Edit3aToolStripMenuItem.Text = "edit3a"
        '
        'Formpes2009
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 688)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Formpes2009"
        Me.Text = "Formpes2009"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStripmlclub.ResumeLayout(False)
        Me.ContextMenuStripmlclubplayer.ResumeLayout(False)
        Me.ContextMenuStripplayer.ResumeLayout(False)
        Me.ContextMenuStripsaveteam.ResumeLayout(False)
        Me.ContextMenuStripteamname.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
