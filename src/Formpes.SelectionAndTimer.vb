' Switches the menus to English, keeps the grid's selected rows in shared state on a, and on a
' timer tick applies staged edits to those rows. The selection handler stores column-0 record
' indexes in a.userow for clubs, or in a.userow1 when a.modifytype is "club_member", so a
' selection must exist before an edit is staged. Timerpes_Tick then finds each group whose
' writetype is 2 and copies only the flagged fields from the staged copy. It sets that group to 1,
' refreshes its list and stops the timer.
Partial Public Class Formpes
    Inherits System.Windows.Forms.Form

#Region "#language and event#"
    '#language#
    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        ' Unchecking Chinese before checking English keeps the two language items exclusive.
        ChineseToolStripMenuItem.Checked = False
        EnglishToolStripMenuItem.Checked = True

        ' The choice is kept on the shared object a, while the captions below are rewritten
        ' directly.
        a.language = "English"

        文件ToolStripMenuItem.Text = "File"
        内存读取ToolStripMenuItem.Text = "Read From Memory"
        内存写入ToolStripMenuItem.Text = "Write Into Memory"
        游戏进程ToolStripMenuItem.Text = "Process Of Game"
        导入ML能力ToolStripMenuItem.Text = "Load ML Ability"
        打开PES2008EXEToolStripMenuItem.Text = "Open PES2008.EXE"
        保存PES2008EXEToolStripMenuItem.Text = "Save PES2008.EXE"

        修改ToolStripMenuItem.Text = "Edit"
        球队信息ToolStripMenuItem.Text = "Date of Club"
        ML能力ToolStripMenuItem.Text = "ML Ability"
        特殊功能ToolStripMenuItem.Text = "Special"
        进入训练ToolStripMenuItem.Text = "Train"
        其它ToolStripMenuItem.Text = "Other"
        ML新建球队初始资金ToolStripMenuItem.Text = "New Club's Money"
        语言选择ToolStripMenuItem.Text = "Language"
        ChineseToolStripMenuItem.Text = "Chinese"
        EnglishToolStripMenuItem.Text = "English"

        帮助ToolStripMenuItem.Text = "Help"
        关于ToolStripMenuItem.Text = "About"
        使用说明ToolStripMenuItem.Text = "Read Me"
        更新历史ToolStripMenuItem.Text = "History"

        隐藏球员修改ToolStripMenuItem.Text = "Edit Men Hidden"
        球队修改ToolStripMenuItem.Text = "Edit Club"
        成员信息ToolStripMenuItem.Text = "Data Of Member"
        成员修改ToolStripMenuItem.Text = "Edit Member"
        转到ML能力ToolStripMenuItem.Text = "Go To ML Ability"
    End Sub
    '#event#
    Private Sub DataGridViewpes_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridViewpes.SelectionChanged
        ' Member mode fills userow1 with member indexes, and any other mode fills userow with club
        ' indexes, so each mode keeps its own selection.
        If a.modifytype = "club_member" Then
            Dim i As Short = 0
            ' Set before the loop, so with no rows selected the count is 0 while the buffers keep
            ' their earlier values.
            a.userow1_count = DataGridViewpes.SelectedRows.Count
            For i = 0 To Me.DataGridViewpes.SelectedRows.Count - 1
                ' Column 0 is read as the record index, which the timer uses to address the member
                ' arrays of the club at a.userow(0).
                a.userow1(i) = CType(DataGridViewpes.Item(0, DataGridViewpes.SelectedRows.Item(i).Index).Value, UInteger)
                ' Val reads the leading number in column 2's text, so a cell without one yields 0.
                a.userow1_id(i) = Val(DataGridViewpes.Item(2, DataGridViewpes.SelectedRows.Item(i).Index).Value)
            Next
        Else
            Dim j As Short = 0
            a.userow_count = DataGridViewpes.SelectedRows.Count
            For j = 0 To Me.DataGridViewpes.SelectedRows.Count - 1
                ' CType throws, rather than giving 0 as Val does, when column 0 holds text that is
                ' not a number.
                a.userow(j) = CType(DataGridViewpes.Item(0, DataGridViewpes.SelectedRows.Item(j).Index).Value, UInteger)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Applies an edit that Dialogclub, Dialogclub_member or Dialogother staged (writetype 2):
    ''' the flagged fields of the staged record go into the selected records, the list is filled
    ''' again from them, and the group is marked for 内存写入 (writetype 1).
    ''' </summary>
    Private Sub Timerpes_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerpes.Tick
        If a.writetype.club = 2 Then
            ' With no club selected the loop is skipped, but the group is still marked 1 below.
            For i As Integer = 0 To a.userow_count - 1
                If a.club_mlmoney_b Then a.club(a.userow(i)).mlmoney = a.modifiedclub.mlmoney
                If a.club_transfer_b Then a.club(a.userow(i)).numberoftransfer = a.modifiedclub.numberoftransfer
            Next
            a.writetype.club = 1
            球队信息ToolStripMenuItem_Click(Nothing, Nothing)
        End If
        If a.writetype.club_member = 2 Then
            ' Every member edit goes into the first selected club, so userow(0) must still hold
            ' the club chosen before switching to member mode.
            With a.club(a.userow(0))
                For i As Integer = 0 To a.userow1_count - 1
                    Dim j As Integer = a.userow1(i)
                    ' Each selected member gets the same value, element 0 of the staged arrays.
                    If a.club_id_b Then .id(j) = a.modifiedclub.id(0)
                    ' The dialog edits the state's low 4 bits (nameofstate); the high bits stay.
                    If a.club_state_b Then .state(j) = .state(j) - .state(j) Mod 16 + a.modifiedclub.state(0) : .nameofstate(j) = a.modifiedclub.state(0)
                    If a.club_tire_b Then .tire(j) = a.modifiedclub.tire(0)
                    If a.club_physicalforce_b Then .physicalforce(j) = a.modifiedclub.physicalforce(0)
                    If a.club_compact_b Then .compact(j) = a.modifiedclub.compact(0)
                    If a.club_wage_b Then .wage(j) = a.modifiedclub.wage(0)
                Next
            End With
            a.writetype.club_member = 1
            成员修改ToolStripMenuItem_Click(Nothing, Nothing)
        End If
        ' The rules group is one record, so it is assigned directly and no list is refreshed
        ' afterwards.
        If a.writetype.rude = 2 Then
            If a.rude_maxnumberofsubstitution_b Then a.rude.maxnumberofsubstitution = a.modifiedrude.maxnumberofsubstitution
            If a.rude_wholetraining_b Then a.rude.wholetraining = a.modifiedrude.wholetraining
            If a.rude_singletraining_b Then a.rude.singletraining = a.modifiedrude.singletraining
            a.writetype.rude = 1
        End If
        ' Each tick handles every pending group and then stops, so another edit needs the timer
        ' enabled again.
        Timerpes.Enabled = False
    End Sub
#End Region

End Class
