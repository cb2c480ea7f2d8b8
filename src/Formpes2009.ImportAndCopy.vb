' Implements several editor menu commands: importing a whole player block from a separate file
' into the loaded save buffer, selecting all items in a list view, opening the search dialog,
' opening help text files, and copying selected players into copy buffers. Import and copy branch
' on game_choice. For pes2009 they use 216-byte records starting at offset 288 of a.savefile_byte,
' and for pes2010 220-byte records starting at offset 416 of a.savefile2_byte. The pes2009 import
' fills a.man and the reverse lookup a.id, and the pes2009 copy uses a.id to turn a listed player
' ID back into a record index. State is shared through the object a, whose language field picks
' the message text.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    Private Sub 导入全体球员ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导入全体球员ToolStripMenuItem.Click
        openfiledialog.FileName = "" ' clear filename,let user choose a new file every click
        openfiledialog.Filter = "存档文件(2010EDIT.ovr,2010EDIT.all)|2010EDIT.ovr;2010EDIT.all|所有文件(*.*)|*.*"
        openfiledialog.ShowDialog()
        ' Because the name was cleared first, a cancelled dialog leaves FileName empty, and the
        ' handler returns before any buffer is touched.
        If openfiledialog.FileName = "" Then Exit Sub
        ' The whole chosen file is held in a.Leading_in_byte. If game_choice matches neither case,
        ' nothing more happens and the save buffers stay unchanged.
        a.Leading_in_byte = My.Computer.FileSystem.ReadAllBytes(openfiledialog.FileName)
        Select Case game_choice

            Case "pes2009"
                Dim i_uint32 As UInt32
                ' Copies 1438129 bytes, 0 through 1438128 inclusive, to offset 288. A shorter file
                ' is not imported.
                If a.Leading_in_byte.Length < 1438129 Then Exit Sub
                For i_uint32 = 0 To 1438128 Step 1
                    a.savefile_byte(288 + i_uint32) = a.Leading_in_byte(i_uint32)
                Next
                Dim i_int16, j_int16, k_int16 As Int16
                ' Decodes each record from the save buffer just filled, not from Leading_in_byte.
                ' Record i starts at 288 + i*216, so record 2 starts at 720.
                For i_int16 = 0 To 6658 Step 1
                    ' The player ID is the record's first four bytes, read little-endian by
                    ' weighting them 1, 256, 65536 and 16777216.
                    a.man(i_int16).id = CUInt((Convert.ToInt32(a.savefile_byte(288 + (i_int16 * 216))) + (Convert.ToInt32(a.savefile_byte(289 + (i_int16 * 216))) * 256) + (Convert.ToInt32(a.savefile_byte(290 + (i_int16 * 216))) * 65536) + (Convert.ToInt32(a.savefile_byte(291 + (i_int16 * 216))) * 16777216)))
                    ' Builds the reverse map from player ID to record index that the copy command
                    ' uses. If two records share an ID, the later index wins.
                    a.id(a.man(i_int16).id) = CUInt(i_int16)

                    ' The name is the 48 bytes at record offset 50 (338 - 288). GetString decodes
                    ' all of them, so trailing zero bytes stay in the string as NUL characters.
                    a.man(i_int16).name_byte = New Byte(47) {}
                    For j_int16 = 0 To 47 Step 1
                        a.man(i_int16).name_byte(j_int16) = a.savefile_byte(338 + (i_int16 * 216) + j_int16)
                    Next
                    a.man(i_int16).name = System.Text.Encoding.UTF8.GetString(a.man(i_int16).name_byte)

                    ' The back name is 16 bytes at record offset 96, decoded the same way as the
                    ' name.
                    a.man(i_int16).backname_byte = New Byte(15) {}
                    For k_int16 = 0 To 15 Step 1
                        a.man(i_int16).backname_byte(k_int16) = a.savefile_byte(384 + (i_int16 * 216) + k_int16)
                    Next
                    a.man(i_int16).backname = System.Text.Encoding.UTF8.GetString(a.man(i_int16).backname_byte)


                    ' Bytes at record offsets 118 to 143 each pack a value in the low 7 bits and a
                    ' one-bit flag in the top bit. For example, 0xC5 (197) gives 197 Mod 128 = 69
                    ' and 197 \ 128 = 1.
                    a.man(i_int16).attack1 = a.savefile_byte(406 + (i_int16 * 216))
                    a.man(i_int16).attack = CUInt(CLng(a.man(i_int16).attack1) Mod 128)
                    a.man(i_int16).gk = CUInt(CLng(a.man(i_int16).attack1) \ 128)

                    ' The same 7-bit value and top-bit flag split repeats for every byte through
                    ' offset 431. Only the target fields change.
                    a.man(i_int16).defence1 = CByte(a.savefile_byte(407 + (i_int16 * 216)))
                    a.man(i_int16).defence = CUInt(CLng(a.man(i_int16).defence1) Mod 128)
                    a.man(i_int16).cwp = CUInt(CLng(a.man(i_int16).defence1) \ 128)

                    a.man(i_int16).balance1 = CByte(a.savefile_byte(408 + (i_int16 * 216)))
                    a.man(i_int16).balance = CUInt(CLng(a.man(i_int16).balance1) Mod 128)
                    a.man(i_int16).cb = CUInt(CLng(a.man(i_int16).balance1) \ 128)

                    a.man(i_int16).stamina1 = CByte(a.savefile_byte(409 + (i_int16 * 216)))
                    a.man(i_int16).stamina = CUInt(CLng(a.man(i_int16).stamina1) Mod 128)
                    a.man(i_int16).sb = CUInt(CLng(a.man(i_int16).stamina1) \ 128)


                    a.man(i_int16).topspeed1 = CByte(a.savefile_byte(410 + (i_int16 * 216)))
                    a.man(i_int16).topspeed = CUInt(CLng(a.man(i_int16).topspeed1) Mod 128)
                    a.man(i_int16).dmf = CUInt(CLng(a.man(i_int16).topspeed1) \ 128)

                    a.man(i_int16).acceleration1 = CByte(a.savefile_byte(411 + (i_int16 * 216)))
                    a.man(i_int16).acceleration = CUInt(CLng(a.man(i_int16).acceleration1) Mod 128)
                    a.man(i_int16).wb = CUInt(CLng(a.man(i_int16).acceleration1) \ 128)

                    a.man(i_int16).response1 = CByte(a.savefile_byte(412 + (i_int16 * 216)))
                    a.man(i_int16).response = CUInt(CLng(a.man(i_int16).response1) Mod 128)
                    a.man(i_int16).cmf = CUInt(CLng(a.man(i_int16).response1) \ 128)

                    a.man(i_int16).agility1 = CByte(a.savefile_byte(413 + (i_int16 * 216)))
                    a.man(i_int16).agility = CUInt(CLng(a.man(i_int16).agility1) Mod 128)
                    a.man(i_int16).smf = CUInt(CLng(a.man(i_int16).agility1) \ 128)

                    a.man(i_int16).dribble_accuracy1 = CByte(a.savefile_byte(414 + (i_int16 * 216)))
                    a.man(i_int16).dribble_accuracy = CUInt(CLng(a.man(i_int16).dribble_accuracy1) Mod 128)
                    a.man(i_int16).amf = CUInt(CLng(a.man(i_int16).dribble_accuracy1) \ 128)

                    a.man(i_int16).dribble_speed1 = CByte(a.savefile_byte(415 + (i_int16 * 216)))
                    a.man(i_int16).dribble_speed = CUInt(CLng(a.man(i_int16).dribble_speed1) Mod 128)
                    a.man(i_int16).wf = CUInt(CLng(a.man(i_int16).dribble_speed1) \ 128)

                    a.man(i_int16).short_pass_accuracy1 = CByte(a.savefile_byte(416 + (i_int16 * 216)))
                    a.man(i_int16).short_pass_accuracy = CUInt(CLng(a.man(i_int16).short_pass_accuracy1) Mod 128)
                    a.man(i_int16).ss = CUInt(CLng(a.man(i_int16).short_pass_accuracy1) \ 128)


                    a.man(i_int16).short_pass_speed1 = CByte(a.savefile_byte(417 + (i_int16 * 216)))
                    a.man(i_int16).short_pass_speed = CUInt(CLng(a.man(i_int16).short_pass_speed1) Mod 128)
                    a.man(i_int16).cf = CUInt(CLng(a.man(i_int16).short_pass_speed1) \ 128)

                    a.man(i_int16).long_pass_accuracy1 = CByte(a.savefile_byte(418 + (i_int16 * 216)))
                    a.man(i_int16).long_pass_accuracy = CUInt(CLng(a.man(i_int16).long_pass_accuracy1) Mod 128)
                    a.man(i_int16).Penalties = CUInt(CLng(a.man(i_int16).long_pass_accuracy1) \ 128)

                    a.man(i_int16).long_pass_speed1 = CByte(a.savefile_byte(419 + (i_int16 * 216)))
                    a.man(i_int16).long_pass_speed = CUInt(CLng(a.man(i_int16).long_pass_speed1) Mod 128)
                    a.man(i_int16).Centre = CUInt(CLng(a.man(i_int16).long_pass_speed1) \ 128)


                    a.man(i_int16).shot_accuracy1 = CByte(a.savefile_byte(420 + (i_int16 * 216)))
                    a.man(i_int16).shot_accuracy = CUInt(CLng(a.man(i_int16).shot_accuracy1) Mod 128)
                    a.man(i_int16).Dribbling = CUInt(CLng(a.man(i_int16).shot_accuracy1) \ 128)

                    a.man(i_int16).shot_power1 = CByte(a.savefile_byte(421 + (i_int16 * 216)))
                    a.man(i_int16).shot_power = CUInt(CLng(a.man(i_int16).shot_power1) Mod 128)
                    a.man(i_int16).Tacticaldribbling = CUInt(CLng(a.man(i_int16).shot_power1) \ 128)

                    a.man(i_int16).shot_technique1 = CByte(a.savefile_byte(422 + (i_int16 * 216)))
                    a.man(i_int16).shot_technique = CUInt(CLng(a.man(i_int16).shot_technique1) Mod 128)
                    a.man(i_int16).Positioning = CUInt(CLng(a.man(i_int16).shot_technique1) \ 128)

                    a.man(i_int16).free_kick_accuracy1 = CByte(a.savefile_byte(423 + (i_int16 * 216)))
                    a.man(i_int16).free_kick_accuracy = CUInt(CLng(a.man(i_int16).free_kick_accuracy1) Mod 128)
                    a.man(i_int16).Reaction = CUInt(CLng(a.man(i_int16).free_kick_accuracy1) \ 128)

                    a.man(i_int16).curling1 = CByte(a.savefile_byte(424 + (i_int16 * 216)))
                    a.man(i_int16).curling = CUInt(CLng(a.man(i_int16).curling1) Mod 128)
                    a.man(i_int16).Playmaking = CUInt(CLng(a.man(i_int16).curling1) \ 128)

                    a.man(i_int16).header1 = CByte(a.savefile_byte(425 + (i_int16 * 216)))
                    a.man(i_int16).header = CUInt(CLng(a.man(i_int16).header1) Mod 128)
                    a.man(i_int16).Passing = CUInt(CLng(a.man(i_int16).header1) \ 128)

                    a.man(i_int16).jump1 = CByte(a.savefile_byte(426 + (i_int16 * 216)))
                    a.man(i_int16).jump = CUInt(CLng(a.man(i_int16).jump1) Mod 128)
                    a.man(i_int16).Scoring = CUInt(CLng(a.man(i_int16).jump1) \ 128)

                    a.man(i_int16).team_work_ability1 = CByte(a.savefile_byte(427 + (i_int16 * 216)))
                    a.man(i_int16).team_work_ability = CUInt(CLng(a.man(i_int16).team_work_ability1) Mod 128)
                    a.man(i_int16).Scoring1_1 = CUInt(CLng(a.man(i_int16).team_work_ability1) \ 128)

                    a.man(i_int16).technique1 = CByte(a.savefile_byte(428 + (i_int16 * 216)))
                    a.man(i_int16).technique = CUInt(CLng(a.man(i_int16).technique1) Mod 128)
                    a.man(i_int16).Post_Player = CUInt(CLng(a.man(i_int16).technique1) \ 128)

                    a.man(i_int16).aggression1 = CByte(a.savefile_byte(429 + (i_int16 * 216)))
                    a.man(i_int16).aggression = CUInt(CLng(a.man(i_int16).aggression1) Mod 128)
                    a.man(i_int16).Lines = CUInt(CLng(a.man(i_int16).aggression1) \ 128)

                    a.man(i_int16).mentality1 = CByte(a.savefile_byte(430 + (i_int16 * 216)))
                    a.man(i_int16).mentality = CUInt(CLng(a.man(i_int16).mentality1) Mod 128)
                    a.man(i_int16).Middle_Shooting = CUInt(CLng(a.man(i_int16).mentality1) \ 128)

                    a.man(i_int16).goal_keeping_skill1 = CByte(a.savefile_byte(431 + (i_int16 * 216)))
                    a.man(i_int16).goal_keeping_skill = CUInt(CLng(a.man(i_int16).goal_keeping_skill1) Mod 128)
                    a.man(i_int16).Side = CUInt(CLng(a.man(i_int16).goal_keeping_skill1) \ 128)

                    ' Bytes 432 and 433 are read in reverse order but decoded independently. Each
                    ' one packs three fields into bit groups 0-2, 3-5 and 6-7.
                    a.man(i_int16).fitness_weak_foot_accuracy1 = CByte(a.savefile_byte(433 + (i_int16 * 216)))
                    a.man(i_int16).weak_foot_frequency_consistancy1 = CByte(a.savefile_byte(432 + (i_int16 * 216)))

                    ' This takes the top two bits of byte 433 plus 1, range 1-4.
                    a.man(i_int16).fitness_weak_foot_accuracy2 = CUInt(CLng(a.man(i_int16).fitness_weak_foot_accuracy1) \ 64 + 1)
                    ' Low three bits plus 1, range 1-8. With byte 0x5A (90): 90 Mod 8 = 2, so
                    ' fitness is 3, and (90 Mod 64) \ 8 = 3, so weak_foot_accuracy is 4.
                    a.man(i_int16).fitness = CUInt(CLng(a.man(i_int16).fitness_weak_foot_accuracy1) Mod 8 + 1)
                    a.man(i_int16).weak_foot_accuracy = CUInt((CLng(a.man(i_int16).fitness_weak_foot_accuracy1) Mod 64) \ 8 + 1)

                    ' Byte 432 uses the same bit groups as byte 433. The low three bits go to
                    ' weak_foot_frequency_consistancy2, bits 3-5 go to weak_foot_frequency, and
                    ' the top two bits go to consistancy, each plus 1.
                    a.man(i_int16).weak_foot_frequency_consistancy2 = CUInt(CLng(a.man(i_int16).weak_foot_frequency_consistancy1) Mod 8 + 1)
                    a.man(i_int16).weak_foot_frequency = CUInt((CLng(a.man(i_int16).weak_foot_frequency_consistancy1) Mod 64) \ 8 + 1)
                    a.man(i_int16).consistancy = CUInt(CLng(a.man(i_int16).weak_foot_frequency_consistancy1) \ 64 + 1)


                    a.man(i_int16).specialability1 = CByte(a.savefile_byte(434 + (i_int16 * 216)))
                    a.man(i_int16).specialability2 = CByte(a.savefile_byte(436 + (i_int16 * 216)))

                    ' Each of the eight bits of byte 434 becomes its own 0/1 field, from &H1 up to
                    ' &H80.
                    If (a.man(i_int16).specialability1 And &H1) = &H1 Then a.man(i_int16).Touch_Pass = 1 Else a.man(i_int16).Touch_Pass = 0 'Touch_Pass
                    If (a.man(i_int16).specialability1 And &H2) = &H2 Then a.man(i_int16).Outside = 1 Else a.man(i_int16).Outside = 0 'Outside
                    If (a.man(i_int16).specialability1 And &H4) = &H4 Then a.man(i_int16).Marking = 1 Else a.man(i_int16).Marking = 0 'Marking
                    If (a.man(i_int16).specialability1 And &H8) = &H8 Then a.man(i_int16).Sliding_Tackle = 1 Else a.man(i_int16).Sliding_Tackle = 0 'Sliding_Tackle
                    If (a.man(i_int16).specialability1 And &H10) = &H10 Then a.man(i_int16).Covering = 1 Else a.man(i_int16).Covering = 0 'Covering
                    If (a.man(i_int16).specialability1 And &H20) = &H20 Then a.man(i_int16).D_Line_Control = 1 Else a.man(i_int16).D_Line_Control = 0 'D_Line_Control
                    If (a.man(i_int16).specialability1 And &H40) = &H40 Then a.man(i_int16).Penalty_Stopper = 1 Else a.man(i_int16).Penalty_Stopper = 0 'Penalty_Stopper
                    If (a.man(i_int16).specialability1 And &H80) = &H80 Then a.man(i_int16).Stopper1_1 = 1 Else a.man(i_int16).Stopper1_1 = 0 'Stopper

                    ' Of byte 436 only the top bit is tested. A value of 0x80 or more sets
                    ' Long_Throw.
                    If a.man(i_int16).specialability2 >= CByte(&H80) Then a.man(i_int16).Long_Throw = 1 Else a.man(i_int16).Long_Throw = 0 'Long_Throw

                    ' The growth byte is stored raw, without splitting.
                    a.man(i_int16).grow = CByte(a.savefile_byte(438 + (i_int16 * 216)))

                    a.man(i_int16).height1 = CByte(a.savefile_byte(444 + (i_int16 * 216)))
                    ' Height keeps the low six bits and adds &H94 (148). A byte of 0x1F (31) gives
                    ' 179, and the top two bits are ignored.
                    a.man(i_int16).height = CUInt(CLng(a.man(i_int16).height1) Mod 64 + &H94)
                    a.man(i_int16).weight1 = CByte(a.savefile_byte(445 + (i_int16 * 216)))
                    ' Weight keeps the low seven bits, so 0x80 and above wrap back to 0-127.
                    a.man(i_int16).weight = CUInt(CLng(a.man(i_int16).weight1) Mod 128)

                    ' Country is a two-byte little-endian value at record offsets 212-213.
                    a.man(i_int16).country = CUInt((Convert.ToInt32(a.savefile_byte(500 + (i_int16 * 216))) + (Convert.ToInt32(a.savefile_byte(501 + (i_int16 * 216))) * 256)))

                    a.man(i_int16).age1 = a.savefile_byte(502 + (i_int16 * 216))
                    ' Age keeps the low five bits and adds 15, range 15-46. A byte of 0x0A gives
                    ' 25.
                    a.man(i_int16).age = CUInt(CLng(a.man(i_int16).age1) Mod 32 + 15)

                Next

            Case "pes2010"
                Dim i_uint32 As UInt32
                ' This layout is copied to offset 416 in savefile2_byte. Decoding is then left to
                ' the 2010 open handler. A shorter file is not imported.
                If a.Leading_in_byte.Length < 1794761 Then Exit Sub
                ' Copies bytes 0 through 1794760 of the file to offsets 416 through 1795176 of
                ' savefile2_byte.
                For i_uint32 = 0 To 1794760 Step 1
                    a.savefile2_byte(416 + i_uint32) = a.Leading_in_byte(i_uint32)
                Next
                打开2010edit存档ToolStripMenuItem_Click(Nothing, Nothing)
        End Select

    End Sub
    ''' <summary>
    ''' Selects every item in whichever of the two list views has focus. If neither has focus, or
    ''' the focused list is empty, nothing happens.
    ''' </summary>
    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全选ToolStripMenuItem.Click
        If ListView1.Focused = True Then
            If ListView1.Items.Count > 0 Then
                Dim i_int16, j_int16 As Int16
                For i_int16 = 0 To ListView1.Items.Count - 1 Step 1
                    ListView1.Items(i_int16).Selected = True
                Next
            End If
        ElseIf ListView2.Focused = True Then
            If ListView2.Items.Count > 0 Then
                Dim i_int16, j_int16 As Int16
                For j_int16 = 0 To ListView2.Items.Count - 1 Step 1
                    ListView2.Items(j_int16).Selected = True
                Next
            End If

        End If
    End Sub
    ''' <summary>
    ''' The search dialog opens only after something has been chosen in the edit menu. For pes2009
    ''' that state is a.modifytype1, and for pes2010 it is a.modifytype.
    ''' </summary>
    Private Sub 搜索ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 搜索ToolStripMenuItem.Click
        Select Case game_choice
            Case "pes2009"
                If a.modifytype1 = "" Then
                    Select Case a.language
                        Case "Chinese"
                            MsgBox("未在编辑菜单选择内容", MsgBoxStyle.Critical, "pelvoria games editor")
                        Case Else
                            MsgBox("You have no select at edit menu!", MsgBoxStyle.Critical, "pelvoria games editor")
                    End Select
                    Exit Sub
                End If
                ' Show opens the dialog without blocking, so this handler returns while the dialog
                ' stays open. Both games open the same dialog.
                Dialogpes2009search_save.Show()
            Case "pes2010"
                If a.modifytype = "" Then
                    Select Case a.language
                        Case "Chinese"
                            MsgBox("未在编辑菜单选择内容", MsgBoxStyle.Critical, "pelvoria games editor")
                        Case Else
                            MsgBox("You have no select at edit menu!", MsgBoxStyle.Critical, "pelvoria games editor")
                    End Select
                    Exit Sub
                End If
                Dialogpes2009search_save.Show()
        End Select

    End Sub
    ''' <summary>
    ''' Opens the text file through its shell file association, using a path relative to the
    ''' application's folder.
    ''' </summary>
    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\about.txt")
    End Sub
    Private Sub 使用说明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使用说明ToolStripMenuItem.Click
        ' The help path includes game_choice, so each game has its own readme folder.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\readme\KONAMI\" & game_choice & "\readme.txt")
    End Sub
    Private Sub 更新历史ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更新历史ToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\history.txt")
    End Sub
    ''' <summary>
    ''' Fills the copy buffers from the selected rows of ListView2. This happens only when the
    ''' current edit mode lists players: "all players" or "team players" for pes2009, and "all edit
    ''' players" for pes2010. Other modes, or an empty selection, leave the previous buffers
    ''' unchanged.
    ''' </summary>
    Private Sub 复制ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制ToolStripMenuItem.Click
        Select Case game_choice
            Case "pes2009"
                If a.modifytype1 = "all players" Or a.modifytype1 = "team players" Then
                    If ListView2.SelectedItems.Count > 0 Then
                        ' ReDim without Preserve discards any earlier selection. Both index arrays
                        ' get one slot per selected row.
                        ReDim a.userow1(0 To ListView2.SelectedItems.Count - 1)
                        ReDim a.userow2(0 To ListView2.SelectedItems.Count - 1)
                        Dim i_int16, j_int16 As Int16
                        For i_int16 = 0 To ListView2.SelectedItems.Count - 1 Step 1
                            ' userow1 takes the number in the row's first column, and userow2
                            ' takes the record index that a.id gives for the player ID in the
                            ' third column.
                            a.userow1(i_int16) = CInt(Val(ListView2.SelectedItems(i_int16).SubItems(0).Text))
                            a.userow2(i_int16) = a.id(Val(ListView2.SelectedItems(i_int16).SubItems(2).Text))
                            ' An ID of 0 aborts the whole copy. userow1 and userow2 have already
                            ' been resized and partly filled, but the counts and copy buffers keep
                            ' their earlier contents.
                            If Val(ListView2.SelectedItems(i_int16).SubItems(2).Text) = 0 Then
                                Select Case a.language
                                    Case "Chinese"
                                        MsgBox("请勿选择0 id球员！")
                                    Case Else
                                        MsgBox("Don't select the players whose ID are 0,please!")
                                End Select

                                Exit Sub
                            End If
                        Next
                        a.userow1_count = CUInt(ListView2.SelectedItems.Count)
                        a.userow2_count = CUInt(ListView2.SelectedItems.Count)
                        ReDim a.copyman(0 To (a.userow1_count - 1))
                        ' Each copied player gets 216 byte slots, which matches the pes2009 record
                        ' stride.
                        ReDim a.copyman_byte(0 To (a.userow1_count - 1), 0 To 215)
                        For i_int16 = 0 To (a.userow1_count - 1) Step 1
                            ' Copying starts at byte 4, so the record's four-byte ID is not
                            ' copied, and those slots stay 0 after the ReDim. For record index 10
                            ' the source runs from 288 + 2160 + 4 = 2452 to 2663.
                            For j_int16 = 4 To 215 Step 1
                                a.copyman_byte(i_int16, j_int16) = a.savefile_byte((288) + ((a.userow2(i_int16)) * 216) + j_int16)
                            Next
                            ' Keeps the decoded player fields next to the raw bytes, so the two
                            ' copy buffers share an index.
                            a.copyman(i_int16) = a.man(a.userow2(i_int16))
                        Next
                    End If
                End If
            Case "pes2010"
                If a.modifytype = "all edit players" Then
                    If ListView2.SelectedItems.Count > 0 Then
                        ReDim a.userow1(0 To ListView2.SelectedItems.Count - 1)
                        ReDim a.userow2(0 To ListView2.SelectedItems.Count - 1)
                        Dim i_int16, j_int16 As Int16
                        For i_int16 = 0 To ListView2.SelectedItems.Count - 1 Step 1
                            a.userow1(i_int16) = CInt(Val(ListView2.SelectedItems(i_int16).SubItems(0).Text))
                            ' The pes2010 record index comes from a.player_number, keyed by the ID
                            ' in the third column. The value is converted through its string form
                            ' with Val and CInt.
                            a.userow2(i_int16) = CInt(Val(a.player_number(CUInt(Val(ListView2.SelectedItems(i_int16).SubItems(2).Text))).ToString))
                            If Val(ListView2.SelectedItems(i_int16).SubItems(2).Text) = 0 Then
                                Select Case a.language
                                    Case "Chinese"
                                        MsgBox("请勿选择0 id球员！")
                                    Case Else
                                        MsgBox("Don't select the players whose ID are 0,please!")
                                End Select
                                Exit Sub
                            End If
                        Next
                        a.userow1_count = CUInt(ListView2.SelectedItems.Count)
                        a.userow2_count = CUInt(ListView2.SelectedItems.Count)
                        ReDim a.copyman(0 To (a.userow1_count - 1))
                        ' pes2010 records are 220 bytes, so each copied player gets 220 slots. As
                        ' with pes2009, bytes 0-3 are skipped.
                        ReDim a.copyman_byte(0 To (a.userow1_count - 1), 0 To 219)
                        For i_int16 = 0 To (a.userow1_count - 1) Step 1
                            For j_int16 = 4 To 219 Step 1
                                ' This byte slice is located by userow1, the first-column number,
                                ' times 220. Row 3 reads from 416 + 660 + 4 = 1080 to 1295.
                                a.copyman_byte(i_int16, j_int16) = a.savefile2_byte((416) + ((a.userow1(i_int16)) * 220) + j_int16)
                            Next
                            ' The decoded copy is taken from a.man by userow2, the index found
                            ' through player_number, not by userow1 as the bytes above are.
                            a.copyman(i_int16) = a.man(a.userow2(i_int16))
                        Next
                    End If
                End If
        End Select

    End Sub
End Class
