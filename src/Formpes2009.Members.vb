' Handles the Edit1 menu command on this form. It copies the numbers shown in the first column of
' ListView1's selected rows into the shared userow array and records the selection size in
' a.userow_count. For pes2010 it then rebuilds ListView2 as a table with one row per player. The
' value of modifytype picks the table: a club's 32 slots from mlclub, a team's 32 members or a
' nation's members from man, or an ML team's members from pes2010mlteam_menber. Each table branch
' resets modifytype to its player-list mode, clears ListView2, adds headers for the current
' language, and fills the rows between BeginUpdate and EndUpdate.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The outer Select on game_choice and the inner Select on modifytype decide both how the
    ''' selection is read and what ListView2 shows. If the values match no Case, userow and both
    ''' lists are left unchanged. Only userow(0), the first selected row, drives each table, even
    ''' when several rows are selected. The shared arrays and lookup tables must already be loaded,
    ''' because every branch indexes them directly with values taken from ListView1.
    ''' </summary>
    Private Sub Edit1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit1ToolStripMenuItem.Click
        Dim team1_count As Integer
        Dim team2_count As Integer
        ' The two Short counters limit their loops to 32767 rows. The club loop needs only 0 to
        ' 31, and the ML team loop is bounded by the length of the team's member array.
        Dim cycle_count1 As Short
        Dim team3_count As Integer
        Dim count As Integer
        ' Holds a position in man found from a member id. The Double returned by Val is narrowed
        ' to UInteger when it is assigned here.
        Dim player_number_index As UInteger
        Dim team5_count As Integer
        Dim cycle_count As Integer
        Dim player_number_index2 As UInteger
        Dim team7_count As Integer
        Dim cycle_count2 As Short

        ' In the pes2009 case the selection is only recorded. No table is built in this handler.
        Select Case game_choice
            Case "pes2009"
                ' With no selection nothing is assigned, so userow keeps whatever an earlier click
                ' stored in it.
                If Me.ListView1.SelectedItems.Count > 0 Then
                    ' ReDim without Preserve replaces userow with a new array sized to the
                    ' selection and discards the old entries. For example, three selected rows
                    ' give indexes 0 to 2.
                    ReDim userow(Me.ListView1.SelectedItems.Count - 1)
                    For team1_count = 0 To Me.ListView1.SelectedItems.Count - 1
                        ' Val reads the leading number from the row's first-column text, so that
                        ' text must be the record's array index. Text without a leading number
                        ' yields 0, which selects the first record.
                        userow(team1_count) = Microsoft.VisualBasic.Val(Me.ListView1.SelectedItems.Item(team1_count).Text)
                    Next
                    ' Kept equal to the number of entries just written into userow.
                    a.userow_count = Me.ListView1.SelectedItems.Count
                End If
            Case "pes2010"
                ' The club, team, nation and ML team branches below all share one pattern: read
                ' the selection, normalise modifytype, clear ListView2, add headers, then fill the
                ' rows.
                Select Case modifytype
                    Case "blclub", "blclubplayer"
                        ' Unlike the nation and ML team branches, an empty selection does not exit
                        ' here. The table below is still built from the userow(0) left by an
                        ' earlier click, so userow must already hold a valid club index.
                        If Me.ListView1.SelectedItems.Count > 0 Then
                            ReDim userow(Me.ListView1.SelectedItems.Count - 1)
                            For team2_count = 0 To Me.ListView1.SelectedItems.Count - 1
                                userow(team2_count) = Microsoft.VisualBasic.Val(Me.ListView1.SelectedItems.Item(team2_count).Text)
                            Next
                            a.userow_count = Me.ListView1.SelectedItems.Count
                        End If

                        ' Both matching values collapse to blclubplayer, so a later click in this
                        ' mode enters this same branch again.
                        modifytype = "blclubplayer"
                        ' Clear removes the columns as well as the items, so the headers are added
                        ' again below and item indexes start again at 0.
                        Me.ListView2.Clear()
                        ' Unlike the later branches, any language other than Chinese falls through
                        ' to the English headers. The first column has a blank header and shows
                        ' the row's slot number as the item text.
                        Select Case language
                            Case "Chinese"
                                Me.ListView2.Columns.Add("", 30)
                                Me.ListView2.Columns.Add("ID", 60)
                                Me.ListView2.Columns.Add("球员", 150)
                                Me.ListView2.Columns.Add("号码", 60)
                                Me.ListView2.Columns.Add("状态", 60)
                                Me.ListView2.Columns.Add("体能", 60)
                                Me.ListView2.Columns.Add("疲劳", 60)
                                Me.ListView2.Columns.Add("合同", 60)
                                Me.ListView2.Columns.Add("工资", 60)

                            Case Else
                                Me.ListView2.Columns.Add("", 30)
                                Me.ListView2.Columns.Add("ID", 60)
                                Me.ListView2.Columns.Add("Player", 150)
                                Me.ListView2.Columns.Add("Number", 60)
                                Me.ListView2.Columns.Add("Condition", 60)
                                Me.ListView2.Columns.Add("Stamina", 60)
                                Me.ListView2.Columns.Add("Fatigue", 60)
                                Me.ListView2.Columns.Add("Remaing Time", 60)
                                Me.ListView2.Columns.Add("Salary", 60)
                        End Select
                        ' BeginUpdate stops the control from redrawing while the 32 rows are
                        ' added. It redraws once when EndUpdate runs after the loop.
                        Me.ListView2.BeginUpdate()
                        ' A club record is treated as exactly 32 slots, numbered 0 to 31. Its id
                        ' array and the parallel arrays (number, state, physicalforce, tire,
                        ' compact, wage, id_str) must each have at least 32 entries.
                        For cycle_count1 = 0 To 31
                            ' Because the list was just cleared and each pass adds exactly one
                            ' item, Items(cycle_count1) is always the row added on this pass. Its
                            ' text is the slot number.
                            Me.ListView2.Items.Add(cycle_count1)
                            Me.ListView2.Items(cycle_count1).SubItems.Add(mlclub(userow(0)).id(cycle_count1))
                            ' Names are optional. a.player_name is searched by the slot's id, and
                            ' an id that is not found leaves the Player cell blank instead of
                            ' raising an error.
                            If a.player_name.Contains(mlclub(userow(0)).id(cycle_count1)) Then
                                Me.ListView2.Items(cycle_count1).SubItems.Add(a.player_name(mlclub(userow(0)).id(cycle_count1)).ToString)
                                ' Besides filling the view, this writes back into the club record.
                                ' id_str becomes the id, a tab and the name, so id 1234 gives
                                ' "1234", a tab character, then that player's name.
                                mlclub(userow(0)).id_str(cycle_count1) = mlclub(userow(0)).id(cycle_count1) & vbTab & a.player_name(mlclub(userow(0)).id(cycle_count1)).ToString
                            Else
                                Me.ListView2.Items(cycle_count1).SubItems.Add("")
                                ' Without a known name, id_str holds just the id with no trailing
                                ' tab. Any code that splits id_str on the tab must allow for that.
                                mlclub(userow(0)).id_str(cycle_count1) = mlclub(userow(0)).id(cycle_count1)
                            End If

                            ' These six cells follow the header order. number, state,
                            ' physicalforce, tire, compact and wage fill Number, Condition,
                            ' Stamina, Fatigue, Remaing Time and Salary in that order.
                            Me.ListView2.Items(cycle_count1).SubItems.Add(mlclub(userow(0)).number(cycle_count1))
                            Me.ListView2.Items(cycle_count1).SubItems.Add(mlclub(userow(0)).state(cycle_count1))
                            Me.ListView2.Items(cycle_count1).SubItems.Add(mlclub(userow(0)).physicalforce(cycle_count1))
                            Me.ListView2.Items(cycle_count1).SubItems.Add(mlclub(userow(0)).tire(cycle_count1))
                            Me.ListView2.Items(cycle_count1).SubItems.Add(mlclub(userow(0)).compact(cycle_count1))
                            Me.ListView2.Items(cycle_count1).SubItems.Add(mlclub(userow(0)).wage(cycle_count1))
                            ' Two blank subitems are appended after the last header. Every other
                            ' branch ends its rows with the same two blanks.
                            Me.ListView2.Items(cycle_count1).SubItems.Add("")
                            Me.ListView2.Items(cycle_count1).SubItems.Add("")
                        Next
                        Me.ListView2.EndUpdate()
                    ' This branch shows the selected team's 32 members, with each player's full
                    ' attribute set read from man.
                    Case "edit team", "team edit players", "team edit players +"
                        ' As in the club branch, an empty selection does not exit. The rows are
                        ' then drawn for whatever team userow(0) still points to.
                        If Me.ListView1.SelectedItems.Count > 0 Then
                            ReDim userow(Me.ListView1.SelectedItems.Count - 1)
                            For team3_count = 0 To Me.ListView1.SelectedItems.Count - 1
                                userow(team3_count) = Microsoft.VisualBasic.Val(Me.ListView1.SelectedItems.Item(team3_count).Text)
                            Next
                            a.userow_count = Me.ListView1.SelectedItems.Count
                        End If
                        ' All three edit-team modes collapse to team edit players before the table
                        ' is drawn, so repeated clicks stay in this branch.
                        modifytype = "team edit players"
                        Me.ListView2.Clear()
                        ' Only Chinese and English are handled. Any other language adds no
                        ' headers, and the nationality cell below is skipped as well, so the cells
                        ' after it move one column left.
                        Select Case language
                            Case "Chinese"
                                ' Column order is slot number, name, member id, 32 attribute
                                ' columns, height, nationality, then age. The subitem calls in the
                                ' loop must follow this order exactly.
                                Me.ListView2.Columns.Add("", 40)
                                Me.ListView2.Columns.Add("球员", 150)
                                Me.ListView2.Columns.Add("ID", 80)
                                Me.ListView2.Columns.Add("攻击", 80)
                                Me.ListView2.Columns.Add("防守", 80)
                                Me.ListView2.Columns.Add("平衡", 80)
                                Me.ListView2.Columns.Add("体力", 80)
                                Me.ListView2.Columns.Add("极限速度", 80)
                                Me.ListView2.Columns.Add("启动速度", 80)
                                Me.ListView2.Columns.Add("反应", 80)
                                Me.ListView2.Columns.Add("敏捷", 80)
                                Me.ListView2.Columns.Add("带球精度", 80)
                                Me.ListView2.Columns.Add("带球速度", 80)
                                Me.ListView2.Columns.Add("短传精度", 80)
                                Me.ListView2.Columns.Add("短传速度", 80)
                                Me.ListView2.Columns.Add("长传精度", 80)
                                Me.ListView2.Columns.Add("长传速度", 80)
                                Me.ListView2.Columns.Add("射门精度", 80)
                                Me.ListView2.Columns.Add("射门力量", 80)
                                Me.ListView2.Columns.Add("射门技巧", 80)
                                Me.ListView2.Columns.Add("任意球精度", 80)
                                Me.ListView2.Columns.Add("弧度", 80)
                                Me.ListView2.Columns.Add("头球", 80)
                                Me.ListView2.Columns.Add("弹跳", 80)
                                Me.ListView2.Columns.Add("配合", 80)
                                Me.ListView2.Columns.Add("技术", 80)
                                Me.ListView2.Columns.Add("侵略", 80)
                                Me.ListView2.Columns.Add("心理素质", 80)
                                Me.ListView2.Columns.Add("门将", 80)
                                Me.ListView2.Columns.Add("适应能力", 80)
                                Me.ListView2.Columns.Add("非惯用脚精度", 80)
                                Me.ListView2.Columns.Add("非惯用脚频度", 80)
                                Me.ListView2.Columns.Add("受伤耐性", 80)
                                Me.ListView2.Columns.Add("成长曲线", 80)
                                Me.ListView2.Columns.Add("身高", 80)
                                Me.ListView2.Columns.Add("国籍", 80)
                                Me.ListView2.Columns.Add("年龄", 80)
                            Case "English"
                                Me.ListView2.Columns.Add("", 40)
                                Me.ListView2.Columns.Add("Player", 150)
                                Me.ListView2.Columns.Add("ID", 80)
                                Me.ListView2.Columns.Add("Attack", 80)
                                Me.ListView2.Columns.Add("Defence", 80)
                                Me.ListView2.Columns.Add("Balance", 80)
                                Me.ListView2.Columns.Add("Stamina", 80)
                                Me.ListView2.Columns.Add("Topspeed", 80)
                                Me.ListView2.Columns.Add("Acceleration", 80)
                                Me.ListView2.Columns.Add("Response", 80)
                                Me.ListView2.Columns.Add("Agility", 80)
                                Me.ListView2.Columns.Add("D-Accuracy", 80)
                                Me.ListView2.Columns.Add("D-Speed", 80)
                                Me.ListView2.Columns.Add("SP-Accuracy", 80)
                                Me.ListView2.Columns.Add("SP-Speed", 80)
                                Me.ListView2.Columns.Add("LP-Accuracy", 80)
                                Me.ListView2.Columns.Add("LP-Speed", 80)
                                Me.ListView2.Columns.Add("Shot Accuracy", 80)
                                Me.ListView2.Columns.Add("Shot Power", 80)
                                Me.ListView2.Columns.Add("Shot Technique", 80)
                                Me.ListView2.Columns.Add("FK-Accuracy", 80)
                                Me.ListView2.Columns.Add("Curling", 80)
                                Me.ListView2.Columns.Add("Header", 80)
                                Me.ListView2.Columns.Add("Jump", 80)
                                Me.ListView2.Columns.Add("TW-Ability", 80)
                                Me.ListView2.Columns.Add("Technique", 80)
                                Me.ListView2.Columns.Add("Aggression", 80)
                                Me.ListView2.Columns.Add("Mentality", 80)
                                Me.ListView2.Columns.Add("GK-Skill", 80)
                                Me.ListView2.Columns.Add("Fitness", 80)
                                Me.ListView2.Columns.Add("WF-accuracy", 80)
                                Me.ListView2.Columns.Add("WF-frequency", 80)
                                Me.ListView2.Columns.Add("Consistancy", 80)
                                Me.ListView2.Columns.Add("Grow", 80)
                                Me.ListView2.Columns.Add("Height", 80)
                                Me.ListView2.Columns.Add("Nationality", 80)
                                Me.ListView2.Columns.Add("Age", 80)
                        End Select
                        Me.ListView2.BeginUpdate()
                        ' A team is treated as 32 member slots. a.editteam(userow(0)).menber_id
                        ' must hold at least 32 ids.
                        For count = 0 To 31
                            Me.ListView2.Items.Add(count)
                            ' The lookup takes two steps. a.player_number maps the member id to a
                            ' position in man, and that value goes through ToString and Val to
                            ' become a number. For example, if id 500 maps to 37, every attribute
                            ' in this row is read from man(37).
                            player_number_index = Microsoft.VisualBasic.Val(a.player_number(a.editteam(userow(0)).menber_id(count)).ToString)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).name)
                            ' The ID column shows the team's own member id, not the position in
                            ' man it was mapped to.
                            Me.ListView2.Items(count).SubItems.Add(a.editteam(userow(0)).menber_id(count))
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).attack)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).defence)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).balance)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).stamina)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).topspeed)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).acceleration)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).response)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).agility)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).dribble_accuracy)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).dribble_speed)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).short_pass_accuracy)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).short_pass_speed)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).long_pass_accuracy)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).long_pass_speed)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).shot_accuracy)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).shot_power)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).shot_technique)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).free_kick_accuracy)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).curling)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).header)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).jump)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).team_work_ability)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).technique)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).aggression)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).mentality)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).goal_keeping_skill)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).fitness)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).weak_foot_accuracy)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).weak_foot_frequency)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).consistancy)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).grow)
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).height)
                            ' The nationality cell resolves the player's country code through
                            ' a.nationid to a position in nation, then shows that entry's Chinese
                            ' or English name.
                            Select Case language
                                Case "Chinese"
                                    Me.ListView2.Items(count).SubItems.Add(nation(a.nationid(man(player_number_index).country)).name_cn)
                                Case "English"
                                    Me.ListView2.Items(count).SubItems.Add(nation(a.nationid(man(player_number_index).country)).name_en)
                            End Select
                            ' Age comes after nationality, matching the last header.
                            Me.ListView2.Items(count).SubItems.Add(man(player_number_index).age)

                            ' The two trailing blank subitems go past the last header, as in the
                            ' other branches.
                            Me.ListView2.Items(count).SubItems.Add("")
                            Me.ListView2.Items(count).SubItems.Add("")
                        Next
                        Me.ListView2.EndUpdate()
                    ' This branch lists every member of one selected nation, using the same
                    ' attribute layout as the team branch.
                    Case "edit nation", "nation edit players", "nation edit players +"
                        ' Exactly one nation must be selected. With zero or several selected, the
                        ' handler exits before userow, modifytype or ListView2 is changed, so the
                        ' previous table stays on screen.
                        If Me.ListView1.SelectedItems.Count = 1 Then
                            ' With one selection this always produces a single-entry userow, so
                            ' userow(0) is the chosen nation.
                            ReDim userow(Me.ListView1.SelectedItems.Count - 1)
                            For team5_count = 0 To Me.ListView1.SelectedItems.Count - 1
                                userow(team5_count) = Microsoft.VisualBasic.Val(Me.ListView1.SelectedItems.Item(team5_count).Text)
                            Next
                            a.userow_count = Me.ListView1.SelectedItems.Count
                        Else
                            Exit Sub
                        End If
                        ' All three edit-nation modes collapse to nation edit players before the
                        ' table is drawn.
                        modifytype = "nation edit players"
                        Me.ListView2.Clear()

                        ' The headers match the team branch column for column, so both tables can
                        ' be read by the same column positions. Again, only Chinese and English
                        ' add any headers.
                        Select Case language
                            Case "Chinese"
                                Me.ListView2.Columns.Add("", 40)
                                Me.ListView2.Columns.Add("球员", 150)
                                Me.ListView2.Columns.Add("ID", 80)
                                Me.ListView2.Columns.Add("攻击", 80)
                                Me.ListView2.Columns.Add("防守", 80)
                                Me.ListView2.Columns.Add("平衡", 80)
                                Me.ListView2.Columns.Add("体力", 80)
                                Me.ListView2.Columns.Add("极限速度", 80)
                                Me.ListView2.Columns.Add("启动速度", 80)
                                Me.ListView2.Columns.Add("反应", 80)
                                Me.ListView2.Columns.Add("敏捷", 80)
                                Me.ListView2.Columns.Add("带球精度", 80)
                                Me.ListView2.Columns.Add("带球速度", 80)
                                Me.ListView2.Columns.Add("短传精度", 80)
                                Me.ListView2.Columns.Add("短传速度", 80)
                                Me.ListView2.Columns.Add("长传精度", 80)
                                Me.ListView2.Columns.Add("长传速度", 80)
                                Me.ListView2.Columns.Add("射门精度", 80)
                                Me.ListView2.Columns.Add("射门力量", 80)
                                Me.ListView2.Columns.Add("射门技巧", 80)
                                Me.ListView2.Columns.Add("任意球精度", 80)
                                Me.ListView2.Columns.Add("弧度", 80)
                                Me.ListView2.Columns.Add("头球", 80)
                                Me.ListView2.Columns.Add("弹跳", 80)
                                Me.ListView2.Columns.Add("配合", 80)
                                Me.ListView2.Columns.Add("技术", 80)
                                Me.ListView2.Columns.Add("侵略", 80)
                                Me.ListView2.Columns.Add("心理素质", 80)
                                Me.ListView2.Columns.Add("门将", 80)
                                Me.ListView2.Columns.Add("适应能力", 80)
                                Me.ListView2.Columns.Add("非惯用脚精度", 80)
                                Me.ListView2.Columns.Add("非惯用脚频度", 80)
                                Me.ListView2.Columns.Add("受伤耐性", 80)
                                Me.ListView2.Columns.Add("成长曲线", 80)
                                Me.ListView2.Columns.Add("身高", 80)
                                Me.ListView2.Columns.Add("国籍", 80)
                                Me.ListView2.Columns.Add("年龄", 80)
                            Case "English"
                                Me.ListView2.Columns.Add("", 40)
                                Me.ListView2.Columns.Add("Player", 150)
                                Me.ListView2.Columns.Add("ID", 80)
                                Me.ListView2.Columns.Add("Attack", 80)
                                Me.ListView2.Columns.Add("Defence", 80)
                                Me.ListView2.Columns.Add("Balance", 80)
                                Me.ListView2.Columns.Add("Stamina", 80)
                                Me.ListView2.Columns.Add("Topspeed", 80)
                                Me.ListView2.Columns.Add("Acceleration", 80)
                                Me.ListView2.Columns.Add("Response", 80)
                                Me.ListView2.Columns.Add("Agility", 80)
                                Me.ListView2.Columns.Add("D-Accuracy", 80)
                                Me.ListView2.Columns.Add("D-Speed", 80)
                                Me.ListView2.Columns.Add("SP-Accuracy", 80)
                                Me.ListView2.Columns.Add("SP-Speed", 80)
                                Me.ListView2.Columns.Add("LP-Accuracy", 80)
                                Me.ListView2.Columns.Add("LP-Speed", 80)
                                Me.ListView2.Columns.Add("Shot Accuracy", 80)
                                Me.ListView2.Columns.Add("Shot Power", 80)
                                Me.ListView2.Columns.Add("Shot Technique", 80)
                                Me.ListView2.Columns.Add("FK-Accuracy", 80)
                                Me.ListView2.Columns.Add("Curling", 80)
                                Me.ListView2.Columns.Add("Header", 80)
                                Me.ListView2.Columns.Add("Jump", 80)
                                Me.ListView2.Columns.Add("TW-Ability", 80)
                                Me.ListView2.Columns.Add("Technique", 80)
                                Me.ListView2.Columns.Add("Aggression", 80)
                                Me.ListView2.Columns.Add("Mentality", 80)
                                Me.ListView2.Columns.Add("GK-Skill", 80)
                                Me.ListView2.Columns.Add("Fitness", 80)
                                Me.ListView2.Columns.Add("WF-accuracy", 80)
                                Me.ListView2.Columns.Add("WF-frequency", 80)
                                Me.ListView2.Columns.Add("Consistancy", 80)
                                Me.ListView2.Columns.Add("Grow", 80)
                                Me.ListView2.Columns.Add("Height", 80)
                                Me.ListView2.Columns.Add("Nationality", 80)
                                Me.ListView2.Columns.Add("Age", 80)
                        End Select
                        Me.ListView2.BeginUpdate()
                        ' Unlike the fixed 32-slot club and team loops, the row count follows the
                        ' nation's own menber_id length. A nation with 23 ids gives rows 0 to 22,
                        ' and an empty array leaves only the headers.
                        For cycle_count = 0 To nation(userow(0)).menber_id.Length - 1
                            Me.ListView2.Items.Add(cycle_count)
                            ' The same two-step lookup as the team branch: the member id goes
                            ' through a.player_number to a position in man.
                            player_number_index2 = Microsoft.VisualBasic.Val(a.player_number(nation(userow(0)).menber_id(cycle_count)).ToString)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).name)
                            ' The ID column shows the nation's member id itself.
                            Me.ListView2.Items(cycle_count).SubItems.Add(nation(userow(0)).menber_id(cycle_count))
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).attack)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).defence)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).balance)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).stamina)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).topspeed)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).acceleration)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).response)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).agility)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).dribble_accuracy)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).dribble_speed)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).short_pass_accuracy)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).short_pass_speed)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).long_pass_accuracy)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).long_pass_speed)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).shot_accuracy)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).shot_power)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).shot_technique)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).free_kick_accuracy)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).curling)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).header)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).jump)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).team_work_ability)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).technique)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).aggression)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).mentality)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).goal_keeping_skill)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).fitness)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).weak_foot_accuracy)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).weak_foot_frequency)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).consistancy)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).grow)
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).height)
                            Select Case language
                                Case "Chinese"
                                    ' Every row shows the selected nation's name, rather than
                                    ' looking up each player's own country code as the team branch
                                    ' does.
                                    Me.ListView2.Items(cycle_count).SubItems.Add(nation(userow(0)).name_cn)
                                Case "English"
                                    Me.ListView2.Items(cycle_count).SubItems.Add(nation(userow(0)).name_en)
                            End Select
                            ' Age fills the last headed column, and then the two blank subitems
                            ' follow.
                            Me.ListView2.Items(cycle_count).SubItems.Add(man(player_number_index2).age)
                            Me.ListView2.Items(cycle_count).SubItems.Add("")
                            Me.ListView2.Items(cycle_count).SubItems.Add("")
                        Next
                        Me.ListView2.EndUpdate()
                    ' This branch lists one ML team's members with name, number and the condition,
                    ' stamina, fatigue, salary, loyalty and unhappy values.
                    Case "ml team", "team ml players"
                        ' Exactly one ML team must be selected. Otherwise the handler exits and
                        ' ListView2 keeps its previous contents.
                        If Me.ListView1.SelectedItems.Count = 1 Then
                            ReDim userow(Me.ListView1.SelectedItems.Count - 1)
                            For team7_count = 0 To Me.ListView1.SelectedItems.Count - 1
                                userow(team7_count) = Microsoft.VisualBasic.Val(Me.ListView1.SelectedItems.Item(team7_count).Text)
                            Next
                            a.userow_count = Me.ListView1.SelectedItems.Count
                        Else
                            Exit Sub
                        End If
                        ' Both matching values collapse to team ml players, so a later click
                        ' re-enters this branch.
                        modifytype = "team ml players"
                        Me.ListView2.Clear()
                        ' Only Chinese and English add headers. With any other language the rows
                        ' are still filled but have no headed columns.
                        Select Case language
                            Case "Chinese"
                                Me.ListView2.Columns.Add("", 40)
                                Me.ListView2.Columns.Add("球员", 150)
                                Me.ListView2.Columns.Add("ID", 80)
                                Me.ListView2.Columns.Add("球队", 150)
                                Me.ListView2.Columns.Add("号码", 80)
                                Me.ListView2.Columns.Add("状态", 80)
                                Me.ListView2.Columns.Add("体能", 80)
                                Me.ListView2.Columns.Add("疲劳", 80)
                                Me.ListView2.Columns.Add("年薪", 80)
                                Me.ListView2.Columns.Add("忠诚", 80)
                                Me.ListView2.Columns.Add("不满", 80)
                            Case "English"
                                Me.ListView2.Columns.Add("", 40)
                                Me.ListView2.Columns.Add("Player", 150)
                                Me.ListView2.Columns.Add("ID", 80)
                                Me.ListView2.Columns.Add("Team", 80)
                                Me.ListView2.Columns.Add("Number", 80)
                                Me.ListView2.Columns.Add("Condition", 80)
                                Me.ListView2.Columns.Add("Stamina", 80)
                                Me.ListView2.Columns.Add("Fatigue", 80)
                                Me.ListView2.Columns.Add("Salary", 120)
                                Me.ListView2.Columns.Add("Loyalty", 80)
                                Me.ListView2.Columns.Add("Unhappy", 80)
                        End Select
                        Me.ListView2.BeginUpdate()
                        ' The row count follows this team's menber_id length. Because cycle_count2
                        ' is Short, the loop can run for at most 32767 rows.
                        For cycle_count2 = 0 To pes2010mlteam(userow(0)).menber_id.Length - 1
                            Me.ListView2.Items.Add(cycle_count2)
                            ' The name comes from pes2010mlman through the a.mlman_number map. The
                            ' ContainsKey check leaves the Player cell blank for a member id that
                            ' has no entry there.
                            If a.mlman_number.ContainsKey(pes2010mlteam(userow(0)).menber_id(cycle_count2)) Then
                                ' The mapped value goes through ToString and Val to become a
                                ' position in pes2010mlman.
                                Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlman(Microsoft.VisualBasic.Val(a.mlman_number(pes2010mlteam(userow(0)).menber_id(cycle_count2)).ToString)).name)
                            Else
                                Me.ListView2.Items(cycle_count2).SubItems.Add("")
                            End If
                            ' The ID column shows the member id exactly as stored in the team
                            ' record.
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam(userow(0)).menber_id(cycle_count2))
                            ' The Team column repeats the selected team's name in every row.
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam(userow(0)).name)
                            ' The remaining values come from a separate table,
                            ' pes2010mlteam_menber. Its position is found through mlplayer_number,
                            ' not through a.mlman_number, and this lookup has no ContainsKey
                            ' check, so every member id must be present in mlplayer_number.
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam_menber(Microsoft.VisualBasic.Val(mlplayer_number(pes2010mlteam(userow(0)).menber_id(cycle_count2)).ToString)).number)
                            ' The same mlplayer_number lookup is repeated for each cell, so all
                            ' seven values come from one pes2010mlteam_menber entry.
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam_menber(Microsoft.VisualBasic.Val(mlplayer_number(pes2010mlteam(userow(0)).menber_id(cycle_count2)).ToString)).condition)
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam_menber(Microsoft.VisualBasic.Val(mlplayer_number(pes2010mlteam(userow(0)).menber_id(cycle_count2)).ToString)).stamina)
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam_menber(Microsoft.VisualBasic.Val(mlplayer_number(pes2010mlteam(userow(0)).menber_id(cycle_count2)).ToString)).fatigue)
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam_menber(Microsoft.VisualBasic.Val(mlplayer_number(pes2010mlteam(userow(0)).menber_id(cycle_count2)).ToString)).salary)
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam_menber(Microsoft.VisualBasic.Val(mlplayer_number(pes2010mlteam(userow(0)).menber_id(cycle_count2)).ToString)).loyalty)
                            Me.ListView2.Items(cycle_count2).SubItems.Add(pes2010mlteam_menber(Microsoft.VisualBasic.Val(mlplayer_number(pes2010mlteam(userow(0)).menber_id(cycle_count2)).ToString)).unhappy)
                            ' Two blank subitems close the row, as in the other branches.
                            Me.ListView2.Items(cycle_count2).SubItems.Add("")
                            Me.ListView2.Items(cycle_count2).SubItems.Add("")
                        Next
                        ' The control redraws once here, after all of this team's rows have been
                        ' added.
                        Me.ListView2.EndUpdate()
                End Select
        End Select

    End Sub

End Class
