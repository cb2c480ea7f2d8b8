<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formuser_defined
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
        Me.MenuStripfile = New System.Windows.Forms.MenuStrip()
        Me.文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开自定义数据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存自定义数据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.寻找进程ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.写入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.编辑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.语言选择ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.简体中文GBKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.繁体中文BIG5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.使用说明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.更新历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全选ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.粘贴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.搜索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打勾ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消打勾ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新增一行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.修改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStripfile.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStripfile
        '
        Me.MenuStripfile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件ToolStripMenuItem, Me.编辑ToolStripMenuItem, Me.语言选择ToolStripMenuItem, Me.帮助ToolStripMenuItem})
        Me.MenuStripfile.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripfile.Name = "MenuStripfile"
        Me.MenuStripfile.Size = New System.Drawing.Size(839, 25)
        Me.MenuStripfile.TabIndex = 3
        Me.MenuStripfile.Text = "MenuStripfile"
        '
        '文件ToolStripMenuItem
        '
        Me.文件ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开自定义数据ToolStripMenuItem, Me.保存自定义数据ToolStripMenuItem, Me.寻找进程ToolStripMenuItem, Me.写入ToolStripMenuItem})
        Me.文件ToolStripMenuItem.Name = "文件ToolStripMenuItem"
        Me.文件ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.文件ToolStripMenuItem.Text = "文件"
        '
        '打开自定义数据ToolStripMenuItem
        '
        Me.打开自定义数据ToolStripMenuItem.Name = "打开自定义数据ToolStripMenuItem"
        Me.打开自定义数据ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.打开自定义数据ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.打开自定义数据ToolStripMenuItem.Text = "打开自定义数据"
        '
        '保存自定义数据ToolStripMenuItem
        '
        Me.保存自定义数据ToolStripMenuItem.Name = "保存自定义数据ToolStripMenuItem"
        Me.保存自定义数据ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.保存自定义数据ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.保存自定义数据ToolStripMenuItem.Text = "保存自定义数据"
        '
        '寻找进程ToolStripMenuItem
        '
        Me.寻找进程ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1})
        Me.寻找进程ToolStripMenuItem.Name = "寻找进程ToolStripMenuItem"
        Me.寻找进程ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.寻找进程ToolStripMenuItem.Text = "寻找进程"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Enabled = False
        Me.ToolStripComboBox1.MaxDropDownItems = 32
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(500, 25)
        '
        '写入ToolStripMenuItem
        '
        Me.写入ToolStripMenuItem.Name = "写入ToolStripMenuItem"
        Me.写入ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.写入ToolStripMenuItem.Text = "写入内存"
        '
        '编辑ToolStripMenuItem
        '
        Me.编辑ToolStripMenuItem.Enabled = False
        Me.编辑ToolStripMenuItem.Name = "编辑ToolStripMenuItem"
        Me.编辑ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.编辑ToolStripMenuItem.Text = "编辑"
        '
        '语言选择ToolStripMenuItem
        '
        Me.语言选择ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.简体中文GBKToolStripMenuItem, Me.繁体中文BIG5ToolStripMenuItem})
        Me.语言选择ToolStripMenuItem.Enabled = False
        Me.语言选择ToolStripMenuItem.Name = "语言选择ToolStripMenuItem"
        Me.语言选择ToolStripMenuItem.Size = New System.Drawing.Size(68, 21)
        Me.语言选择ToolStripMenuItem.Text = "语言选择"
        '
        '简体中文GBKToolStripMenuItem
        '
        Me.简体中文GBKToolStripMenuItem.Checked = True
        Me.简体中文GBKToolStripMenuItem.CheckOnClick = True
        Me.简体中文GBKToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.简体中文GBKToolStripMenuItem.Name = "简体中文GBKToolStripMenuItem"
        Me.简体中文GBKToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.简体中文GBKToolStripMenuItem.Text = "简体中文GBK"
        '
        '繁体中文BIG5ToolStripMenuItem
        '
        Me.繁体中文BIG5ToolStripMenuItem.CheckOnClick = True
        Me.繁体中文BIG5ToolStripMenuItem.Name = "繁体中文BIG5ToolStripMenuItem"
        Me.繁体中文BIG5ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.繁体中文BIG5ToolStripMenuItem.Text = "繁体中文BIG5"
        '
        '帮助ToolStripMenuItem
        '
        Me.帮助ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于ToolStripMenuItem, Me.使用说明ToolStripMenuItem, Me.更新历史ToolStripMenuItem})
        Me.帮助ToolStripMenuItem.Name = "帮助ToolStripMenuItem"
        Me.帮助ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.帮助ToolStripMenuItem.Text = "帮助"
        '
        '关于ToolStripMenuItem
        '
        Me.关于ToolStripMenuItem.Name = "关于ToolStripMenuItem"
        Me.关于ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.关于ToolStripMenuItem.Text = "关于"
        '
        '使用说明ToolStripMenuItem
        '
        Me.使用说明ToolStripMenuItem.Name = "使用说明ToolStripMenuItem"
        Me.使用说明ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.使用说明ToolStripMenuItem.Text = "使用说明"
        '
        '更新历史ToolStripMenuItem
        '
        Me.更新历史ToolStripMenuItem.Name = "更新历史ToolStripMenuItem"
        Me.更新历史ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.更新历史ToolStripMenuItem.Text = "更新历史"
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.CheckBoxes = True
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(0, 25)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(2)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(839, 485)
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全选ToolStripMenuItem, Me.复制ToolStripMenuItem, Me.粘贴ToolStripMenuItem, Me.搜索ToolStripMenuItem, Me.打勾ToolStripMenuItem, Me.取消打勾ToolStripMenuItem, Me.删除行ToolStripMenuItem, Me.新增一行ToolStripMenuItem, Me.修改ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(233, 202)
        '
        '全选ToolStripMenuItem
        '
        Me.全选ToolStripMenuItem.Name = "全选ToolStripMenuItem"
        Me.全选ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.全选ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.全选ToolStripMenuItem.Text = "全选"
        '
        '复制ToolStripMenuItem
        '
        Me.复制ToolStripMenuItem.Name = "复制ToolStripMenuItem"
        Me.复制ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.复制ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.复制ToolStripMenuItem.Text = "复制"
        '
        '粘贴ToolStripMenuItem
        '
        Me.粘贴ToolStripMenuItem.Name = "粘贴ToolStripMenuItem"
        Me.粘贴ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.粘贴ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.粘贴ToolStripMenuItem.Text = "粘贴"
        '
        '搜索ToolStripMenuItem
        '
        Me.搜索ToolStripMenuItem.Name = "搜索ToolStripMenuItem"
        Me.搜索ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.搜索ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.搜索ToolStripMenuItem.Text = "搜索"
        '
        '打勾ToolStripMenuItem
        '
        Me.打勾ToolStripMenuItem.Name = "打勾ToolStripMenuItem"
        Me.打勾ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.打勾ToolStripMenuItem.Text = "打勾"
        '
        '取消打勾ToolStripMenuItem
        '
        Me.取消打勾ToolStripMenuItem.Name = "取消打勾ToolStripMenuItem"
        Me.取消打勾ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.取消打勾ToolStripMenuItem.Text = "取消打勾"
        '
        '删除行ToolStripMenuItem
        '
        Me.删除行ToolStripMenuItem.Name = "删除行ToolStripMenuItem"
        Me.删除行ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.删除行ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.删除行ToolStripMenuItem.Text = "删除行"
        '
        '新增一行ToolStripMenuItem
        '
        Me.新增一行ToolStripMenuItem.Name = "新增一行ToolStripMenuItem"
        Me.新增一行ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.新增一行ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.新增一行ToolStripMenuItem.Text = "新增一行"
        '
        '修改ToolStripMenuItem
        '
        Me.修改ToolStripMenuItem.Name = "修改ToolStripMenuItem"
        Me.修改ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.修改ToolStripMenuItem.Text = "修改"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        '
        'Formuser_defined
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(839, 510)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.MenuStripfile)
        Me.Name = "Formuser_defined"
        Me.Text = "自定义内存数据器"
        Me.MenuStripfile.ResumeLayout(False)
        Me.MenuStripfile.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStripfile As System.Windows.Forms.MenuStrip
    Friend WithEvents 文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 编辑ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 语言选择ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 简体中文GBKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 繁体中文BIG5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 使用说明ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更新历史ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents 打开自定义数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存自定义数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 写入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 寻找进程ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents 全选ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打勾ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消打勾ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新增一行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 粘贴ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 搜索ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
