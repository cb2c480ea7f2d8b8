' Loads a football game's edit save chosen by the user into the shared object a and shows its
' teams in ListView1. For the 2009 format it parses everything here: 6659 player records of 216
' bytes each, each unpacked into 7-bit ratings with a flag in the high bit, then 258 teams with
' their 32-slot member lists, then a second table of 323 team names. Once the data is loaded it
' switches the menus so that only edit-save actions are enabled. For the 2010 format it only backs
' up and reads the file, then hands the buffer to another handler.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless game_choice is "pes2009" or "pes2010". A cancelled dialog or a missing
    ''' file also returns without touching the loaded data.
    ''' </summary>
    Private Sub 打开edit存档ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开edit存档ToolStripMenuItem.Click
        ' i walks player and team indexes up to 6658. num_byte only holds a selection count.
        Dim i, i1, num_byte As Int16
        Select Case game_choice
            Case "pes2009"
                ' Starts the dialog at the game's default save path under My Documents. The second
                ' filter entry allows any other file name.
                openfiledialog.FileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\KONAMI\Pro Evolution Soccer 2009\save\PES2009_EDIT01.bin"
                openfiledialog.Filter = "PES2009_EDIT01.bin|PES2009_EDIT01.bin|*.*|*.*"
                If openfiledialog.ShowDialog = DialogResult.OK Then
                    If My.Computer.FileSystem.FileExists(openfiledialog.FileName) = False Then Exit Sub
                    ' The backup has a fixed name, so each open overwrites the .bak from the
                    ' previous open of the same file.
                    My.Computer.FileSystem.CopyFile(openfiledialog.FileName, openfiledialog.FileName + ".bak", True)
                    ' Every offset read below indexes this array directly. The file must be at
                    ' least 1767415 bytes, because the last byte read is the final abbreviate0
                    ' byte at 1717180+322*156+2. A shorter file raises IndexOutOfRangeException
                    ' partway through loading.
                    a.savefile_byte = My.Computer.FileSystem.ReadAllBytes(openfiledialog.FileName)
                    a.openpesedit = True
                    a.modifytype = ""
                    ListView1.Clear()
                    ListView2.Clear()
                    a.readpes = False
                    a.openpesedit = True
                    ' man holds indexes 0 to 6658, which is 6659 player records. The last record
                    ' starts at 288+6658*216 = 1438416, which ends before the member table at
                    ' 1438848.
                    ReDim a.man(6658)
                    ' a.id is a reverse lookup from player id to record index. It only holds ids
                    ' from 0 to 2097152.
                    ReDim a.id(2097152)
                    For i = 0 To 6658
                        ' The id is read as a 4-byte little-endian value at the start of the
                        ' record. For example, bytes 57, 48, 0, 0 give 57+48*256 = 12345.
                        a.man(i).id = a.savefile_byte(288 + i * 216) + a.savefile_byte(289 + i * 216) * 256 + a.savefile_byte(290 + i * 216) * 65536 + a.savefile_byte(291 + i * 216) * 16777216
                        ' If two records share an id, the later index wins, because each
                        ' assignment overwrites the previous one.
                        a.id(a.man(i).id) = i
                        ReDim a.man(i).name_byte(47)
                        For i1 = 0 To 47
                            a.man(i).name_byte(i1) = a.savefile_byte(338 + i * 216 + i1)
                        Next
                        ' The name is decoded from all 48 bytes. Any zero padding stays in the
                        ' string as NUL characters.
                        a.man(i).name = System.Text.Encoding.UTF8.GetString(a.man(i).name_byte)
                        ReDim a.man(i).backname_byte(15)
                        For i1 = 0 To 15
                            a.man(i).backname_byte(i1) = a.savefile_byte(384 + i * 216 + i1)
                        Next
                        a.man(i).backname = System.Text.Encoding.UTF8.GetString(a.man(i).backname_byte)
                        a.man(i).habitual_foot1 = a.savefile_byte(404 + i * 216)
                        ' Only the lowest bit of this byte is kept. The raw byte is kept in
                        ' habitual_foot1 alongside it.
                        a.man(i).habitual_foot = a.man(i).habitual_foot1 Mod 2
                        a.man(i).started_position1 = a.savefile_byte(405 + i * 216)
                        ' The position comes from the high nibble. For example, byte 0x53 (83)
                        ' gives 83\16 = 5.
                        a.man(i).started_position = a.man(i).started_position1 \ 16
                        a.man(i).attack1 = a.savefile_byte(406 + i * 216)
                        ' This pattern repeats for each byte from 406 to 431. Mod 128 keeps the
                        ' rating in the low 7 bits (0–127), and \128 takes the top bit as a 0/1
                        ' flag stored in a separate field. For example, byte 200 gives attack 72
                        ' and gk 1.
                        a.man(i).attack = a.man(i).attack1 Mod 128
                        a.man(i).gk = a.man(i).attack1 \ 128
                        a.man(i).defence1 = a.savefile_byte(407 + i * 216)
                        a.man(i).defence = a.man(i).defence1 Mod 128
                        a.man(i).cwp = a.man(i).defence1 \ 128
                        a.man(i).balance1 = a.savefile_byte(408 + i * 216)
                        a.man(i).balance = a.man(i).balance1 Mod 128
                        a.man(i).cb = a.man(i).balance1 \ 128
                        a.man(i).stamina1 = a.savefile_byte(409 + i * 216)
                        a.man(i).stamina = a.man(i).stamina1 Mod 128
                        a.man(i).sb = a.man(i).stamina1 \ 128
                        a.man(i).topspeed1 = a.savefile_byte(410 + i * 216)
                        a.man(i).topspeed = a.man(i).topspeed1 Mod 128
                        a.man(i).dmf = a.man(i).topspeed1 \ 128
                        a.man(i).acceleration1 = a.savefile_byte(411 + i * 216)
                        a.man(i).acceleration = a.man(i).acceleration1 Mod 128
                        a.man(i).wb = a.man(i).acceleration1 \ 128
                        a.man(i).response1 = a.savefile_byte(412 + i * 216)
                        a.man(i).response = a.man(i).response1 Mod 128
                        a.man(i).cmf = a.man(i).response1 \ 128
                        a.man(i).agility1 = a.savefile_byte(413 + i * 216)
                        a.man(i).agility = a.man(i).agility1 Mod 128
                        a.man(i).smf = a.man(i).agility1 \ 128
                        a.man(i).dribble_accuracy1 = a.savefile_byte(414 + i * 216)
                        a.man(i).dribble_accuracy = a.man(i).dribble_accuracy1 Mod 128
                        a.man(i).amf = a.man(i).dribble_accuracy1 \ 128
                        a.man(i).dribble_speed1 = a.savefile_byte(415 + i * 216)
                        a.man(i).dribble_speed = a.man(i).dribble_speed1 Mod 128
                        a.man(i).wf = a.man(i).dribble_speed1 \ 128
                        a.man(i).short_pass_accuracy1 = a.savefile_byte(416 + i * 216)
                        a.man(i).short_pass_accuracy = a.man(i).short_pass_accuracy1 Mod 128
                        a.man(i).ss = a.man(i).short_pass_accuracy1 \ 128
                        a.man(i).short_pass_speed1 = a.savefile_byte(417 + i * 216)
                        a.man(i).short_pass_speed = a.man(i).short_pass_speed1 Mod 128
                        a.man(i).cf = a.man(i).short_pass_speed1 \ 128
                        a.man(i).long_pass_accuracy1 = a.savefile_byte(418 + i * 216)
                        a.man(i).long_pass_accuracy = a.man(i).long_pass_accuracy1 Mod 128
                        a.man(i).Penalties = a.man(i).long_pass_accuracy1 \ 128
                        a.man(i).long_pass_speed1 = a.savefile_byte(419 + i * 216)
                        a.man(i).long_pass_speed = a.man(i).long_pass_speed1 Mod 128
                        a.man(i).Centre = a.man(i).long_pass_speed1 \ 128
                        a.man(i).shot_accuracy1 = a.savefile_byte(420 + i * 216)
                        a.man(i).shot_accuracy = a.man(i).shot_accuracy1 Mod 128
                        a.man(i).Dribbling = a.man(i).shot_accuracy1 \ 128
                        a.man(i).shot_power1 = a.savefile_byte(421 + i * 216)
                        a.man(i).shot_power = a.man(i).shot_power1 Mod 128
                        a.man(i).Tacticaldribbling = a.man(i).shot_power1 \ 128
                        a.man(i).shot_technique1 = a.savefile_byte(422 + i * 216)
                        a.man(i).shot_technique = a.man(i).shot_technique1 Mod 128
                        a.man(i).Positioning = a.man(i).shot_technique1 \ 128
                        a.man(i).free_kick_accuracy1 = a.savefile_byte(423 + i * 216)
                        a.man(i).free_kick_accuracy = a.man(i).free_kick_accuracy1 Mod 128
                        a.man(i).Reaction = a.man(i).free_kick_accuracy1 \ 128
                        a.man(i).curling1 = a.savefile_byte(424 + i * 216)
                        a.man(i).curling = a.man(i).curling1 Mod 128
                        a.man(i).Playmaking = a.man(i).curling1 \ 128
                        a.man(i).header1 = a.savefile_byte(425 + i * 216)
                        a.man(i).header = a.man(i).header1 Mod 128
                        a.man(i).Passing = a.man(i).header1 \ 128
                        a.man(i).jump1 = a.savefile_byte(426 + i * 216)
                        a.man(i).jump = a.man(i).jump1 Mod 128
                        a.man(i).Scoring = a.man(i).jump1 \ 128
                        a.man(i).team_work_ability1 = a.savefile_byte(427 + i * 216)
                        a.man(i).team_work_ability = a.man(i).team_work_ability1 Mod 128
                        a.man(i).Scoring1_1 = a.man(i).team_work_ability1 \ 128
                        a.man(i).technique1 = a.savefile_byte(428 + i * 216)
                        a.man(i).technique = a.man(i).technique1 Mod 128
                        a.man(i).Post_Player = a.man(i).technique1 \ 128
                        a.man(i).aggression1 = a.savefile_byte(429 + i * 216)
                        a.man(i).aggression = a.man(i).aggression1 Mod 128
                        a.man(i).Lines = a.man(i).aggression1 \ 128
                        a.man(i).mentality1 = a.savefile_byte(430 + i * 216)
                        a.man(i).mentality = a.man(i).mentality1 Mod 128
                        a.man(i).Middle_Shooting = a.man(i).mentality1 \ 128
                        a.man(i).goal_keeping_skill1 = a.savefile_byte(431 + i * 216)
                        a.man(i).goal_keeping_skill = a.man(i).goal_keeping_skill1 Mod 128
                        a.man(i).Side = a.man(i).goal_keeping_skill1 \ 128
                        ' Bytes 433 and 432 each pack three values.
                        a.man(i).fitness_weak_foot_accuracy1 = a.savefile_byte(433 + i * 216)
                        a.man(i).weak_foot_frequency_consistancy1 = a.savefile_byte(432 + i * 216)
                        ' Bits 6–7 become a value from 1 to 4, and bits 0–2 and bits 3–5 each
                        ' become a value from 1 to 8. For example, byte 211 gives 211\64+1 = 4,
                        ' 211 Mod 8+1 = 4, and (211 Mod 64)\8+1 = 19\8+1 = 3.
                        a.man(i).fitness_weak_foot_accuracy2 = a.man(i).fitness_weak_foot_accuracy1 \ 64 + 1
                        a.man(i).fitness = a.man(i).fitness_weak_foot_accuracy1 Mod 8 + 1
                        a.man(i).weak_foot_accuracy = (a.man(i).fitness_weak_foot_accuracy1 Mod 64) \ 8 + 1
                        a.man(i).weak_foot_frequency_consistancy2 = a.man(i).weak_foot_frequency_consistancy1 Mod 8 + 1
                        ' This is the same split as the byte above, but here the top two bits go
                        ' to consistancy and the low three bits go to
                        ' weak_foot_frequency_consistancy2.
                        a.man(i).weak_foot_frequency = (a.man(i).weak_foot_frequency_consistancy1 Mod 64) \ 8 + 1
                        a.man(i).consistancy = a.man(i).weak_foot_frequency_consistancy1 \ 64 + 1
                        a.man(i).specialability1 = a.savefile_byte(434 + i * 216)
                        a.man(i).specialability2 = a.savefile_byte(436 + i * 216)
                        ' Each test below isolates one bit of byte 434, from value 1 up to 128,
                        ' and stores it as 0 or 1.
                        If (a.man(i).specialability1 And 1) = 1 Then
                            a.man(i).Touch_Pass = 1
                        Else
                            a.man(i).Touch_Pass = 0
                        End If
                        If (a.man(i).specialability1 And 2) = 2 Then
                            a.man(i).Outside = 1
                        Else
                            a.man(i).Outside = 0
                        End If
                        If (a.man(i).specialability1 And 4) = 4 Then
                            a.man(i).Marking = 1
                        Else
                            a.man(i).Marking = 0
                        End If
                        If (a.man(i).specialability1 And 8) = 8 Then
                            a.man(i).Sliding_Tackle = 1
                        Else
                            a.man(i).Sliding_Tackle = 0
                        End If
                        If (a.man(i).specialability1 And 16) = 16 Then
                            a.man(i).Covering = 1
                        Else
                            a.man(i).Covering = 0
                        End If
                        If (a.man(i).specialability1 And 32) = 32 Then
                            a.man(i).D_Line_Control = 1
                        Else
                            a.man(i).D_Line_Control = 0
                        End If
                        If (a.man(i).specialability1 And 64) = 64 Then
                            a.man(i).Penalty_Stopper = 1
                        Else
                            a.man(i).Penalty_Stopper = 0
                        End If
                        If (a.man(i).specialability1 And 128) = 128 Then
                            a.man(i).Stopper1_1 = 1
                        Else
                            a.man(i).Stopper1_1 = 0
                        End If
                        ' A value of 128 or more means the top bit of byte 436 is set. Its lower
                        ' seven bits are ignored here.
                        If a.man(i).specialability2 >= 128 Then
                            a.man(i).Long_Throw = 1
                        Else
                            a.man(i).Long_Throw = 0
                        End If
                        a.man(i).grow = a.savefile_byte(438 + i * 216)
                        a.man(i).height1 = a.savefile_byte(444 + i * 216)
                        ' The low 6 bits are offset by 148, so height ranges from 148 to 211. For
                        ' example, byte 30 gives 178.
                        a.man(i).height = a.man(i).height1 Mod 64 + 148
                        a.man(i).weight1 = a.savefile_byte(445 + i * 216)
                        a.man(i).weight = a.man(i).weight1 Mod 128
                        ' This is a 2-byte little-endian value, unlike the 4-byte id.
                        a.man(i).country = a.savefile_byte(500 + i * 216) + a.savefile_byte(501 + i * 216) * 256
                        a.man(i).age1 = a.savefile_byte(502 + i * 216)
                        ' The low 5 bits are offset by 15, so age ranges from 15 to 46.
                        a.man(i).age = a.man(i).age1 Mod 32 + 15
                    Next
                    ' The array is sized for 323 teams, but the loop below fills only the first
                    ' 258 from the 576-byte team records.
                    ReDim a.team(322)
                    For i = 0 To 257
                        ' Within each 576-byte record, the 2-byte id is at the start, the 64-byte
                        ' name is at +72 and the 3-byte abbreviation is at +142.
                        a.team(i).id = a.savefile_byte(1568432 + i * 576) + a.savefile_byte(1568433 + i * 576) * 256
                        ReDim a.team(i).name_byte(63)
                        For i1 = 0 To 63
                            a.team(i).name_byte(i1) = a.savefile_byte(1568504 + i * 576 + i1)
                        Next
                        a.team(i).name = System.Text.Encoding.UTF8.GetString(a.team(i).name_byte)
                        ReDim a.team(i).abbreviate_byte(2)
                        For i1 = 0 To 2
                            a.team(i).abbreviate_byte(i1) = a.savefile_byte(1568574 + i * 576 + i1)
                        Next
                        a.team(i).abbreviate = System.Text.Encoding.UTF8.GetString(a.team(i).abbreviate_byte)
                        ReDim a.team(i).member_id(31)
                        For i1 = 0 To 31
                            ' The member table is a separate block with 128 bytes per team: 32
                            ' little-endian 4-byte player ids. These ids match man(i).id, so a.id
                            ' can map them back to player indexes.
                            a.team(i).member_id(i1) = a.savefile_byte(1438848 + i * 128 + i1 * 4) + a.savefile_byte(1438849 + i * 128 + i1 * 4) * 256 + a.savefile_byte(1438850 + i * 128 + i1 * 4) * 256 * 256 + a.savefile_byte(1438851 + i * 128 + i1 * 4) * 256 * 256 * 256
                        Next
                    Next
                    ' For any other language value no columns are added, although the rows below
                    ' are still created.
                    Select Case a.language
                        Case "Chinese"
                            ListView1.Columns.Add("序号", 30)
                            ListView1.Columns.Add("ID", 50)
                            ListView1.Columns.Add("球队", 150)
                        Case "English"
                            ListView1.Columns.Add("No", 30)
                            ListView1.Columns.Add("ID", 50)
                            ListView1.Columns.Add("Team", 150)
                    End Select

                    ' Wrapping the adds in BeginUpdate/EndUpdate stops the list from redrawing for
                    ' each of the 258 rows.
                    ListView1.BeginUpdate()
                    For i = 0 To 257
                        ' Items(i) below addresses the row just added. This works because
                        ' ListView1 was cleared earlier in this method, so row indexes start at 0
                        ' and match team indexes.
                        ListView1.Items.Add(i)
                        ListView1.Items(i).SubItems.Add(a.team(i).id)
                        ListView1.Items(i).SubItems.Add(a.team(i).name)
                        ListView1.Items(i).SubItems.Add("")
                        ListView1.Items(i).SubItems.Add("")
                    Next
                    ListView1.EndUpdate()
                    ' Teams 258 to 322 get an empty 64-byte name buffer and keep default id, name
                    ' and members. Only their name0 and abbreviate0 fields are filled below.
                    For i = 258 To 322
                        ReDim a.team(i).name_byte(63)
                    Next
                    ' The second name table covers all 323 teams with a stride of 156 bytes. The
                    ' 64-byte name0 is at the start of each entry and the 3-byte abbreviate0 is 70
                    ' bytes in.
                    For i = 0 To 322
                        ReDim a.team(i).name0_byte(63)
                        For i1 = 0 To 63
                            a.team(i).name0_byte(i1) = a.savefile_byte(1717110 + i * 156 + i1)
                        Next
                        a.team(i).name0 = System.Text.Encoding.UTF8.GetString(a.team(i).name0_byte)
                        ReDim a.team(i).abbreviate0_byte(2)
                        For i1 = 0 To 2
                            a.team(i).abbreviate0_byte(i1) = a.savefile_byte(1717180 + i * 156 + i1)
                        Next
                        a.team(i).abbreviate0 = System.Text.Encoding.UTF8.GetString(a.team(i).abbreviate0_byte)
                    Next

                    内存写入ToolStripMenuItem.Enabled = False
                    保存edit存档ToolStripMenuItem.Enabled = True
                    保存BL存档ToolStripMenuItem.Enabled = False
                    ' Memory writing, BL/ML editing and BL saving are turned off. Only edit-save
                    ' saving, display, import/export and search stay available while this buffer
                    ' is loaded.
                    BL信息ToolStripMenuItem.Enabled = False
                    ML球队信息ToolStripMenuItem.Enabled = False
                    ML其他信息ToolStripMenuItem.Enabled = False
                    ML初始资金ToolStripMenuItem.Enabled = False
                    BLToolStripMenuItem.Enabled = False
                    显示全体球员ToolStripMenuItem.Enabled = True
                    显示球队名ToolStripMenuItem.Enabled = True
                    导出全体球员ToolStripMenuItem.Enabled = True
                    导入全体球员ToolStripMenuItem.Enabled = True
                    ' Focus() tries to move input focus to ListView2 and returns whether it
                    ' succeeded. The check therefore changes focus as a side effect.
                    If ListView2.Focus = True Then
                        ' ListView2 was cleared earlier in this method, so the count here is 0 and
                        ' the copy and paste items end up disabled whenever focus succeeded.
                        num_byte = ListView2.SelectedItems.Count
                        If num_byte > 0 Then
                            复制ToolStripMenuItem.Enabled = True
                            粘贴ToolStripMenuItem.Enabled = True
                        Else
                            复制ToolStripMenuItem.Enabled = False
                            粘贴ToolStripMenuItem.Enabled = False
                        End If
                    End If
                    搜索ToolStripMenuItem.Enabled = True
                End If
            ' The 2010 file goes into savefile2_byte, not savefile_byte, so the 2009 buffer and
            ' player arrays loaded earlier are left in place.
            Case "pes2010"
                openfiledialog.FileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\KONAMI\Pro Evolution Soccer 2010\save\PES2010_EDIT.bin"
                openfiledialog.Filter = "PES2010_EDIT.bin|PES2010_EDIT.bin|*.*|*.*"
                If openfiledialog.ShowDialog = DialogResult.OK Then
                    If My.Computer.FileSystem.FileExists(openfiledialog.FileName) = False Then Exit Sub
                    ' Each part of the time is written without zero padding, so 9:05:07 becomes
                    ' "9-5-7". Backups taken in different seconds get different names.
                    Dim time As String = CStr(Now.Year) + "-" + CStr(Now.Month) + "-" + CStr(Now.Day) + "-" + CStr(Now.Hour) + "-" + CStr(Now.Minute) + "-" + CStr(Now.Second)
                    ' The timestamp in the name keeps each backup from this open as a separate
                    ' file, unlike the 2009 branch.
                    My.Computer.FileSystem.CopyFile(openfiledialog.FileName, openfiledialog.FileName + "(" + time + ").bak", True)
                    a.savefile2_byte = My.Computer.FileSystem.ReadAllBytes(openfiledialog.FileName)
                    a.modifytype = ""
                    ListView1.Clear()
                    ListView2.Clear()
                    a.readpes = False
                    ' Parsing of the 2010 buffer continues in this handler, which is called
                    ' directly with Nothing for both sender and e.
                    Call 打开2010edit存档ToolStripMenuItem_Click(Nothing, Nothing)
                End If
        End Select

    End Sub

End Class
