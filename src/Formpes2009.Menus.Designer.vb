Partial Class Formpes2009
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存读取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存写入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 游戏进程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 编辑ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ML球队信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 特殊功能ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 进入训练ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其它ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ML新建球队初始资金ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents BL信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ML其他信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ML初始资金ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripmlclub As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 球队修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成员修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripmlclubplayer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ML球员修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开edit存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存edit存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripplayer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 修改球员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全选ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 搜索ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 禁赛ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 解除禁赛ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripsaveteam As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 成员修改ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 集体加数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripteamname As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 队名修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
