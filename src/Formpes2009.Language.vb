' Switches the main window's menu captions between Chinese and English and stores the choice as
' the string "Chinese" or "English" in a.language. The Language menu's click handler reads that
' string back to decide which of the two language items carries the check mark. Hovering over the
' File menu enables, disables, shows or hides file and memory items according to game_choice, and
' the process item calls Show on a dialog.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the Language menu itself is clicked, so the check marks are refreshed from the
    ''' stored string before the submenu is seen, even if that string was set somewhere other than
    ''' the two handlers below.
    ''' </summary>
    Private Sub 语言选择ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 语言选择ToolStripMenuItem.Click
        Select Case a.language
            Case "Chinese"
                Me.ChineseToolStripMenuItem.Checked = True
                Me.EnglishToolStripMenuItem.Checked = False
            ' Any value other than exactly "Chinese", such as "English", an empty string or
            ' Nothing, lands here and checks English.
            Case Else
                Me.ChineseToolStripMenuItem.Checked = False
                Me.EnglishToolStripMenuItem.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Sets the check marks, stores "Chinese", then rewrites each caption by hand. The English
    ''' handler sets the same set of items, so a new menu item needs a caption line in both
    ''' handlers, or it keeps the previous language's text after a switch. Neither handler touches
    ''' ToolStripMenuItem1 or ToolStripMenuItem2.
    ''' </summary>
    Private Sub chineseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseToolStripMenuItem.Click
        Me.ChineseToolStripMenuItem.Checked = True
        Me.EnglishToolStripMenuItem.Checked = False
        a.language = "Chinese"
        Me.文件ToolStripMenuItem.Text = "文件"
        Me.内存读取ToolStripMenuItem.Text = "内存读取"
        Me.内存写入ToolStripMenuItem.Text = "内存写入"
        Me.游戏进程ToolStripMenuItem.Text = "游戏进程"
        Me.打开edit存档ToolStripMenuItem.Text = "打开EDIT存档"
        Me.保存edit存档ToolStripMenuItem.Text = "保存EDIT存档"
        Me.打开BL存档ToolStripMenuItem.Text = "打开BL存档"
        Me.保存BL存档ToolStripMenuItem.Text = "保存BL存档"
        Me.打开ML存档ToolStripMenuItem.Text = "打开ML存档"
        Me.保存ML存档ToolStripMenuItem.Text = "保存ML存档"
        Me.编辑ToolStripMenuItem.Text = "编辑"
        Me.BL信息ToolStripMenuItem.Text = "BL信息"
        Me.ML球队信息ToolStripMenuItem.Text = "BL ML球队信息"
        Me.ML其他信息ToolStripMenuItem.Text = "BL ML其他信息"
        Me.ML初始资金ToolStripMenuItem.Text = "ML新建球队初始资金"
        Me.主角信息ToolStripMenuItem.Text = "主角信息"
        Me.主角技能卡ToolStripMenuItem.Text = "主角技能卡"
        Me.球队信息ToolStripMenuItem.Text = "球队信息"
        Me.显示全体球员ToolStripMenuItem.Text = "显示全体球员"
        Me.显示球队名ToolStripMenuItem.Text = "显示球队名"
        Me.导出全体球员ToolStripMenuItem.Text = "导出全体球员"
        Me.导入全体球员ToolStripMenuItem.Text = "导入全体球员"
        Me.复制ToolStripMenuItem.Text = "复制"
        Me.粘贴ToolStripMenuItem.Text = "粘贴"
        Me.全选ToolStripMenuItem.Text = "全选"
        Me.搜索ToolStripMenuItem.Text = "搜索"
        Me.语言选择ToolStripMenuItem.Text = "语言选择"
        Me.ChineseToolStripMenuItem.Text = "简体中文"
        Me.EnglishToolStripMenuItem.Text = "英文English"
        Me.帮助ToolStripMenuItem.Text = "帮助"
        Me.关于ToolStripMenuItem.Text = "关于"
        Me.使用说明ToolStripMenuItem.Text = "使用说明"
        Me.更新历史ToolStripMenuItem.Text = "更新历史"
        Me.球队修改ToolStripMenuItem.Text = "球队修改"
        ' Two separate items share the Chinese caption 成员修改 but get different English captions
        ' (clubs' versus teams'), so the Chinese menu shows the same text twice.
        Me.成员修改ToolStripMenuItem.Text = "成员修改"
        Me.成员修改ToolStripMenuItem1.Text = "成员修改"
        Me.ML球员修改ToolStripMenuItem.Text = "ML球员修改"
        Me.禁赛ToolStripMenuItem.Text = "禁赛"
        Me.解除禁赛ToolStripMenuItem.Text = "解除禁赛"
        Me.修改球员ToolStripMenuItem.Text = "修改球员"

        Me.集体加数ToolStripMenuItem.Text = "集体加数"
        Me.队名修改ToolStripMenuItem.Text = "队名修改"
    End Sub

    ''' <summary>
    ''' Mirror of the Chinese handler, caption for caption. "English" is also the only value it
    ''' stores, which agrees with the Else branch of the Language menu's check-mark logic.
    ''' </summary>
    Private Sub englishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        Me.ChineseToolStripMenuItem.Checked = False
        Me.EnglishToolStripMenuItem.Checked = True
        a.language = "English"
        Me.文件ToolStripMenuItem.Text = "File"
        Me.内存读取ToolStripMenuItem.Text = "Read From Memory"
        Me.内存写入ToolStripMenuItem.Text = "Write Into Memory"
        Me.游戏进程ToolStripMenuItem.Text = "Process Of Game"
        Me.打开edit存档ToolStripMenuItem.Text = "Open EDIT file"
        Me.保存edit存档ToolStripMenuItem.Text = "Save EDIT file"
        Me.打开BL存档ToolStripMenuItem.Text = "Open BL file"
        Me.保存BL存档ToolStripMenuItem.Text = "Save BL file"
        Me.打开ML存档ToolStripMenuItem.Text = "Open ML file"
        Me.保存ML存档ToolStripMenuItem.Text = "Save ML file"
        Me.编辑ToolStripMenuItem.Text = "Edit"
        Me.BL信息ToolStripMenuItem.Text = "BL Data"
        Me.ML球队信息ToolStripMenuItem.Text = "BL ML Club"
        Me.ML其他信息ToolStripMenuItem.Text = "BL ML Other"
        Me.ML初始资金ToolStripMenuItem.Text = "ML Started P Of Custom"
        Me.主角信息ToolStripMenuItem.Text = "Protagonist"
        Me.主角技能卡ToolStripMenuItem.Text = "Protagonist's Player Index"
        Me.球队信息ToolStripMenuItem.Text = "Teams"
        Me.显示全体球员ToolStripMenuItem.Text = "All Players"
        Me.显示球队名ToolStripMenuItem.Text = "Name Of The Teams"
        Me.导出全体球员ToolStripMenuItem.Text = "Leading Out All Players"
        Me.导入全体球员ToolStripMenuItem.Text = "Leading In All Players"
        Me.复制ToolStripMenuItem.Text = "Copy"
        Me.粘贴ToolStripMenuItem.Text = "Paste"
        Me.全选ToolStripMenuItem.Text = "Select All"
        Me.搜索ToolStripMenuItem.Text = "Search"
        Me.语言选择ToolStripMenuItem.Text = "Language"
        Me.ChineseToolStripMenuItem.Text = "Chinese"
        Me.EnglishToolStripMenuItem.Text = "English"
        Me.帮助ToolStripMenuItem.Text = "Help"
        Me.关于ToolStripMenuItem.Text = "About"
        Me.使用说明ToolStripMenuItem.Text = "Read Me"
        Me.更新历史ToolStripMenuItem.Text = "History"
        Me.球队修改ToolStripMenuItem.Text = "Edit Club"
        Me.成员修改ToolStripMenuItem.Text = "Edit Clubs' Player"
        Me.成员修改ToolStripMenuItem1.Text = "Edit Teams' Player"
        Me.ML球员修改ToolStripMenuItem.Text = "Edit Clubs' Players"
        Me.禁赛ToolStripMenuItem.Text = "Forbiden"
        Me.解除禁赛ToolStripMenuItem.Text = "Remove Forbiden"
        Me.修改球员ToolStripMenuItem.Text = "Edit Players"
        Me.集体加数ToolStripMenuItem.Text = "Group Increase"
        Me.队名修改ToolStripMenuItem.Text = "Edit The Name"
    End Sub

    ''' <summary>
    ''' Runs each time the pointer enters the File menu, so the items follow game_choice at that
    ''' moment rather than at startup. A value other than "pes2009" or "pes2010" matches neither
    ''' case and leaves every item as it was.
    ''' </summary>
    Private Sub 文件ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 文件ToolStripMenuItem.MouseEnter
        Select Case game_choice
            Case "pes2009"
                ' The pes2009 branch hides the BL items but does not touch the memory write item
                ' or the EDIT open and save items, so those keep whatever state earlier code left
                ' them in.
                Me.内存读取ToolStripMenuItem.Enabled = True
                Me.打开BL存档ToolStripMenuItem.Visible = False
                Me.保存BL存档ToolStripMenuItem.Visible = False
                ' ToolStripMenuItem1 and ToolStripMenuItem2 are always hidden and shown together
                ' with the BL open and save items.
                Me.ToolStripMenuItem1.Visible = False
                Me.ToolStripMenuItem2.Visible = False
            Case "pes2010"
                ' In the pes2010 case memory read and write are turned off. The pes2009 case turns
                ' read back on; write comes on again after a read.
                Me.内存读取ToolStripMenuItem.Enabled = False
                Me.内存写入ToolStripMenuItem.Enabled = False
                Me.打开edit存档ToolStripMenuItem.Visible = True
                Me.保存edit存档ToolStripMenuItem.Visible = True
                Me.打开BL存档ToolStripMenuItem.Visible = True
                Me.保存BL存档ToolStripMenuItem.Visible = True
                Me.ToolStripMenuItem1.Visible = True
                Me.ToolStripMenuItem2.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Each click calls Show on Dialogprocessofpes2009 and returns; nothing in this handler reads a
    ''' result back from it.
    ''' </summary>
    Private Sub 游戏进程ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 游戏进程ToolStripMenuItem.Click
        Dialogprocessofpes2009.Show()
    End Sub
End Class
