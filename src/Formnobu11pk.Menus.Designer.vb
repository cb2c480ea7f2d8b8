Partial Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    Friend WithEvents 文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存读取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内存写入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 游戏进程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全局信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 势力信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 城市信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 武将信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents 家宝信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 官位信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 役职信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其他ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 城市指令不减ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents 异名信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripbyname As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 异名修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents 建筑信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripgeneral As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 全局修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripnation As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 势力修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripcity As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 城市修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripman As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 武将修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全选ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStriptreasure As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 家宝修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripofficialtitle As System.Windows.Forms.ContextMenuStrip
End Class
