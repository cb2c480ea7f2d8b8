' Fills the player table of this form when it loads. It copies each player's name, ability values,
' height, country and age from Formpes.gamedata into an unbound DataGridView, one row per player.
' The layout depends on game_choice. The pes5, pes6 and we2007 choices get 34 columns: 5000 fixed
' rows, then one row per newman entry. The three pes2008 choices get 38 columns and 5160 fixed
' rows. The language setting picks Chinese or English headers, menu texts and country names. The
' rows whose ids appear in the userow1 list are then selected, and the hidden column 2 is set to 0
' for them and -1 for the rest, so the closing descending sort on that column brings the selected
' rows to the top.
Partial Public Class formpesman

    ''' <summary>
    ''' Runs once when the form loads, and reads every value it shows from Formpes.gamedata and from
    ''' game_choice, so both must be filled before this form is shown. If game_choice matches none
    ''' of the six cases below, the grid keeps only the 10 by 10 layout from the With block and no
    ''' player data is loaded.
    ''' </summary>
    Private Sub game_choice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Base layout shared by every game. Rows are 20 pixels high and neither rows nor columns
        ' size themselves, so the widths set later stay exactly as given. Users cannot append a
        ' blank row, which keeps the row count equal to the number of players loaded.
        With Me.DataGridViewpesman
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .RowTemplate.Height = 20 '行高

            ' The grid starts at 10 by 10 so that columns 0, 1 and 2, used just below, already
            ' exist. Each game case then resizes it to its real row and column counts.
            .RowCount = 10
            .ColumnCount = 10
            .RowHeadersVisible = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None ' 列宽
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None ' 行高
            .AllowUserToAddRows = False
            ' Freezing columns 0 and 1 keeps the row number and the player name in view while the
            ' long run of ability columns scrolls sideways.
            .Columns(0).Frozen = True
            .Columns(1).Frozen = True

            ' Column 2 is never shown. It holds the sort key written at the end of each case: 0
            ' for a selected row, -1 for any other.
            .Columns(2).Visible = False
        End With

        ' The loop counters are Short, so every row index they reach must stay at or below 32767.
        ' In the first case this means 5000 plus noofnewman must not exceed 32768.
        Dim i, j, k, l, o As Short
        Dim id As UInt32
        Dim n As Short
        ' Only the exact strings listed in the cases below are handled. Any other game_choice
        ' skips all data loading.
        Select Case game_choice
            ' The three older games share one layout. Rows 0 to 4999 hold the fixed block of
            ' oldman players, and rows from 5000 onward hold the noofnewman extra players.
            Case "pes5", "pes6", "we2007"
                ' Example: with noofnewman = 12 the grid gets 5012 rows, and rows 5000 to 5011
                ' hold newman(0) to newman(11).
                Me.DataGridViewpesman.RowCount = 5000 + Formpes.gamedata.noofnewman
                ' The 34 columns are: index, name, hidden sort key, ID, 26 ability values in
                ' columns 4 to 29, grow in 30, then height, country and age in 31 to 33.
                Me.DataGridViewpesman.ColumnCount = 34

                Me.DataGridViewpesman.Columns(0).Width = 60
                Me.DataGridViewpesman.Columns(1).Width = 200

                ' The export item keeps the text set here. The edit item's text set here is
                ' replaced by the header block below, so the label finally shown for it comes from
                ' there. Any language other than Chinese or English leaves both menu texts as they
                ' were.
                Select Case Formpes.gamedata.language
                    Case "Chinese"
                        ML能力修改ToolStripMenuItem.Text = "ML能力修改"
                        导出ML能力ToolStripMenuItem.Text = "导出ML能力"
                    Case "English"
                        ML能力修改ToolStripMenuItem.Text = "Edit ML Ability"
                        导出ML能力ToolStripMenuItem.Text = "Object Of Export"
                End Select


                ' The window title shows the raw game_choice string, whatever the language.
                Me.Text = game_choice
                ' Headers exist only for Chinese and English. With any other language value the
                ' column headers keep their defaults.
                Select Case Formpes.gamedata.language
                    Case "Chinese"
                        ML能力修改ToolStripMenuItem.Text = "能力修改"
                        Me.DataGridViewpesman.Columns(0).HeaderCell.Value = "序号"
                        Me.DataGridViewpesman.Columns(1).HeaderCell.Value = "球员"
                        Me.DataGridViewpesman.Columns(1).Visible = True
                        Me.DataGridViewpesman.Columns(3).HeaderCell.Value = "ID"
                        Me.DataGridViewpesman.Columns(4).HeaderCell.Value = "攻击"
                        Me.DataGridViewpesman.Columns(5).HeaderCell.Value = "防守"
                        Me.DataGridViewpesman.Columns(6).HeaderCell.Value = "平衡"
                        Me.DataGridViewpesman.Columns(7).HeaderCell.Value = "体力"
                        Me.DataGridViewpesman.Columns(8).HeaderCell.Value = "极限速度"
                        Me.DataGridViewpesman.Columns(9).HeaderCell.Value = "启动速度"
                        Me.DataGridViewpesman.Columns(10).HeaderCell.Value = "反应"
                        Me.DataGridViewpesman.Columns(11).HeaderCell.Value = "敏捷"
                        Me.DataGridViewpesman.Columns(12).HeaderCell.Value = "带球精度"
                        Me.DataGridViewpesman.Columns(13).HeaderCell.Value = "带球速度"
                        Me.DataGridViewpesman.Columns(14).HeaderCell.Value = "短传精度"
                        Me.DataGridViewpesman.Columns(15).HeaderCell.Value = "短传速度"
                        Me.DataGridViewpesman.Columns(16).HeaderCell.Value = "长传精度"
                        Me.DataGridViewpesman.Columns(17).HeaderCell.Value = "长传速度"
                        Me.DataGridViewpesman.Columns(18).HeaderCell.Value = "射门精度"
                        Me.DataGridViewpesman.Columns(19).HeaderCell.Value = "射门力量"
                        Me.DataGridViewpesman.Columns(20).HeaderCell.Value = "射门技巧"
                        Me.DataGridViewpesman.Columns(21).HeaderCell.Value = "任意球精度"
                        Me.DataGridViewpesman.Columns(22).HeaderCell.Value = "弧度"
                        Me.DataGridViewpesman.Columns(23).HeaderCell.Value = "头球"
                        Me.DataGridViewpesman.Columns(24).HeaderCell.Value = "弹跳"
                        Me.DataGridViewpesman.Columns(25).HeaderCell.Value = "配合"
                        Me.DataGridViewpesman.Columns(26).HeaderCell.Value = "技术"
                        Me.DataGridViewpesman.Columns(27).HeaderCell.Value = "侵略"
                        Me.DataGridViewpesman.Columns(28).HeaderCell.Value = "心理素质"
                        Me.DataGridViewpesman.Columns(29).HeaderCell.Value = "门将"
                        Me.DataGridViewpesman.Columns(30).HeaderCell.Value = "成长曲线"

                        Me.DataGridViewpesman.Columns(31).HeaderCell.Value = "身高"
                        Me.DataGridViewpesman.Columns(32).HeaderCell.Value = "国籍"
                        Me.DataGridViewpesman.Columns(33).HeaderCell.Value = "年龄"
                    Case "English"
                        ML能力修改ToolStripMenuItem.Text = "Modify Ability"
                        Me.DataGridViewpesman.Columns(0).HeaderCell.Value = "Number"
                        Me.DataGridViewpesman.Columns(1).HeaderCell.Value = "Player"
                        Me.DataGridViewpesman.Columns(1).Visible = True
                        Me.DataGridViewpesman.Columns(3).HeaderCell.Value = "ID"
                        Me.DataGridViewpesman.Columns(4).HeaderCell.Value = "Attack"
                        Me.DataGridViewpesman.Columns(5).HeaderCell.Value = "Defence"
                        Me.DataGridViewpesman.Columns(6).HeaderCell.Value = "Balance"
                        Me.DataGridViewpesman.Columns(7).HeaderCell.Value = "Stamina"
                        Me.DataGridViewpesman.Columns(8).HeaderCell.Value = "Topspeed"
                        Me.DataGridViewpesman.Columns(9).HeaderCell.Value = "Acceleration"
                        Me.DataGridViewpesman.Columns(10).HeaderCell.Value = "Response"
                        Me.DataGridViewpesman.Columns(11).HeaderCell.Value = "Agility"
                        Me.DataGridViewpesman.Columns(12).HeaderCell.Value = "Dribble Accuracy"
                        Me.DataGridViewpesman.Columns(13).HeaderCell.Value = "Dribble Speed"
                        Me.DataGridViewpesman.Columns(14).HeaderCell.Value = "S.P. Accuracy"
                        Me.DataGridViewpesman.Columns(15).HeaderCell.Value = "S.P. Speed"
                        Me.DataGridViewpesman.Columns(16).HeaderCell.Value = "L.P. Accuracy"
                        Me.DataGridViewpesman.Columns(17).HeaderCell.Value = "L.P. Speed"
                        Me.DataGridViewpesman.Columns(18).HeaderCell.Value = "Shot Accuracy"
                        Me.DataGridViewpesman.Columns(19).HeaderCell.Value = "Shot Power"
                        Me.DataGridViewpesman.Columns(20).HeaderCell.Value = "Shot Technique"
                        Me.DataGridViewpesman.Columns(21).HeaderCell.Value = "F.K. Accuracy"
                        Me.DataGridViewpesman.Columns(22).HeaderCell.Value = "Curling"
                        Me.DataGridViewpesman.Columns(23).HeaderCell.Value = "Header"
                        Me.DataGridViewpesman.Columns(24).HeaderCell.Value = "Jump"
                        Me.DataGridViewpesman.Columns(25).HeaderCell.Value = "T.W. Ability"
                        Me.DataGridViewpesman.Columns(26).HeaderCell.Value = "Technique"
                        Me.DataGridViewpesman.Columns(27).HeaderCell.Value = "Aggression"
                        Me.DataGridViewpesman.Columns(28).HeaderCell.Value = "Mentality"
                        Me.DataGridViewpesman.Columns(29).HeaderCell.Value = "G.K. Skill"
                        Me.DataGridViewpesman.Columns(30).HeaderCell.Value = "Grow"
                        Me.DataGridViewpesman.Columns(31).HeaderCell.Value = "Height"
                        Me.DataGridViewpesman.Columns(32).HeaderCell.Value = "Country"
                        Me.DataGridViewpesman.Columns(33).HeaderCell.Value = "Age"
                End Select

                ' Column 0 gets the plain row index and column 3 the player ID. Both are written
                ' before the sort, so after sorting each row still carries its original position
                ' and its ID.
                For k = 0 To 5000 - 1 + Formpes.gamedata.noofnewman
                    DataGridViewpesman(0, k).Value = k
                    ' IDs follow two ranges. Fixed players take 1 to 5000, where row k gets k + 1,
                    ' and extra players count up from &H7000.
                    If k < 5000 Then
                        DataGridViewpesman(3, k).Value = k + 1
                    Else
                        ' Example: row 5002 is the third extra player and gets &H7000 + 2 = 28674.
                        DataGridViewpesman(3, k).Value = &H7000 + k - 5000
                    End If
                Next

                ' Copies the fixed players field by field, so oldman must hold at least 5000
                ' entries, with index j shown in row j.
                For j = 0 To 5000 - 1
                    DataGridViewpesman(1, j).Value = Formpes.gamedata.oldman(j).name
                    DataGridViewpesman(4, j).Value = Formpes.gamedata.oldman(j).attack
                    DataGridViewpesman(5, j).Value = Formpes.gamedata.oldman(j).defence
                    DataGridViewpesman(6, j).Value = Formpes.gamedata.oldman(j).balance
                    DataGridViewpesman(7, j).Value = Formpes.gamedata.oldman(j).stamina
                    DataGridViewpesman(8, j).Value = Formpes.gamedata.oldman(j).topspeed
                    DataGridViewpesman(9, j).Value = Formpes.gamedata.oldman(j).acceleration
                    DataGridViewpesman(10, j).Value = Formpes.gamedata.oldman(j).response
                    DataGridViewpesman(11, j).Value = Formpes.gamedata.oldman(j).agility
                    DataGridViewpesman(12, j).Value = Formpes.gamedata.oldman(j).dribble_accuracy
                    DataGridViewpesman(13, j).Value = Formpes.gamedata.oldman(j).dribble_speed
                    DataGridViewpesman(14, j).Value = Formpes.gamedata.oldman(j).short_pass_accuracy
                    DataGridViewpesman(15, j).Value = Formpes.gamedata.oldman(j).short_pass_speed
                    DataGridViewpesman(16, j).Value = Formpes.gamedata.oldman(j).long_pass_accuracy
                    DataGridViewpesman(17, j).Value = Formpes.gamedata.oldman(j).long_pass_speed
                    DataGridViewpesman(18, j).Value = Formpes.gamedata.oldman(j).shot_accuracy
                    DataGridViewpesman(19, j).Value = Formpes.gamedata.oldman(j).shot_power
                    DataGridViewpesman(20, j).Value = Formpes.gamedata.oldman(j).shot_technique
                    DataGridViewpesman(21, j).Value = Formpes.gamedata.oldman(j).free_kick_accuracy
                    DataGridViewpesman(22, j).Value = Formpes.gamedata.oldman(j).curling
                    DataGridViewpesman(23, j).Value = Formpes.gamedata.oldman(j).header
                    DataGridViewpesman(24, j).Value = Formpes.gamedata.oldman(j).jump
                    DataGridViewpesman(25, j).Value = Formpes.gamedata.oldman(j).team_work_ability
                    DataGridViewpesman(26, j).Value = Formpes.gamedata.oldman(j).technique
                    DataGridViewpesman(27, j).Value = Formpes.gamedata.oldman(j).aggression
                    DataGridViewpesman(28, j).Value = Formpes.gamedata.oldman(j).mentality
                    DataGridViewpesman(29, j).Value = Formpes.gamedata.oldman(j).goal_keeping_skill
                    DataGridViewpesman(30, j).Value = Formpes.gamedata.oldman(j).grow
                    DataGridViewpesman(31, j).Value = Formpes.gamedata.oldman(j).height
                    ' The country code stored in the player record indexes the name table for the
                    ' current language. With any other language the country cell is left empty.
                    Select Case Formpes.gamedata.language
                        Case "Chinese"
                            DataGridViewpesman(32, j).Value = Formpes.gamedata.nameofcountry_cn(Formpes.gamedata.oldman(j).country)
                        Case "English"
                            DataGridViewpesman(32, j).Value = Formpes.gamedata.nameofcountry_en(Formpes.gamedata.oldman(j).country)
                    End Select
                    DataGridViewpesman(33, j).Value = Formpes.gamedata.oldman(j).age
                Next


                ' Extra players go into rows 5000 + n, in the same column order as the fixed
                ' players. When noofnewman is 0 the loop body never runs and the grid ends at row
                ' 4999.
                For n = 0 To Formpes.gamedata.noofnewman - 1
                    DataGridViewpesman(1, 5000 + n).Value = Formpes.gamedata.newman(n).name
                    DataGridViewpesman(4, 5000 + n).Value = Formpes.gamedata.newman(n).attack

                    DataGridViewpesman(5, 5000 + n).Value = Formpes.gamedata.newman(n).defence
                    DataGridViewpesman(6, 5000 + n).Value = Formpes.gamedata.newman(n).balance
                    DataGridViewpesman(7, 5000 + n).Value = Formpes.gamedata.newman(n).stamina
                    DataGridViewpesman(8, 5000 + n).Value = Formpes.gamedata.newman(n).topspeed
                    DataGridViewpesman(9, 5000 + n).Value = Formpes.gamedata.newman(n).acceleration
                    DataGridViewpesman(10, 5000 + n).Value = Formpes.gamedata.newman(n).response
                    DataGridViewpesman(11, 5000 + n).Value = Formpes.gamedata.newman(n).agility
                    DataGridViewpesman(12, 5000 + n).Value = Formpes.gamedata.newman(n).dribble_accuracy
                    DataGridViewpesman(13, 5000 + n).Value = Formpes.gamedata.newman(n).dribble_speed
                    DataGridViewpesman(14, 5000 + n).Value = Formpes.gamedata.newman(n).short_pass_accuracy
                    DataGridViewpesman(15, 5000 + n).Value = Formpes.gamedata.newman(n).short_pass_speed
                    DataGridViewpesman(16, 5000 + n).Value = Formpes.gamedata.newman(n).long_pass_accuracy
                    DataGridViewpesman(17, 5000 + n).Value = Formpes.gamedata.newman(n).long_pass_speed
                    DataGridViewpesman(18, 5000 + n).Value = Formpes.gamedata.newman(n).shot_accuracy
                    DataGridViewpesman(19, 5000 + n).Value = Formpes.gamedata.newman(n).shot_power
                    DataGridViewpesman(20, 5000 + n).Value = Formpes.gamedata.newman(n).shot_technique
                    DataGridViewpesman(21, 5000 + n).Value = Formpes.gamedata.newman(n).free_kick_accuracy
                    DataGridViewpesman(22, 5000 + n).Value = Formpes.gamedata.newman(n).curling
                    DataGridViewpesman(23, 5000 + n).Value = Formpes.gamedata.newman(n).header
                    DataGridViewpesman(24, 5000 + n).Value = Formpes.gamedata.newman(n).jump
                    DataGridViewpesman(25, 5000 + n).Value = Formpes.gamedata.newman(n).team_work_ability
                    DataGridViewpesman(26, 5000 + n).Value = Formpes.gamedata.newman(n).technique
                    DataGridViewpesman(27, 5000 + n).Value = Formpes.gamedata.newman(n).aggression
                    DataGridViewpesman(28, 5000 + n).Value = Formpes.gamedata.newman(n).mentality
                    DataGridViewpesman(29, 5000 + n).Value = Formpes.gamedata.newman(n).goal_keeping_skill
                    DataGridViewpesman(30, 5000 + n).Value = Formpes.gamedata.newman(n).grow
                    DataGridViewpesman(31, 5000 + n).Value = Formpes.gamedata.newman(n).height
                    Select Case Formpes.gamedata.language
                        Case "Chinese"
                            DataGridViewpesman(32, 5000 + n).Value = Formpes.gamedata.nameofcountry_cn(Formpes.gamedata.newman(n).country)
                        Case "English"
                            DataGridViewpesman(32, 5000 + n).Value = Formpes.gamedata.nameofcountry_en(Formpes.gamedata.newman(n).country)
                    End Select
                    DataGridViewpesman(33, 5000 + n).Value = Formpes.gamedata.newman(n).age
                Next


                ' Row 0 is deselected first, so it ends up selected only if its own ID appears in
                ' the list below.
                Me.DataGridViewpesman.Rows(0).Selected = False
                For l = 0 To Formpes.gamedata.userow1_count - 1 '先前读q的首行
                    ' Turns each stored ID back into a row using the same two ranges as column 3.
                    ' An ID from 1 up to &H6FFF selects row ID - 1, and an ID at or above &H7000
                    ' selects row ID - &H7000 + 5000. Example: 42 selects row 41 and &H7003
                    ' selects row 5003. An ID of 0 or below matches neither test and selects
                    ' nothing.
                    If Formpes.gamedata.userow1_id(l) < &H7000 And Formpes.gamedata.userow1_id(l) > 0 Then
                        Me.DataGridViewpesman.Rows(Formpes.gamedata.userow1_id(l) - 1).Selected = True '默认行的选择状态 = yes
                    ElseIf Formpes.gamedata.userow1_id(l) >= &H7000 Then
                        Me.DataGridViewpesman.Rows(Formpes.gamedata.userow1_id(l) - &H7000 + 5000).Selected = True '默认行的选择状态 = yes
                    End If
                Next

                ' Writes the hidden sort key from the selection just made: 0 marks a selected row
                ' and -1 marks any other. It must run after the selection loop, because the key is
                ' read from each row's Selected state.
                For o = 0 To Me.DataGridViewpesman.Rows.Count - 1
                    If Me.DataGridViewpesman.Rows(o).Selected = True Then
                        Me.DataGridViewpesman(2, o).Value = 0
                    Else
                        Me.DataGridViewpesman(2, o).Value = -1
                    End If
                Next
                ' A descending sort on column 2 places every row keyed 0 above every row keyed -1,
                ' so the selected players are listed first. Each row moves with its cells, so
                ' columns 0 and 3 still identify the player after the move.
                Me.DataGridViewpesman.Sort(Me.DataGridViewpesman.Columns(2), System.ComponentModel.ListSortDirection.Descending)
            ' The pes2008 choices use one fixed block of 5160 players with no extra-player rows.
            ' Each ID is read from the player record rather than computed from the row.
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                Me.DataGridViewpesman.RowCount = 5160
                ' The first 30 columns match the older games. Columns 30 to 33 add fitness, weak
                ' foot accuracy, weak foot frequency and consistancy, which moves grow, height,
                ' country and age to columns 34 to 37.
                Me.DataGridViewpesman.ColumnCount = 38
                ' The index and name columns are narrower than in the older games, and every data
                ' column from 3 to 37 is 50 pixels wide.
                Me.DataGridViewpesman.Columns(0).Width = 30
                Me.DataGridViewpesman.Columns(1).Width = 100
                Me.DataGridViewpesman.Columns(2).Visible = False
                Me.DataGridViewpesman.Columns(3).Width = 50
                Me.DataGridViewpesman.Columns(4).Width = 50
                Me.DataGridViewpesman.Columns(5).Width = 50
                Me.DataGridViewpesman.Columns(6).Width = 50
                Me.DataGridViewpesman.Columns(7).Width = 50
                Me.DataGridViewpesman.Columns(8).Width = 50
                Me.DataGridViewpesman.Columns(9).Width = 50
                Me.DataGridViewpesman.Columns(10).Width = 50
                Me.DataGridViewpesman.Columns(11).Width = 50
                Me.DataGridViewpesman.Columns(12).Width = 50
                Me.DataGridViewpesman.Columns(13).Width = 50
                Me.DataGridViewpesman.Columns(14).Width = 50
                Me.DataGridViewpesman.Columns(15).Width = 50
                Me.DataGridViewpesman.Columns(16).Width = 50
                Me.DataGridViewpesman.Columns(17).Width = 50
                Me.DataGridViewpesman.Columns(18).Width = 50
                Me.DataGridViewpesman.Columns(19).Width = 50
                Me.DataGridViewpesman.Columns(20).Width = 50
                Me.DataGridViewpesman.Columns(21).Width = 50
                Me.DataGridViewpesman.Columns(22).Width = 50
                Me.DataGridViewpesman.Columns(23).Width = 50
                Me.DataGridViewpesman.Columns(24).Width = 50
                Me.DataGridViewpesman.Columns(25).Width = 50
                Me.DataGridViewpesman.Columns(26).Width = 50
                Me.DataGridViewpesman.Columns(27).Width = 50
                Me.DataGridViewpesman.Columns(28).Width = 50
                Me.DataGridViewpesman.Columns(29).Width = 50
                Me.DataGridViewpesman.Columns(30).Width = 50
                Me.DataGridViewpesman.Columns(31).Width = 50
                Me.DataGridViewpesman.Columns(32).Width = 50
                Me.DataGridViewpesman.Columns(33).Width = 50
                Me.DataGridViewpesman.Columns(34).Width = 50
                Me.DataGridViewpesman.Columns(35).Width = 50
                Me.DataGridViewpesman.Columns(36).Width = 50
                Me.DataGridViewpesman.Columns(37).Width = 50



                ' As in the older games, only the export item keeps this text; the edit item's
                ' label is set again in the header block that follows.
                Select Case Formpes.gamedata.language
                    Case "Chinese"
                        ML能力修改ToolStripMenuItem.Text = "ML能力修改"
                        导出ML能力ToolStripMenuItem.Text = "导出ML能力"
                    Case "English"
                        ML能力修改ToolStripMenuItem.Text = "Edit ML Ability"
                        导出ML能力ToolStripMenuItem.Text = "Object Of Export"
                End Select



                Me.Text = game_choice
                ' Headers for columns 0 to 29 match the older games; columns 30 to 37 follow the
                ' wider pes2008 layout. Any language other than Chinese or English leaves all
                ' headers at their defaults.
                Select Case Formpes.gamedata.language

                    Case "Chinese"
                        ML能力修改ToolStripMenuItem.Text = "能力修改"
                        Me.DataGridViewpesman.Columns(0).HeaderCell.Value = "序号"
                        Me.DataGridViewpesman.Columns(1).HeaderCell.Value = "球员"
                        Me.DataGridViewpesman.Columns(3).HeaderCell.Value = "ID"
                        Me.DataGridViewpesman.Columns(4).HeaderCell.Value = "攻击"
                        Me.DataGridViewpesman.Columns(5).HeaderCell.Value = "防守"
                        Me.DataGridViewpesman.Columns(6).HeaderCell.Value = "平衡"
                        Me.DataGridViewpesman.Columns(7).HeaderCell.Value = "体力"
                        Me.DataGridViewpesman.Columns(8).HeaderCell.Value = "极限速度"
                        Me.DataGridViewpesman.Columns(9).HeaderCell.Value = "启动速度"
                        Me.DataGridViewpesman.Columns(10).HeaderCell.Value = "反应"
                        Me.DataGridViewpesman.Columns(11).HeaderCell.Value = "敏捷"
                        Me.DataGridViewpesman.Columns(12).HeaderCell.Value = "带球精度"
                        Me.DataGridViewpesman.Columns(13).HeaderCell.Value = "带球速度"
                        Me.DataGridViewpesman.Columns(14).HeaderCell.Value = "短传精度"
                        Me.DataGridViewpesman.Columns(15).HeaderCell.Value = "短传速度"
                        Me.DataGridViewpesman.Columns(16).HeaderCell.Value = "长传精度"
                        Me.DataGridViewpesman.Columns(17).HeaderCell.Value = "长传速度"
                        Me.DataGridViewpesman.Columns(18).HeaderCell.Value = "射门精度"
                        Me.DataGridViewpesman.Columns(19).HeaderCell.Value = "射门力量"
                        Me.DataGridViewpesman.Columns(20).HeaderCell.Value = "射门技巧"
                        Me.DataGridViewpesman.Columns(21).HeaderCell.Value = "任意球精度"
                        Me.DataGridViewpesman.Columns(22).HeaderCell.Value = "弧度"
                        Me.DataGridViewpesman.Columns(23).HeaderCell.Value = "头球"
                        Me.DataGridViewpesman.Columns(24).HeaderCell.Value = "弹跳"
                        Me.DataGridViewpesman.Columns(25).HeaderCell.Value = "配合"
                        Me.DataGridViewpesman.Columns(26).HeaderCell.Value = "技术"
                        Me.DataGridViewpesman.Columns(27).HeaderCell.Value = "侵略"
                        Me.DataGridViewpesman.Columns(28).HeaderCell.Value = "心理素质"
                        Me.DataGridViewpesman.Columns(29).HeaderCell.Value = "门将"
                        Me.DataGridViewpesman.Columns(30).HeaderCell.Value = "适应能力"
                        Me.DataGridViewpesman.Columns(31).HeaderCell.Value = "非惯用脚精度"
                        Me.DataGridViewpesman.Columns(32).HeaderCell.Value = "非惯用脚频度"
                        Me.DataGridViewpesman.Columns(33).HeaderCell.Value = "受伤耐性"
                        Me.DataGridViewpesman.Columns(34).HeaderCell.Value = "成长曲线"

                        Me.DataGridViewpesman.Columns(35).HeaderCell.Value = "身高"
                        Me.DataGridViewpesman.Columns(36).HeaderCell.Value = "国籍"
                        Me.DataGridViewpesman.Columns(37).HeaderCell.Value = "年龄"
                    Case "English"
                        ML能力修改ToolStripMenuItem.Text = "Modify Ability"
                        Me.DataGridViewpesman.Columns(0).HeaderCell.Value = "Number"
                        Me.DataGridViewpesman.Columns(1).HeaderCell.Value = "Player"
                        Me.DataGridViewpesman.Columns(3).HeaderCell.Value = "ID"
                        Me.DataGridViewpesman.Columns(4).HeaderCell.Value = "Attack"
                        Me.DataGridViewpesman.Columns(5).HeaderCell.Value = "Defence"
                        Me.DataGridViewpesman.Columns(6).HeaderCell.Value = "Balance"
                        Me.DataGridViewpesman.Columns(7).HeaderCell.Value = "Stamina"
                        Me.DataGridViewpesman.Columns(8).HeaderCell.Value = "Topspeed"
                        Me.DataGridViewpesman.Columns(9).HeaderCell.Value = "Acceleration"
                        Me.DataGridViewpesman.Columns(10).HeaderCell.Value = "Response"
                        Me.DataGridViewpesman.Columns(11).HeaderCell.Value = "Agility"
                        Me.DataGridViewpesman.Columns(12).HeaderCell.Value = "Dribble Accuracy"
                        Me.DataGridViewpesman.Columns(13).HeaderCell.Value = "Dribble Speed"
                        Me.DataGridViewpesman.Columns(14).HeaderCell.Value = "S.P. Accuracy"
                        Me.DataGridViewpesman.Columns(15).HeaderCell.Value = "S.P. Speed"
                        Me.DataGridViewpesman.Columns(16).HeaderCell.Value = "L.P. Accuracy"
                        Me.DataGridViewpesman.Columns(17).HeaderCell.Value = "L.P. Speed"
                        Me.DataGridViewpesman.Columns(18).HeaderCell.Value = "Shot Accuracy"
                        Me.DataGridViewpesman.Columns(19).HeaderCell.Value = "Shot Power"
                        Me.DataGridViewpesman.Columns(20).HeaderCell.Value = "Shot Technique"
                        Me.DataGridViewpesman.Columns(21).HeaderCell.Value = "F.K. Accuracy"
                        Me.DataGridViewpesman.Columns(22).HeaderCell.Value = "Curling"
                        Me.DataGridViewpesman.Columns(23).HeaderCell.Value = "Header"
                        Me.DataGridViewpesman.Columns(24).HeaderCell.Value = "Jump"
                        Me.DataGridViewpesman.Columns(25).HeaderCell.Value = "T.W. Ability"
                        Me.DataGridViewpesman.Columns(26).HeaderCell.Value = "Technique"
                        Me.DataGridViewpesman.Columns(27).HeaderCell.Value = "Aggression"
                        Me.DataGridViewpesman.Columns(28).HeaderCell.Value = "Mentality"
                        Me.DataGridViewpesman.Columns(29).HeaderCell.Value = "G.K. Skill"
                        Me.DataGridViewpesman.Columns(30).HeaderCell.Value = "Fitness"
                        Me.DataGridViewpesman.Columns(31).HeaderCell.Value = "W.F accuracy"
                        Me.DataGridViewpesman.Columns(32).HeaderCell.Value = "W.F frequency"
                        Me.DataGridViewpesman.Columns(33).HeaderCell.Value = "Consistancy"
                        Me.DataGridViewpesman.Columns(34).HeaderCell.Value = "Grow"
                        Me.DataGridViewpesman.Columns(35).HeaderCell.Value = "Height"
                        Me.DataGridViewpesman.Columns(36).HeaderCell.Value = "Country"
                        Me.DataGridViewpesman.Columns(37).HeaderCell.Value = "Age"
                End Select
                ' Copies all 5160 records in index order, so oldman must hold at least 5160
                ' entries and row i always shows oldman(i).
                For i = 0 To 5160 - 1
                    DataGridViewpesman(0, i).Value = i
                    DataGridViewpesman(1, i).Value = Formpes.gamedata.oldman(i).name
                    ' Unlike the older games, column 3 shows the id stored in the record, so the
                    ' IDs need not follow the row order.
                    DataGridViewpesman(3, i).Value = Formpes.gamedata.oldman(i).id
                    DataGridViewpesman(4, i).Value = Formpes.gamedata.oldman(i).attack
                    DataGridViewpesman(5, i).Value = Formpes.gamedata.oldman(i).defence
                    DataGridViewpesman(6, i).Value = Formpes.gamedata.oldman(i).balance
                    DataGridViewpesman(7, i).Value = Formpes.gamedata.oldman(i).stamina
                    DataGridViewpesman(8, i).Value = Formpes.gamedata.oldman(i).topspeed
                    DataGridViewpesman(9, i).Value = Formpes.gamedata.oldman(i).acceleration
                    DataGridViewpesman(10, i).Value = Formpes.gamedata.oldman(i).response
                    DataGridViewpesman(11, i).Value = Formpes.gamedata.oldman(i).agility
                    DataGridViewpesman(12, i).Value = Formpes.gamedata.oldman(i).dribble_accuracy
                    DataGridViewpesman(13, i).Value = Formpes.gamedata.oldman(i).dribble_speed
                    DataGridViewpesman(14, i).Value = Formpes.gamedata.oldman(i).short_pass_accuracy
                    DataGridViewpesman(15, i).Value = Formpes.gamedata.oldman(i).short_pass_speed
                    DataGridViewpesman(16, i).Value = Formpes.gamedata.oldman(i).long_pass_accuracy
                    DataGridViewpesman(17, i).Value = Formpes.gamedata.oldman(i).long_pass_speed
                    DataGridViewpesman(18, i).Value = Formpes.gamedata.oldman(i).shot_accuracy
                    DataGridViewpesman(19, i).Value = Formpes.gamedata.oldman(i).shot_power
                    DataGridViewpesman(20, i).Value = Formpes.gamedata.oldman(i).shot_technique
                    DataGridViewpesman(21, i).Value = Formpes.gamedata.oldman(i).free_kick_accuracy
                    DataGridViewpesman(22, i).Value = Formpes.gamedata.oldman(i).curling
                    DataGridViewpesman(23, i).Value = Formpes.gamedata.oldman(i).header
                    DataGridViewpesman(24, i).Value = Formpes.gamedata.oldman(i).jump
                    DataGridViewpesman(25, i).Value = Formpes.gamedata.oldman(i).team_work_ability
                    DataGridViewpesman(26, i).Value = Formpes.gamedata.oldman(i).technique
                    DataGridViewpesman(27, i).Value = Formpes.gamedata.oldman(i).aggression
                    DataGridViewpesman(28, i).Value = Formpes.gamedata.oldman(i).mentality
                    DataGridViewpesman(29, i).Value = Formpes.gamedata.oldman(i).goal_keeping_skill
                    ' The four fields only this layout shows are written here, between goal
                    ' keeping and grow. This matches the header order set above.
                    DataGridViewpesman(30, i).Value = Formpes.gamedata.oldman(i).fitness
                    DataGridViewpesman(31, i).Value = Formpes.gamedata.oldman(i).weak_foot_accuracy
                    DataGridViewpesman(32, i).Value = Formpes.gamedata.oldman(i).weak_foot_frequency
                    DataGridViewpesman(33, i).Value = Formpes.gamedata.oldman(i).consistancy
                    DataGridViewpesman(34, i).Value = Formpes.gamedata.oldman(i).grow
                    DataGridViewpesman(35, i).Value = Formpes.gamedata.oldman(i).height
                    ' Same country lookup as the older games, moved to column 36. With a language
                    ' other than Chinese or English the cell stays empty.
                    Select Case Formpes.gamedata.language
                        Case "Chinese"
                            DataGridViewpesman(36, i).Value = Formpes.gamedata.nameofcountry_cn(Formpes.gamedata.oldman(i).country)
                        Case "English"
                            DataGridViewpesman(36, i).Value = Formpes.gamedata.nameofcountry_en(Formpes.gamedata.oldman(i).country)
                    End Select
                    DataGridViewpesman(37, i).Value = Formpes.gamedata.oldman(i).age
                Next

                ' Row 0 is cleared first, so it ends up selected only when its ID is listed.
                Me.DataGridViewpesman.Rows(0).Selected = False
                ' Here gamedata.id converts each stored ID straight to a row index with no range
                ' test. Every result must therefore lie between 0 and 5159, or the Rows lookup
                ' throws.
                For j = 0 To Formpes.gamedata.userow1_count - 1 '先前读q的首行
                    Me.DataGridViewpesman.Rows(Formpes.gamedata.id(Formpes.gamedata.userow1_id(j))).Selected = True '默认行的选择状态 = yes
                Next

                id = Formpes.gamedata.id(Formpes.gamedata.userow1_id(0))
                ' Same sort key as the older games: 0 for selected rows and -1 for the rest. The
                ' descending sort that follows then lists the selected players first.
                For k = 0 To Me.DataGridViewpesman.Rows.Count - 1
                    If Me.DataGridViewpesman.Rows(k).Selected = True Then
                        Me.DataGridViewpesman(2, k).Value = 0
                    Else
                        Me.DataGridViewpesman(2, k).Value = -1
                    End If
                Next
                Me.DataGridViewpesman.Sort(Me.DataGridViewpesman.Columns(2), System.ComponentModel.ListSortDirection.Descending)
        End Select

    End Sub
End Class
