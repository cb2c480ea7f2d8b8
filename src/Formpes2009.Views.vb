' Menu handlers for the main editor form. They fill two ListView grids from the shared object a,
' open editing dialogs, and write single values into another process through WriteProcessMemory,
' using a.phandle and addresses offset from a.startaddr_bl. The player grid in ListView2 uses each
' row's index as the item text, and the ban-clearing handler reads that text back with Val to
' decide which records to patch, so that grid must be filled before its selections mean anything.
' Most handlers branch on game_choice and set a.modifytype or a.modifytype1 first. The three
' dialog launchers all disable this form after showing their dialog.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the byte value 0x12 into one field for every pairing of an entry in a.userow with a
    ''' row chosen in ListView2. The chosen rows come from the item text, which the player-list
    ''' handler sets to the row index.
    ''' </summary>
    Private Sub 解除禁赛ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 解除禁赛ToolStripMenuItem.Click
        Dim i, j As Int16
        Dim rowpy As UInt32

        ' When nothing is selected, this block is skipped. The previous contents of a.userow1 and
        ' a.userow1_count are then reused unchanged by the loops below.
        If ListView2.SelectedItems.Count > 0 Then
            ' ReDim without Preserve discards the earlier selection, and the array is sized to
            ' exactly the number of selected items.
            ReDim a.userow1(ListView2.SelectedItems.Count - 1)
            For i = 0 To (ListView2.SelectedItems.Count - 1)
                ' Val reads the leading number of the item text. For rows built by the player-list
                ' handler, that number is the row index i, so a.userow1 holds record indices
                ' rather than positions within the selection.
                a.userow1(i) = Val(ListView2.SelectedItems(i).Text)
            Next
            a.userow1_count = ListView2.SelectedItems.Count
        End If

        ' The outer loop walks a.userow, which this handler does not fill. When a.userow_count is
        ' 0, no memory is written at all.
        For i = 0 To a.userow_count - 1
            For j = 0 To a.userow1_count - 1
                ' rowpy is reset on every pass. The size argument of 1 on the next call limits
                ' each write to a single byte.
                rowpy = &H12
                ' The address is the base minus 0x3563F0, plus a stride of 0x4D0 per a.userow
                ' entry, plus 0x20 per selected row, plus a fixed 0x84. For example, userow(i)=2
                ' and userow1(j)=3 give 0x9A0 + 0x60 + 0x84 = 0xA84 above base − 0x3563F0. The
                ' return value is not checked, so a failed write passes silently.
                WriteProcessMemory(a.phandle, (a.startaddr_bl - &H3563F0 + a.userow(i) * &H4D0 + a.userow1(j) * &H20 + &H84), rowpy, 1, 0)
            Next

        Next
    End Sub

    Private Sub ML其他信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ML其他信息ToolStripMenuItem.Click
        ' Show is modeless and returns at once.
        Dialogpes2009mlother.Show()
        ' Disabling this form after the dialog opens blocks input here while the dialog stays
        ' usable. This form stays disabled until something sets Enabled back to True.
        Me.Enabled = False
    End Sub

    Private Sub ML初始资金ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ML初始资金ToolStripMenuItem.Click
        Dim rowpy As UInt32
        ' 0xFFFF is the largest value that fits in the two bytes written below, which is 65535 as
        ' an unsigned 16-bit number.
        rowpy = &HFFFF
        ' Two bytes go to a single fixed offset below a.startaddr_bl, with no per-row index
        ' involved.
        WriteProcessMemory(a.phandle, (a.startaddr_bl - &H33E2F0), rowpy, 2, 0)
    End Sub

    Private Sub BLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLToolStripMenuItem.Click

    End Sub

    Private Sub 主角信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 主角信息ToolStripMenuItem.Click
        ' Only the "pes2010" choice is handled here, and any other game_choice makes the menu item
        ' do nothing.
        Select Case game_choice
            Case Is = "pes2010"
                ' a.modifytype is shared state, so it is set before the dialog is shown and
                ' anything reading it on open sees "blman".
                a.modifytype = "blman"
                Dialogpes2010.Show()
                Me.Enabled = False
        End Select
    End Sub


    Private Sub 主角技能卡ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 主角技能卡ToolStripMenuItem.Click
        ' Same gating as the previous handler: nothing happens unless game_choice is "pes2010".
        Select Case game_choice
            Case Is = "pes2010"
                ' The same "blman" mode is reused here, so this dialog and the previous one share
                ' one value of a.modifytype.
                a.modifytype = "blman"
                Dialogpes2010_card.Show()
                Me.Enabled = False
        End Select
    End Sub

    Private Sub 球队信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 球队信息ToolStripMenuItem.Click
        Dim i As Int16

        Select Case game_choice
            Case Is = "pes2010"
                ' Switching a.modifytype to "blclub" replaces whatever mode the dialogs or the
                ' player list left behind.
                a.modifytype = "blclub"

                ' Clear removes both columns and items. That is why the loop can reach each new
                ' row through Items(i): the first row added gets index 0.
                ListView1.Clear()
                ' Any language other than "Chinese" falls into the English headers, unlike the
                ' player list, which only accepts the exact strings "Chinese" and "English".
                Select Case a.language
                    Case Is = "Chinese"
                        ListView1.Columns.Add("序号", 40)
                        ListView1.Columns.Add("球队", 150)
                    Case Else
                        ListView1.Columns.Add("No.", 40)
                        ListView1.Columns.Add("Team", 150)
                End Select

                ' BeginUpdate suspends redrawing while the rows are added, and EndUpdate below
                ' redraws once at the end.
                ListView1.BeginUpdate()
                ' The bounds 0 to 321 give 322 rows, so a.mlclub must hold at least 322 entries or
                ' the read on the next lines fails.
                For i = 0 To 321
                    ListView1.Items.Add(i)
                    ' Each row has four cells (the index, the full name and two blank cells)
                    ' against only two columns, so the blank cells have no header.
                    ListView1.Items(i).SubItems.Add(a.mlclub(i).fullname)
                    ListView1.Items(i).SubItems.Add("")
                    ListView1.Items(i).SubItems.Add("")
                Next
                ListView1.EndUpdate()

        End Select
    End Sub

    Private Sub EDITToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EDITToolStripMenuItem.Click

    End Sub

    Private Sub 显示全体球员ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示全体球员ToolStripMenuItem.Click
        Dim i As Int16

        ' The "pes2009" branch and the "pes2010" branch build the same columns and cells. They
        ' differ in the mode field they set, whether ListView1 is cleared, and how many rows they
        ' add.
        Select Case game_choice
            Case Is = "pes2009"
                ' The "pes2009" branch sets a.modifytype1, not a.modifytype, so the mode used by
                ' the dialog handlers is left untouched here.
                a.modifytype1 = "all players"
                ' Only ListView2 is cleared in this branch, so any team list already in ListView1
                ' stays on screen.
                ListView2.Clear()

                ' Only the exact values "Chinese" and "English" add headers. With any other
                ' a.language, the grid gets no columns, and the nation cell below is also skipped.
                Select Case a.language
                    Case Is = "Chinese"
                        ListView2.Columns.Add("序号", 40)
                        ListView2.Columns.Add("球员", 150)
                        ListView2.Columns.Add("ID", 80)
                        ListView2.Columns.Add("攻击", 80)
                        ListView2.Columns.Add("防守", 80)
                        ListView2.Columns.Add("平衡", 80)
                        ListView2.Columns.Add("体力", 80)
                        ListView2.Columns.Add("极限速度", 80)
                        ListView2.Columns.Add("启动速度", 80)
                        ListView2.Columns.Add("反应", 80)
                        ListView2.Columns.Add("敏捷", 80)
                        ListView2.Columns.Add("带球精度", 80)
                        ListView2.Columns.Add("带球速度", 80)
                        ListView2.Columns.Add("短传精度", 80)
                        ListView2.Columns.Add("短传速度", 80)
                        ListView2.Columns.Add("长传精度", 80)
                        ListView2.Columns.Add("长传速度", 80)
                        ListView2.Columns.Add("射门精度", 80)
                        ListView2.Columns.Add("射门力量", 80)
                        ListView2.Columns.Add("射门技巧", 80)
                        ListView2.Columns.Add("任意球精度", 80)
                        ListView2.Columns.Add("弧度", 80)
                        ListView2.Columns.Add("头球", 80)
                        ListView2.Columns.Add("弹跳", 80)
                        ListView2.Columns.Add("配合", 80)
                        ListView2.Columns.Add("技术", 80)
                        ListView2.Columns.Add("侵略", 80)
                        ListView2.Columns.Add("心理素质", 80)
                        ListView2.Columns.Add("门将", 80)
                        ListView2.Columns.Add("适应能力", 80)
                        ListView2.Columns.Add("非惯用脚精度", 80)
                        ListView2.Columns.Add("非惯用脚频度", 80)
                        ListView2.Columns.Add("受伤耐性", 80)
                        ListView2.Columns.Add("成长曲线", 80)
                        ListView2.Columns.Add("身高", 80)
                        ListView2.Columns.Add("国籍", 80)
                        ListView2.Columns.Add("年龄", 80)
                    Case Is = "English"
                        ListView2.Columns.Add("No.", 40)
                        ListView2.Columns.Add("Player", 150)
                        ListView2.Columns.Add("ID", 80)
                        ListView2.Columns.Add("Attack", 80)
                        ListView2.Columns.Add("Defence", 80)
                        ListView2.Columns.Add("Balance", 80)
                        ListView2.Columns.Add("Stamina", 80)
                        ListView2.Columns.Add("Topspeed", 80)
                        ListView2.Columns.Add("Acceleration", 80)
                        ListView2.Columns.Add("Response", 80)
                        ListView2.Columns.Add("Agility", 80)
                        ListView2.Columns.Add("D-Accuracy", 80)
                        ListView2.Columns.Add("D-Speed", 80)
                        ListView2.Columns.Add("SP-Accuracy", 80)
                        ListView2.Columns.Add("SP-Speed", 80)
                        ListView2.Columns.Add("LP-Accuracy", 80)
                        ListView2.Columns.Add("LP-Speed", 80)
                        ListView2.Columns.Add("Shot Accuracy", 80)
                        ListView2.Columns.Add("Shot Power", 80)
                        ListView2.Columns.Add("Shot Technique", 80)
                        ListView2.Columns.Add("FK-Accuracy", 80)
                        ListView2.Columns.Add("Curling", 80)
                        ListView2.Columns.Add("Header", 80)
                        ListView2.Columns.Add("Jump", 80)
                        ListView2.Columns.Add("TW-Ability", 80)
                        ListView2.Columns.Add("Technique", 80)
                        ListView2.Columns.Add("Aggression", 80)
                        ListView2.Columns.Add("Mentality", 80)
                        ListView2.Columns.Add("GK-Skill", 80)
                        ListView2.Columns.Add("Fitness", 80)
                        ListView2.Columns.Add("WF-accuracy", 80)
                        ListView2.Columns.Add("WF-frequency", 80)
                        ListView2.Columns.Add("Consistancy", 80)
                        ListView2.Columns.Add("Grow", 80)
                        ListView2.Columns.Add("Height", 80)
                        ListView2.Columns.Add("Nation", 80)
                        ListView2.Columns.Add("Age", 80)

                End Select

                ListView2.BeginUpdate()
                ' 0 To 1 + 6657 gives 6659 rows, from index 0 through 6658, so a.man must hold at
                ' least that many entries. Int16 holds these indices without overflow.
                For i = 0 To 1 + 6657
                    ' The item text is the index i converted to a string, and the ban-clearing
                    ' handler later turns it back into a record number with Val.
                    ListView2.Items.Add(i)
                    ' Cells are added in the same order as the headers above. Reordering either
                    ' list shifts every later value under the wrong header.
                    ListView2.Items(i).SubItems.Add(a.man(i).name)
                    ListView2.Items(i).SubItems.Add(a.man(i).id)
                    ListView2.Items(i).SubItems.Add(a.man(i).attack)
                    ListView2.Items(i).SubItems.Add(a.man(i).defence)
                    ListView2.Items(i).SubItems.Add(a.man(i).balance)
                    ListView2.Items(i).SubItems.Add(a.man(i).stamina)
                    ListView2.Items(i).SubItems.Add(a.man(i).topspeed)
                    ListView2.Items(i).SubItems.Add(a.man(i).acceleration)
                    ListView2.Items(i).SubItems.Add(a.man(i).response)
                    ListView2.Items(i).SubItems.Add(a.man(i).agility)
                    ListView2.Items(i).SubItems.Add(a.man(i).dribble_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).dribble_speed)
                    ListView2.Items(i).SubItems.Add(a.man(i).short_pass_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).short_pass_speed)
                    ListView2.Items(i).SubItems.Add(a.man(i).long_pass_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).long_pass_speed)
                    ListView2.Items(i).SubItems.Add(a.man(i).shot_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).shot_power)
                    ListView2.Items(i).SubItems.Add(a.man(i).shot_technique)
                    ListView2.Items(i).SubItems.Add(a.man(i).free_kick_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).curling)
                    ListView2.Items(i).SubItems.Add(a.man(i).header)
                    ListView2.Items(i).SubItems.Add(a.man(i).jump)
                    ListView2.Items(i).SubItems.Add(a.man(i).team_work_ability)
                    ListView2.Items(i).SubItems.Add(a.man(i).technique)
                    ListView2.Items(i).SubItems.Add(a.man(i).aggression)
                    ListView2.Items(i).SubItems.Add(a.man(i).mentality)
                    ListView2.Items(i).SubItems.Add(a.man(i).goal_keeping_skill)
                    ListView2.Items(i).SubItems.Add(a.man(i).fitness)
                    ListView2.Items(i).SubItems.Add(a.man(i).weak_foot_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).weak_foot_frequency)
                    ListView2.Items(i).SubItems.Add(a.man(i).consistancy)
                    ListView2.Items(i).SubItems.Add(a.man(i).grow)
                    ListView2.Items(i).SubItems.Add(a.man(i).height)

                    ' The nation name takes two lookups: the player's country value indexes
                    ' a.nationid, and the result indexes a.nation. If neither language matches,
                    ' this cell is missing and age moves one column to the left.
                    Select Case a.language
                        Case Is = "Chinese"
                            ListView2.Items(i).SubItems.Add(a.nation(a.nationid(a.man(i).country)).name_cn)
                        Case Is = "English"
                            ListView2.Items(i).SubItems.Add(a.nation(a.nationid(a.man(i).country)).name_en)
                    End Select
                    ' After age come two blank cells, so each row has 39 cells against 37 headers.
                    ListView2.Items(i).SubItems.Add(a.man(i).age)
                    ListView2.Items(i).SubItems.Add("")
                    ListView2.Items(i).SubItems.Add("")


                Next
                ListView2.EndUpdate()
            ' The "pes2010" branch repeats the "pes2009" layout, with a larger row count and
            ' different shared-state handling.
            Case Is = "pes2010"

                ' This branch sets a.modifytype, the field the dialog handlers use, to "all edit
                ' players", and leaves a.modifytype1 as it was.
                a.modifytype = "all edit players"
                ' Unlike the "pes2009" branch, this one also empties ListView1, so a team list
                ' shown earlier disappears when the player list is loaded.
                ListView1.Clear()
                ListView2.Clear()
                Select Case a.language
                    Case Is = "Chinese"
                        ListView2.Columns.Add("序号", 40)
                        ListView2.Columns.Add("球员", 150)
                        ListView2.Columns.Add("ID", 80)
                        ListView2.Columns.Add("攻击", 80)
                        ListView2.Columns.Add("防守", 80)
                        ListView2.Columns.Add("平衡", 80)
                        ListView2.Columns.Add("体力", 80)
                        ListView2.Columns.Add("极限速度", 80)
                        ListView2.Columns.Add("启动速度", 80)
                        ListView2.Columns.Add("反应", 80)
                        ListView2.Columns.Add("敏捷", 80)
                        ListView2.Columns.Add("带球精度", 80)
                        ListView2.Columns.Add("带球速度", 80)
                        ListView2.Columns.Add("短传精度", 80)
                        ListView2.Columns.Add("短传速度", 80)
                        ListView2.Columns.Add("长传精度", 80)
                        ListView2.Columns.Add("长传速度", 80)
                        ListView2.Columns.Add("射门精度", 80)
                        ListView2.Columns.Add("射门力量", 80)
                        ListView2.Columns.Add("射门技巧", 80)
                        ListView2.Columns.Add("任意球精度", 80)
                        ListView2.Columns.Add("弧度", 80)
                        ListView2.Columns.Add("头球", 80)
                        ListView2.Columns.Add("弹跳", 80)
                        ListView2.Columns.Add("配合", 80)
                        ListView2.Columns.Add("技术", 80)
                        ListView2.Columns.Add("侵略", 80)
                        ListView2.Columns.Add("心理素质", 80)
                        ListView2.Columns.Add("门将", 80)
                        ListView2.Columns.Add("适应能力", 80)
                        ListView2.Columns.Add("非惯用脚精度", 80)
                        ListView2.Columns.Add("非惯用脚频度", 80)
                        ListView2.Columns.Add("受伤耐性", 80)
                        ListView2.Columns.Add("成长曲线", 80)
                        ListView2.Columns.Add("身高", 80)
                        ListView2.Columns.Add("国籍", 80)
                        ListView2.Columns.Add("年龄", 80)
                    Case Is = "English"
                        ListView2.Columns.Add("No.", 40)
                        ListView2.Columns.Add("Player", 150)
                        ListView2.Columns.Add("ID", 80)
                        ListView2.Columns.Add("Attack", 80)
                        ListView2.Columns.Add("Defence", 80)
                        ListView2.Columns.Add("Balance", 80)
                        ListView2.Columns.Add("Stamina", 80)
                        ListView2.Columns.Add("Topspeed", 80)
                        ListView2.Columns.Add("Acceleration", 80)
                        ListView2.Columns.Add("Response", 80)
                        ListView2.Columns.Add("Agility", 80)
                        ListView2.Columns.Add("D-Accuracy", 80)
                        ListView2.Columns.Add("D-Speed", 80)
                        ListView2.Columns.Add("SP-Accuracy", 80)
                        ListView2.Columns.Add("SP-Speed", 80)
                        ListView2.Columns.Add("LP-Accuracy", 80)
                        ListView2.Columns.Add("LP-Speed", 80)
                        ListView2.Columns.Add("Shot Accuracy", 80)
                        ListView2.Columns.Add("Shot Power", 80)
                        ListView2.Columns.Add("Shot Technique", 80)
                        ListView2.Columns.Add("FK-Accuracy", 80)
                        ListView2.Columns.Add("Curling", 80)
                        ListView2.Columns.Add("Header", 80)
                        ListView2.Columns.Add("Jump", 80)
                        ListView2.Columns.Add("TW-Ability", 80)
                        ListView2.Columns.Add("Technique", 80)
                        ListView2.Columns.Add("Aggression", 80)
                        ListView2.Columns.Add("Mentality", 80)
                        ListView2.Columns.Add("GK-Skill", 80)
                        ListView2.Columns.Add("Fitness", 80)
                        ListView2.Columns.Add("WF-accuracy", 80)
                        ListView2.Columns.Add("WF-frequency", 80)
                        ListView2.Columns.Add("Consistancy", 80)
                        ListView2.Columns.Add("Grow", 80)
                        ListView2.Columns.Add("Height", 80)
                        ListView2.Columns.Add("Nation", 80)
                        ListView2.Columns.Add("Age", 80)
                End Select

                ListView2.BeginUpdate()
                ' 0 To 1 + 8156 gives 8158 rows, from index 0 through 8157, so a.man must be sized
                ' for at least 8158 records in this mode.
                For i = 0 To 1 + 8156
                    ListView2.Items.Add(i)
                    ListView2.Items(i).SubItems.Add(a.man(i).name)
                    ListView2.Items(i).SubItems.Add(a.man(i).id)
                    ListView2.Items(i).SubItems.Add(a.man(i).attack)
                    ListView2.Items(i).SubItems.Add(a.man(i).defence)
                    ListView2.Items(i).SubItems.Add(a.man(i).balance)
                    ListView2.Items(i).SubItems.Add(a.man(i).stamina)
                    ListView2.Items(i).SubItems.Add(a.man(i).topspeed)
                    ListView2.Items(i).SubItems.Add(a.man(i).acceleration)
                    ListView2.Items(i).SubItems.Add(a.man(i).response)
                    ListView2.Items(i).SubItems.Add(a.man(i).agility)
                    ListView2.Items(i).SubItems.Add(a.man(i).dribble_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).dribble_speed)
                    ListView2.Items(i).SubItems.Add(a.man(i).short_pass_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).short_pass_speed)
                    ListView2.Items(i).SubItems.Add(a.man(i).long_pass_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).long_pass_speed)
                    ListView2.Items(i).SubItems.Add(a.man(i).shot_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).shot_power)
                    ListView2.Items(i).SubItems.Add(a.man(i).shot_technique)
                    ListView2.Items(i).SubItems.Add(a.man(i).free_kick_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).curling)
                    ListView2.Items(i).SubItems.Add(a.man(i).header)
                    ListView2.Items(i).SubItems.Add(a.man(i).jump)
                    ListView2.Items(i).SubItems.Add(a.man(i).team_work_ability)
                    ListView2.Items(i).SubItems.Add(a.man(i).technique)
                    ListView2.Items(i).SubItems.Add(a.man(i).aggression)
                    ListView2.Items(i).SubItems.Add(a.man(i).mentality)
                    ListView2.Items(i).SubItems.Add(a.man(i).goal_keeping_skill)
                    ListView2.Items(i).SubItems.Add(a.man(i).fitness)
                    ListView2.Items(i).SubItems.Add(a.man(i).weak_foot_accuracy)
                    ListView2.Items(i).SubItems.Add(a.man(i).weak_foot_frequency)
                    ListView2.Items(i).SubItems.Add(a.man(i).consistancy)
                    ListView2.Items(i).SubItems.Add(a.man(i).grow)
                    ListView2.Items(i).SubItems.Add(a.man(i).height)

                    ' The same two-step nation lookup applies here. A language other than
                    ' "Chinese" or "English" leaves out the nation cell and shifts age left by
                    ' one.
                    Select Case a.language
                        Case Is = "Chinese"
                            ListView2.Items(i).SubItems.Add(a.nation(a.nationid(a.man(i).country)).name_cn)
                        Case Is = "English"
                            ListView2.Items(i).SubItems.Add(a.nation(a.nationid(a.man(i).country)).name_en)
                    End Select
                    ListView2.Items(i).SubItems.Add(a.man(i).age)
                    ListView2.Items(i).SubItems.Add("")
                    ListView2.Items(i).SubItems.Add("")


                Next
                ListView2.EndUpdate()
        End Select
    End Sub
End Class
