' Fills two ListViews from the arrays reached through a: ListView1 lists teams or nations, and
' ListView2 lists either the 32 players of a chosen team or the team names, with headers in
' Chinese or English according to a.language. Each list handler sets a.modifytype or a.modifytype1
' to record what is currently shown. Selected rows are turned back into array indices and stored
' in a.userow, a.userow1 and a.userow2 before a dialog is opened and this form is disabled. The
' player listing indexes a.team with a.userow(0), so a row must have been picked in ListView1
' before it is used. A separate handler copies a fixed slice of the loaded save bytes into a new
' file chosen by the user.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the 32 members of the first team selected in ListView1 as rows in ListView2, one
    ''' column per player attribute. Every selected row number is stored, but only a.userow(0)
    ''' drives the listing.
    ''' </summary>
    Private Sub 成员修改ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成员修改ToolStripMenuItem1.Click
        Dim i1 As Short
        Dim i0 As Short

        ' With nothing selected, a.userow keeps what it held from the previous call, so the
        ' listing below is built from that earlier team.
        If ListView1.SelectedItems.Count > 0 Then
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            For i0 = 0 To ListView1.SelectedItems.Count - 1

                ' Column 0 of ListView1 holds the loop index written when the list was filled, so
                ' Val turns it back into an array index; a row added as 5 yields a.userow(i0) = 5.
                a.userow(i0) = Val(ListView1.SelectedItems(i0).Text)

            Next
            a.userow_count = ListView1.SelectedItems.Count
        End If

        ' Records that ListView2 now holds team players, as opposed to the "teamname" value set by
        ' the team-name view.
        a.modifytype1 = "team players"
        ' Clear drops both items and columns, so the headers are rebuilt on every call; a language
        ' other than the two cases leaves the view with no columns while rows are still added
        ' below.
        ListView2.Clear()

        Select Case a.language
            Case "Chinese"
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
            Case "English"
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
                ListView2.Columns.Add("Nationality", 80)
                ListView2.Columns.Add("Age", 80)

        End Select

        ' BeginUpdate and EndUpdate suspend redrawing, so the 32 rows and all their subitems paint
        ' once at the end.
        ListView2.BeginUpdate()
        ' Fixed at 32 rows, indices 0 through 31, so the team's member_id must have at least 32
        ' entries.
        For i1 = 0 To 31
            ' Items.Add(i1) makes the row number the item text; 修改球员 and 集体加数 read it back with
            ' Val into a.userow1.
            ListView2.Items.Add(i1)
            ' Each lookup goes team row, then member_id(i1), then a.id, then an index into a.man;
            ' if member_id(i1) is 1200 and a.id(1200) is 57, the row shows a.man(57). The subitem
            ' order below must match the column order added above.
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).name)
            ' The raw member ID sits in subitem 2, which the edit handlers pass through a.id again
            ' to find the a.man index.
            ListView2.Items(i1).SubItems.Add(a.team(a.userow(0)).member_id(i1))

            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).attack)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).defence)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).balance)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).stamina)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).topspeed)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).acceleration)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).response)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).agility)

            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).dribble_accuracy)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).dribble_speed)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).short_pass_accuracy)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).short_pass_speed)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).long_pass_accuracy)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).long_pass_speed)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).shot_accuracy)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).shot_power)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).shot_technique)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).free_kick_accuracy)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).curling)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).header)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).jump)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).team_work_ability)

            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).technique)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).aggression)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).mentality)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).goal_keeping_skill)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).fitness)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).weak_foot_accuracy)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).weak_foot_frequency)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).consistancy)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).grow)
            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).height)

            ' The country value goes through a.nationid to an index into a.nation, and the name
            ' field is chosen by language; any other language adds no subitem here, shifting age
            ' one column left.
            Select Case a.language
                Case "Chinese"
                    ListView2.Items(i1).SubItems.Add(a.nation(a.nationid(a.man(a.id(a.team(a.userow(0)).member_id(i1))).country)).name_cn)
                Case "English"
                    ListView2.Items(i1).SubItems.Add(a.nation(a.nationid(a.man(a.id(a.team(a.userow(0)).member_id(i1))).country)).name_en)

            End Select

            ListView2.Items(i1).SubItems.Add(a.man(a.id(a.team(a.userow(0)).member_id(i1))).age)
            ListView2.Items(i1).SubItems.Add("")
            ListView2.Items(i1).SubItems.Add("")

        Next i1
        ListView2.EndUpdate()
    End Sub

    ''' <summary>
    ''' Stores the selected ListView2 rows in two parallel arrays and opens the player dialog with
    ''' PropertyGrid1 and the country combo enabled and PropertyGrid2 disabled.
    ''' </summary>
    Private Sub 修改球员ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改球员ToolStripMenuItem.Click
        Dim i1 As Short
        If ListView2.SelectedItems.Count > 0 Then

            ReDim a.userow1(ListView2.SelectedItems.Count - 1)
            ReDim a.userow2(ListView2.SelectedItems.Count - 1)
            For i1 = 0 To ListView2.SelectedItems.Count - 1
                ' userow1 gets the row number from the item text (0 to 31), and userow2 gets the
                ' a.man index by passing the ID in subitem 2 through a.id, the same mapping the
                ' player listing uses.
                a.userow1(i1) = Val(ListView2.SelectedItems(i1).SubItems(0).Text)
                a.userow2(i1) = a.id(Val(ListView2.SelectedItems(i1).SubItems(2).Text))
                ' Both counts equal the selection size; setting them inside the loop repeats the
                ' same value on each pass.
                a.userow1_count = ListView2.SelectedItems.Count
                a.userow2_count = ListView2.SelectedItems.Count
            Next i1
            ' Show is modeless, so disabling this form stops another click from rebuilding the
            ' selection arrays while the dialog is open.
            Dialogpes2009saveplayer.Show()
            Dialogpes2009saveplayer.PropertyGrid1.Enabled = True
            Dialogpes2009saveplayer.ComboBoxcountry.Enabled = True
            Dialogpes2009saveplayer.PropertyGrid2.Enabled = False
            Me.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the same userow1 and userow2 selection as 修改球员 but opens the dialog with only
    ''' PropertyGrid2 enabled, the inverse of that handler's control states.
    ''' </summary>
    Private Sub 集体加数ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 集体加数ToolStripMenuItem.Click
        Dim i1 As Short
        If ListView2.SelectedItems.Count > 0 Then

            ReDim a.userow1(ListView2.SelectedItems.Count - 1)
            ReDim a.userow2(ListView2.SelectedItems.Count - 1)
            For i1 = 0 To ListView2.SelectedItems.Count - 1
                a.userow1(i1) = Val(ListView2.SelectedItems(i1).SubItems(0).Text)
                a.userow2(i1) = a.id(Val(ListView2.SelectedItems(i1).SubItems(2).Text))
                a.userow1_count = ListView2.SelectedItems.Count
                a.userow2_count = ListView2.SelectedItems.Count
            Next i1

            Dialogpes2009saveplayer.Show()
            Dialogpes2009saveplayer.PropertyGrid1.Enabled = False
            Dialogpes2009saveplayer.ComboBoxcountry.Enabled = False
            Dialogpes2009saveplayer.PropertyGrid2.Enabled = True
            Me.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lists 341 teams from a.editteam (indices 0 to 340) in ListView1, clears ListView2 and sets
    ''' a.modifytype to "edit team".
    ''' </summary>
    Private Sub 显示球队ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示球队ToolStripMenuItem.Click
        Dim i1 As Short
        a.modifytype = "edit team"
        ' Clearing both views removes any player or team-name rows that belonged to the previous
        ' ListView1 content.
        ListView1.Clear()
        ListView2.Clear()

        Select Case a.language
            Case "Chinese"
                ListView1.Columns.Add("", 30)
                ListView1.Columns.Add("ID", 50)
                ListView1.Columns.Add("球队", 150)
            Case "English"
                ListView1.Columns.Add("", 30)
                ListView1.Columns.Add("ID", 50)
                ListView1.Columns.Add("Team", 150)
        End Select

        ListView1.BeginUpdate()
        ' Row text is i1, so a later Val on ListView1's item text recovers the a.editteam index,
        ' which 成员修改 then uses as an index into a.team.
        For i1 = 0 To 340
            ListView1.Items.Add(i1)
            ListView1.Items(i1).SubItems.Add(a.editteam(i1).team_id)
            ListView1.Items(i1).SubItems.Add(a.editteam(i1).name)
            ListView1.Items(i1).SubItems.Add("")
            ListView1.Items(i1).SubItems.Add("")
        Next i1
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lists nations 0 to 131 (132 rows) from a.nation in ListView1, taking the name column from
    ''' name_cn or name_en by language.
    ''' </summary>
    Private Sub 显示国籍ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示国籍ToolStripMenuItem.Click
        Dim i1 As Short
        a.modifytype = "edit nation"
        ListView1.Clear()
        ListView2.Clear()

        Select Case a.language
            Case "Chinese"
                ListView1.Columns.Add("", 30)
                ListView1.Columns.Add("ID", 50)
                ListView1.Columns.Add("国籍", 150)
            Case "English"
                ListView1.Columns.Add("", 30)
                ListView1.Columns.Add("ID", 50)
                ListView1.Columns.Add("Nationality", 150)
        End Select

        ListView1.BeginUpdate()
        For i1 = 0 To 131
            ListView1.Items.Add(i1)
            ListView1.Items(i1).SubItems.Add(a.nation(i1).id)
            ' A language value other than the two cases leaves the name subitem out, so the blank
            ' subitems shift into its place.
            Select Case a.language
                Case "Chinese"

                    ListView1.Items(i1).SubItems.Add(a.nation(i1).name_cn)
                Case "English"
                    ListView1.Items(i1).SubItems.Add(a.nation(i1).name_en)
            End Select

            ListView1.Items(i1).SubItems.Add("")
            ListView1.Items(i1).SubItems.Add("")

        Next i1
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Replaces ListView2 with 323 rows (0 to 322) of a.team showing name, abbreviate, name0 and
    ''' abbreviate0, and sets a.modifytype1 to "teamname"; ListView1 is left as it was.
    ''' </summary>
    Private Sub 显示球队名ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示球队名ToolStripMenuItem.Click
        Dim i1 As Short
        a.modifytype1 = "teamname"
        ListView2.Clear()

        Select Case a.language
            Case "Chinese"
                ListView2.Columns.Add("序号", 40)
                ListView2.Columns.Add("队名", 150)
                ListView2.Columns.Add("缩写", 60)
                ListView2.Columns.Add("队名0", 150)
                ListView2.Columns.Add("缩写0", 60)
            Case "English"
                ListView2.Columns.Add("No.", 40)
                ListView2.Columns.Add("Name Of Team", 150)
                ListView2.Columns.Add("Abbriviate", 60)
                ListView2.Columns.Add("Name0 Of Team", 150)
                ListView2.Columns.Add("Abbriviate0", 60)

        End Select

        ListView2.BeginUpdate()
        ' Row text i1 is the a.team index, which 队名修改 reads back into a.userow1.
        For i1 = 0 To 322
            ListView2.Items.Add(i1)
            ListView2.Items(i1).SubItems.Add(a.team(i1).name)
            ListView2.Items(i1).SubItems.Add(a.team(i1).abbreviate)
            ListView2.Items(i1).SubItems.Add(a.team(i1).name0)
            ListView2.Items(i1).SubItems.Add(a.team(i1).abbreviate0)
            ListView2.Items(i1).SubItems.Add("")
            ListView2.Items(i1).SubItems.Add("")
        Next i1
        ListView2.EndUpdate()
    End Sub

    ''' <summary>
    ''' Records the selected team-name rows in a.userow1 and opens the team-name dialog; unlike the
    ''' player handlers it leaves a.userow2 untouched.
    ''' </summary>
    Private Sub 队名修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 队名修改ToolStripMenuItem.Click
        Dim i1 As Short
        If ListView2.SelectedItems.Count > 0 Then
            ReDim a.userow1(ListView2.SelectedItems.Count - 1)
            For i1 = 0 To ListView2.SelectedItems.Count - 1
                a.userow1(i1) = Val(ListView2.SelectedItems(i1).SubItems(0).Text)
                a.userow1_count = ListView2.SelectedItems.Count
            Next i1
            Dialogpes2009teamname.Show()
            Me.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes a contiguous slice of the loaded save bytes to a file the user picks; the source
    ''' buffer and slice depend on game_choice.
    ''' </summary>
    Private Sub 导出全体球员ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出全体球员ToolStripMenuItem.Click
        Dim i0 As UInteger
        ' FileName is reset first so that cancelling the dialog leaves it empty and the check
        ' below exits without writing; the ShowDialog result itself is not examined.
        savefiledialog.FileName = ""
        savefiledialog.Filter = ""
        savefiledialog.ShowDialog()
        If savefiledialog.FileName = "" Then Exit Sub

        ' Any game_choice other than the two cases writes nothing.
        Select Case game_choice
            Case "pes2009"
                ' ReDim with upper bound 1438128 gives 1,438,129 bytes, copied from savefile_byte
                ' offsets 288 through 288 + 1438128 = 1438416, so savefile_byte must reach at
                ' least that index.
                ReDim a.leading_out_byte(1438128)
                For i0 = 0 To 1438128
                    a.leading_out_byte(i0) = a.savefile_byte(288 + i0)
                Next i0

                ' Passing False for append overwrites an existing file instead of extending it.
                My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, a.leading_out_byte, False)
            Case "pes2010"
                ' ReDim without Preserve discards any earlier export buffer before the copy.
                ReDim a.leading_out_byte(1794760)
                ' The array is 1,794,761 bytes, copied from savefile2_byte offsets 416 through
                ' 416 + 1794760 = 1795176.
                For i0 = 0 To 1794760
                    a.leading_out_byte(i0) = a.savefile2_byte(416 + i0)
                Next i0

                My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, a.leading_out_byte, False)
        End Select


    End Sub

End Class
