' Handles the paste menu action and two Master League list views on this form. Paste pairs the
' rows selected in ListView2 with the players already held in a.copyman and a.copyman_byte, by
' position. For each pair it finds the target player slot from the row's ID cell. It then
' overwrites that slot in the raw save buffer and in a.man, keeps the target's own id, and
' refreshes the visible cells. The buffer, record size and base offset come from game_choice. The
' two view handlers set a.modifytype, clear both lists, rebuild the column headers in the current
' language, and fill either ListView2 with every team-member row or ListView1 with every team.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairing is by order: the i-th selected row receives a.copyman(i). The copy buffers must
    ''' already be filled and sized to match the selection before this runs.
    ''' </summary>
    Private Sub 粘贴ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 粘贴ToolStripMenuItem.Click
        Dim i, j As Short
        Select Case game_choice
            Case "pes2009"
                ' In pes2009 the paste only acts in these two list modes of a.modifytype1. In any
                ' other mode the click does nothing.
                If a.modifytype1 = "all players" Or a.modifytype1 = "team players" Then
                    If ListView2.SelectedItems.Count > 0 Then
                        ' Both arrays are sized to the selection. userow1 gets the row's
                        ' first-column number and userow2 gets the player slot index used for
                        ' every write below.
                        ReDim a.userow1(ListView2.SelectedItems.Count - 1)
                        ReDim a.userow2(ListView2.SelectedItems.Count - 1)
                        For i = 0 To ListView2.SelectedItems.Count - 1
                            a.userow1(i) = Val(ListView2.SelectedItems(i).SubItems(0).Text)
                            ' a.id maps the ID shown in column 2 to a slot in a.man. That lookup
                            ' runs before the zero check below.
                            a.userow2(i) = a.id(Val(ListView2.SelectedItems(i).SubItems(2).Text))

                            ' A row with ID 0 aborts the whole paste. Because the exit happens
                            ' inside this first loop, nothing has been written to the buffer,
                            ' a.man or the list yet.
                            If Val(ListView2.SelectedItems(i).SubItems(2).Text) = 0 Then
                                Select Case a.language
                                    Case "Chinese"
                                        MsgBox("请勿选择0 id球员！")
                                    Case Else
                                        MsgBox("Don't select the players whose id are 0,please!")
                                End Select
                                Exit Sub
                            End If
                        Next
                        a.userow1_count = ListView2.SelectedItems.Count
                        a.userow2_count = ListView2.SelectedItems.Count
                        ' The selection count must equal the number of copied players. For
                        ' example, 3 copied and 2 selected shows the message and writes nothing.
                        If a.userow2_count <> a.copyman.Length Then
                            Select Case a.language
                                Case "Chinese"
                                    MsgBox("复制与粘贴的球员数不等。")
                                Case Else
                                    MsgBox("There is no equal in the dimensions between copied and pasted.")
                            End Select
                            Exit Sub
                        End If
                        ' id_old records each target slot's current id before the record is
                        ' overwritten, so the id can be restored afterwards.
                        ReDim a.id_old(CInt(a.userow1_count) - 1)
                        For i = 0 To CInt(a.userow1_count) - 1
                            a.id_old(i) = a.man(a.userow2(i)).id
                            ' The loop starts at 4, so the first four bytes of each 216-byte
                            ' target record in savefile_byte keep their old values. Bytes 4 to 215
                            ' come from the same positions in row i of copyman_byte.
                            For j = 4 To 215
                                ' Offset example: slot 10 with j = 4 gives 288 + 10 * 216 + 4 =
                                ' 2452, and j = 215 gives 2663. Slot 11 therefore starts right
                                ' after slot 10.
                                a.savefile_byte(288 + a.userow2(i) * 216 + j) = a.copyman_byte(i, j)
                            Next
                            ' The whole parsed record is replaced first and the id is put back on
                            ' the next line. The slot keeps its identity and stays consistent with
                            ' the first four bytes left untouched in the buffer.
                            a.man(a.userow2(i)) = a.copyman(i)
                            a.man(a.userow2(i)).id = a.id_old(i)

                            ' The row is addressed through SelectedItems(i).Index. Columns 1 and 3
                            ' to 36 are rewritten from the copied player. Column 2 (ID) is left
                            ' alone because the id was kept.
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(1).Text = a.copyman(i).name
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(3).Text = a.copyman(i).attack
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(4).Text = a.copyman(i).defence
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(5).Text = a.copyman(i).balance
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(6).Text = a.copyman(i).stamina
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(7).Text = a.copyman(i).topspeed
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(8).Text = a.copyman(i).acceleration
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(9).Text = a.copyman(i).response
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(10).Text = a.copyman(i).agility
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(11).Text = a.copyman(i).dribble_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(12).Text = a.copyman(i).dribble_speed
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(13).Text = a.copyman(i).short_pass_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(14).Text = a.copyman(i).short_pass_speed
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(15).Text = a.copyman(i).long_pass_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(16).Text = a.copyman(i).long_pass_speed
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(17).Text = a.copyman(i).shot_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(18).Text = a.copyman(i).shot_power
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(19).Text = a.copyman(i).shot_technique
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(20).Text = a.copyman(i).free_kick_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(21).Text = a.copyman(i).curling
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(22).Text = a.copyman(i).header
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(23).Text = a.copyman(i).jump
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(24).Text = a.copyman(i).team_work_ability
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(25).Text = a.copyman(i).technique
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(26).Text = a.copyman(i).aggression
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(27).Text = a.copyman(i).mentality
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(28).Text = a.copyman(i).goal_keeping_skill
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(29).Text = a.copyman(i).fitness
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(30).Text = a.copyman(i).weak_foot_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(31).Text = a.copyman(i).weak_foot_frequency
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(32).Text = a.copyman(i).consistancy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(33).Text = a.copyman(i).grow
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(34).Text = a.copyman(i).height
                            ' The nation cell is only set for "Chinese" or "English". Any other
                            ' language leaves the old text. The country code is mapped through
                            ' a.nationid to an index into a.nation.
                            Select Case a.language
                                Case "Chinese"
                                    ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(35).Text = a.nation(a.nationid(a.copyman(i).country)).name_cn
                                Case "English"
                                    ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(35).Text = a.nation(a.nationid(a.copyman(i).country)).name_en
                            End Select
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(36).Text = a.copyman(i).age
                        Next

                    End If
                End If
            ' Same flow for pes2010, but gated on a.modifytype being "all edit players". It uses
            ' savefile2_byte with 220-byte records.
            Case "pes2010"
                If a.modifytype = "all edit players" Then
                    If ListView2.SelectedItems.Count > 0 Then
                        ReDim a.userow1(ListView2.SelectedItems.Count - 1)
                        ReDim a.userow2(ListView2.SelectedItems.Count - 1)
                        For i = 0 To ListView2.SelectedItems.Count - 1
                            a.userow1(i) = Val(ListView2.SelectedItems(i).SubItems(0).Text)
                            ' a.player_number is keyed by the ID cell converted to UInteger. The
                            ' value found is turned into text and back into a number to give the
                            ' slot index.
                            a.userow2(i) = Val(a.player_number(CUInt(Val(ListView2.SelectedItems(i).SubItems(2).Text))).ToString)

                            ' As in pes2009, an ID of 0 exits before any data is written.
                            If Val(ListView2.SelectedItems(i).SubItems(2).Text) = 0 Then
                                Select Case a.language
                                    Case "Chinese"
                                        MsgBox("请勿选择0 id球员！")
                                    Case Else
                                        MsgBox("Don't select the players whose id are 0,please!")
                                End Select
                                Exit Sub
                            End If
                        Next
                        a.userow1_count = ListView2.SelectedItems.Count
                        a.userow2_count = ListView2.SelectedItems.Count
                        ' Mismatched counts between selection and copied players stop the paste
                        ' before the buffer is touched.
                        If a.userow2_count <> a.copyman.Length Then
                            Select Case a.language
                                Case "Chinese"
                                    MsgBox("复制与粘贴的球员数不等。")
                                Case Else
                                    MsgBox("There is no equal in the dimensions between copied and pasted.")
                            End Select
                            Exit Sub
                        End If
                        ' The old ids are saved first; below they are written back both to the id
                        ' field and to the first four bytes of lp.
                        ReDim a.id_old(CInt(a.userow1_count) - 1)
                        For i = 0 To CInt(a.userow1_count) - 1
                            a.id_old(i) = a.man(a.userow2(i)).id
                            ' Bytes 4 to 219 of each 220-byte record are copied, so the record's
                            ' first four bytes in savefile2_byte are kept.
                            For j = 4 To 219
                                ' Offset example: slot 10 with j = 4 gives 416 + 10 * 220 + 4 =
                                ' 2620, and j = 219 gives 2835.
                                a.savefile2_byte(416 + a.userow2(i) * 220 + j) = a.copyman_byte(i, j)
                            Next
                            a.man(a.userow2(i)) = a.copyman(i)
                            ' lp is replaced with a cloned array. Its first four bytes are then
                            ' overwritten with the preserved id.
                            a.man(a.userow2(i)).lp = a.copyman(i).lp.Clone()
                            ' The id is split into four little-endian bytes. For 70000: lp(0) =
                            ' 70000 Mod 256 = 112, lp(1) = 4464 \ 256 = 17, lp(2) = (70000 \
                            ' 65536) Mod 256 = 1, lp(3) = 0. Check: 1 * 65536 + 17 * 256 + 112 =
                            ' 70000.
                            a.man(a.userow2(i)).lp(0) = a.id_old(i) Mod 256
                            a.man(a.userow2(i)).lp(1) = (a.id_old(i) Mod 65536) \ 256
                            ' Integer division binds tighter than Mod, so this reads (id \ 65536)
                            ' Mod 256.
                            a.man(a.userow2(i)).lp(2) = a.id_old(i) \ 65536 Mod 256
                            a.man(a.userow2(i)).lp(3) = a.id_old(i) \ 16777216
                            ' The id field is restored as well, keeping it equal to the value
                            ' packed into lp.
                            a.man(a.userow2(i)).id = a.id_old(i)
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(1).Text = a.copyman(i).name
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(3).Text = a.copyman(i).attack
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(4).Text = a.copyman(i).defence
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(5).Text = a.copyman(i).balance
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(6).Text = a.copyman(i).stamina
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(7).Text = a.copyman(i).topspeed
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(8).Text = a.copyman(i).acceleration
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(9).Text = a.copyman(i).response
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(10).Text = a.copyman(i).agility
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(11).Text = a.copyman(i).dribble_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(12).Text = a.copyman(i).dribble_speed
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(13).Text = a.copyman(i).short_pass_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(14).Text = a.copyman(i).short_pass_speed
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(15).Text = a.copyman(i).long_pass_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(16).Text = a.copyman(i).long_pass_speed
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(17).Text = a.copyman(i).shot_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(18).Text = a.copyman(i).shot_power
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(19).Text = a.copyman(i).shot_technique
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(20).Text = a.copyman(i).free_kick_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(21).Text = a.copyman(i).curling
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(22).Text = a.copyman(i).header
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(23).Text = a.copyman(i).jump
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(24).Text = a.copyman(i).team_work_ability
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(25).Text = a.copyman(i).technique
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(26).Text = a.copyman(i).aggression
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(27).Text = a.copyman(i).mentality
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(28).Text = a.copyman(i).goal_keeping_skill
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(29).Text = a.copyman(i).fitness
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(30).Text = a.copyman(i).weak_foot_accuracy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(31).Text = a.copyman(i).weak_foot_frequency
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(32).Text = a.copyman(i).consistancy
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(33).Text = a.copyman(i).grow
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(34).Text = a.copyman(i).height
                            ' As in the pes2009 branch, the nation cell changes only for "Chinese"
                            ' or "English".
                            Select Case a.language
                                Case "Chinese"
                                    ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(35).Text = a.nation(a.nationid(a.copyman(i).country)).name_cn
                                Case "English"
                                    ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(35).Text = a.nation(a.nationid(a.copyman(i).country)).name_en
                            End Select
                            ListView2.Items(ListView2.SelectedItems(i).Index).SubItems(36).Text = a.copyman(i).age
                        Next

                    End If
                End If
        End Select

    End Sub

    Private Sub MLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MLToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Lists every Master League team-member entry with its player and team names resolved. In this
    ''' mode neither paste branch acts: pes2010 needs "all edit players" and pes2009 checks
    ''' a.modifytype1.
    ''' </summary>
    Private Sub 显示全体球员ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示全体球员ToolStripMenuItem1.Click
        Dim i As Short
        a.modifytype = "all ml players"

        ' ListView.Clear removes columns as well as items, so headers are rebuilt on every call.
        ListView1.Clear()
        ListView2.Clear()
        ' If a.language is neither value, no columns are added, though the rows are still filled.
        Select Case a.language
            Case "Chinese"
                ListView2.Columns.Add("", 40)
                ListView2.Columns.Add("球员", 150)
                ListView2.Columns.Add("ID", 80)
                ListView2.Columns.Add("球队", 150)
                ListView2.Columns.Add("号码", 80)
                ListView2.Columns.Add("状态", 80)
                ListView2.Columns.Add("体能", 80)
                ListView2.Columns.Add("疲劳", 80)
                ListView2.Columns.Add("年薪", 80)
                ListView2.Columns.Add("忠诚", 80)
                ListView2.Columns.Add("不满", 80)
            Case "English"
                ListView2.Columns.Add("", 40)
                ListView2.Columns.Add("Player", 150)
                ListView2.Columns.Add("ID", 80)
                ListView2.Columns.Add("Team", 80)
                ListView2.Columns.Add("Number", 80)
                ListView2.Columns.Add("Condition", 80)
                ListView2.Columns.Add("Stamina", 80)
                ListView2.Columns.Add("Fatigue", 80)
                ListView2.Columns.Add("Salary", 120)
                ListView2.Columns.Add("Loyalty", 80)
                ListView2.Columns.Add("Unhappy", 80)
        End Select

        ' BeginUpdate and EndUpdate hold off repainting while the 8160 rows are added.
        ListView2.BeginUpdate()
        ' Rows 0 to 8159 mirror pes2010mlteam_menber by index. Items(i) matches i because the list
        ' was just cleared and one item is added per pass.
        For i = 0 To 8159
            ListView2.Items.Add(CStr(i))
            ' The member id is looked up in mlman_number to find the index into pes2010mlman. An
            ' unknown id gives an empty name cell instead of a failed lookup.
            If a.mlman_number.ContainsKey(a.pes2010mlteam_menber(i).menber_id) Then
                ListView2.Items(i).SubItems.Add(a.pes2010mlman(Val(a.mlman_number(a.pes2010mlteam_menber(i).menber_id).ToString)).name)
            Else
                ListView2.Items(i).SubItems.Add("")
            End If

            ' The raw member id is shown whether or not a name was found.
            ListView2.Items(i).SubItems.Add(a.pes2010mlteam_menber(i).menber_id)

            ' The team name is resolved the same way, through mlteam_number into pes2010mlteam,
            ' with an empty cell for unknown team ids.
            If a.mlteam_number.ContainsKey(a.pes2010mlteam_menber(i).team_id) Then
                ListView2.Items(i).SubItems.Add(a.pes2010mlteam(Val(a.mlteam_number(a.pes2010mlteam_menber(i).team_id).ToString)).name)
            Else
                ListView2.Items(i).SubItems.Add("")
            End If

            ListView2.Items(i).SubItems.Add(a.pes2010mlteam_menber(i).number)
            ListView2.Items(i).SubItems.Add(a.pes2010mlteam_menber(i).condition)
            ListView2.Items(i).SubItems.Add(a.pes2010mlteam_menber(i).stamina)
            ListView2.Items(i).SubItems.Add(a.pes2010mlteam_menber(i).fatigue)
            ListView2.Items(i).SubItems.Add(a.pes2010mlteam_menber(i).salary)
            ListView2.Items(i).SubItems.Add(a.pes2010mlteam_menber(i).loyalty)
            ListView2.Items(i).SubItems.Add(a.pes2010mlteam_menber(i).unhappy)
            ' Two blank subitems follow the eleven headed columns, so each row holds thirteen
            ' subitems.
            ListView2.Items(i).SubItems.Add("")
            ListView2.Items(i).SubItems.Add("")
        Next
        ListView2.EndUpdate()
    End Sub

    ''' <summary>
    ''' Shows every Master League team in ListView1 and leaves ListView2 empty, with a.modifytype
    ''' set to "ml team".
    ''' </summary>
    Private Sub 显示球队ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示球队ToolStripMenuItem1.Click
        Dim i As Short
        a.modifytype = "ml team"

        ListView1.Clear()
        ListView2.Clear()
        ' As in the player view, no headers are added for a language other than these two.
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
        ' Teams 0 to 170 are listed, so pes2010mlteam must hold at least 171 entries. Item i lines
        ' up with team i because the list was cleared first.
        For i = 0 To 170
            ListView1.Items.Add(CStr(i))
            ListView1.Items(i).SubItems.Add(a.pes2010mlteam(i).id)
            ListView1.Items(i).SubItems.Add(a.pes2010mlteam(i).name)
            ' Two blank subitems follow the three headed columns.
            ListView1.Items(i).SubItems.Add("")
            ListView1.Items(i).SubItems.Add("")
        Next
        ListView1.EndUpdate()
    End Sub

End Class
