' Loads a PES 2010 edit save that is already held in the byte array a.savefile2_byte into the
' shared object a. It first parses 8158 fixed-size player records into a.man, unpacking bit-packed
' attribute bytes and registering each id in the player_name and player_number lookups. It then
' fills each nation's member list from the parsed players, and reads 341 edit-team records (id,
' name, abbreviation and 32 member ids). Finally it switches the menu items that depend on loaded
' edit data. The nation pass needs a.man complete, and the nation names need a.nation and
' a.nationid to exist beforehand.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    Private Sub 打开2010edit存档ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the "pes2010" choice has a branch, so for any other game_choice value the handler
        ' changes nothing.
        Select Case game_choice
            Case "pes2010"
                ' The array gets 8159 slots, but the loop fills only indexes 0 to 8157, so the
                ' last slot stays at its default value.
                ReDim a.man(8158)
                For s1 = 0 To 8157
                    ReDim a.man(s1).lp(219)
                    For s2 = 0 To 219
                        ' Each player is a 220-byte record starting at byte 416; for example,
                        ' player 1 occupies bytes 636 to 855.
                        a.man(s1).lp(s2) = a.savefile2_byte(416 + 220 * s1 + s2)
                    Next
                    ' Little-endian 32-bit id: bytes 16, 39, 0, 0 give 16 + 39*256 = 10000.
                    a.man(s1).id = a.man(s1).lp(0) + a.man(s1).lp(1) * 256 + a.man(s1).lp(2) * 65536 + a.man(s1).lp(3) * 16777216
                    ReDim a.man(s1).name_byte(44)
                    For s3 As Int16 = 0 To 44
                        a.man(s1).name_byte(s3) = a.man(s1).lp(50 + s3)
                    Next
                    ' The whole 45-byte field is decoded, so any padding bytes after the name stay
                    ' in the string.
                    a.man(s1).name = System.Text.Encoding.UTF8.GetString(a.man(s1).name_byte)
                    a.man(s1).name_str = a.man(s1).id & vbTab & a.man(s1).name
                    ' If an id appears more than once, only its first record is kept in both
                    ' lookups.
                    If Not a.player_name.ContainsKey(a.man(s1).id) Then
                        a.player_name.Add(a.man(s1).id, a.man(s1).name)
                        a.player_number.Add(a.man(s1).id, s1)
                    End If

                    ReDim a.man(s1).backname_byte(15)
                    For s3 As Int16 = 0 To 15
                        a.man(s1).backname_byte(s3) = a.man(s1).lp(96 + s3)
                    Next
                    a.man(s1).backname = System.Text.Encoding.UTF8.GetString(a.man(s1).backname_byte)
                    ' The starting position is the high nibble of byte 117, for example 0x52 gives
                    ' 5.
                    a.man(s1).started_position = a.man(s1).lp(117) \ 16
                    a.man(s1).habitual_foot = a.man(s1).lp(116) Mod 2
                    ' Bytes 118 to 130 each pack a 7-bit rating in their low bits and a one-bit
                    ' flag in the top bit; for example, 208 gives attack 80 and gk 1.
                    a.man(s1).attack = a.man(s1).lp(118) Mod 128
                    a.man(s1).gk = a.man(s1).lp(118) \ 128
                    a.man(s1).defence = a.man(s1).lp(119) Mod 128
                    a.man(s1).cwp = a.man(s1).lp(119) \ 128
                    a.man(s1).balance = a.man(s1).lp(120) Mod 128
                    a.man(s1).cb = a.man(s1).lp(120) \ 128
                    a.man(s1).stamina = a.man(s1).lp(121) Mod 128
                    a.man(s1).sb = a.man(s1).lp(121) \ 128
                    a.man(s1).topspeed = a.man(s1).lp(122) Mod 128
                    a.man(s1).wb = a.man(s1).lp(122) \ 128
                    a.man(s1).acceleration = a.man(s1).lp(123) Mod 128
                    a.man(s1).dmf = a.man(s1).lp(123) \ 128
                    a.man(s1).response = a.man(s1).lp(124) Mod 128
                    a.man(s1).cmf = a.man(s1).lp(124) \ 128
                    a.man(s1).agility = a.man(s1).lp(125) Mod 128
                    a.man(s1).smf = a.man(s1).lp(125) \ 128
                    a.man(s1).dribble_speed = a.man(s1).lp(126) Mod 128
                    a.man(s1).amf = a.man(s1).lp(126) \ 128
                    a.man(s1).dribble_accuracy = a.man(s1).lp(127) Mod 128
                    a.man(s1).wf = a.man(s1).lp(127) \ 128
                    a.man(s1).short_pass_accuracy = a.man(s1).lp(128) Mod 128
                    a.man(s1).ss = a.man(s1).lp(128) \ 128
                    a.man(s1).short_pass_speed = a.man(s1).lp(129) Mod 128
                    a.man(s1).cf = a.man(s1).lp(129) \ 128
                    a.man(s1).long_pass_accuracy = a.man(s1).lp(130) Mod 128
                    a.man(s1).long_pass_speed = a.man(s1).lp(131) Mod 128
                    a.man(s1).shot_accuracy = a.man(s1).lp(132) Mod 128
                    a.man(s1).shot_power = a.man(s1).lp(133) Mod 128
                    a.man(s1).shot_technique = a.man(s1).lp(134) Mod 128
                    a.man(s1).free_kick_accuracy = a.man(s1).lp(135) Mod 128
                    a.man(s1).curling = a.man(s1).lp(136) Mod 128
                    a.man(s1).header = a.man(s1).lp(137) Mod 128
                    a.man(s1).jump = a.man(s1).lp(138) Mod 128
                    a.man(s1).team_work_ability = a.man(s1).lp(139) Mod 128
                    a.man(s1).technique = a.man(s1).lp(140) Mod 128
                    a.man(s1).aggression = a.man(s1).lp(141) Mod 128
                    a.man(s1).mentality = a.man(s1).lp(142) Mod 128
                    a.man(s1).goal_keeping_skill = a.man(s1).lp(143) Mod 128
                    ' Byte 145 packs three fields, each stored minus 1: side in bits 6 and 7,
                    ' accuracy in bits 3 to 5, and fitness in bits 0 to 2. For example, 91 gives
                    ' side 2, weak-foot accuracy 4 and fitness 4.
                    a.man(s1).habitual_side = a.man(s1).lp(145) \ 64 + 1
                    a.man(s1).fitness = a.man(s1).lp(145) Mod 8 + 1
                    a.man(s1).weak_foot_accuracy = (a.man(s1).lp(145) Mod 64) \ 8 + 1
                    a.man(s1).weak_foot_frequency = (a.man(s1).lp(144) Mod 64) \ 8 + 1
                    a.man(s1).consistancy = a.man(s1).lp(144) \ 64 + 1
                    ' Age uses the low 5 bits plus 15, so it ranges from 15 to 46.
                    a.man(s1).age = a.man(s1).lp(218) Mod 32 + 15
                    a.man(s1).grow = a.man(s1).lp(150)
                    ' Height uses the low 6 bits plus 148, so it ranges from 148 to 211.
                    a.man(s1).height = a.man(s1).lp(160) Mod 64 + 148
                    a.man(s1).weight = a.man(s1).lp(161) Mod 128
                    a.man(s1).country = a.man(s1).lp(216) + a.man(s1).lp(217) * 256
                    Select Case a.language
                        Case "Chinese"
                            ' The stored country code goes through nationid to find the index into
                            ' a.nation.
                            a.man(s1).nationality_str = a.nation(a.nationid(a.man(s1).country)).name_cn_str
                        Case "English"
                            a.man(s1).nationality_str = a.nation(a.nationid(a.man(s1).country)).name_en_str
                    End Select
                    '-------------球员系别----------------
                    ReDim a.man(s1).player_index(41)
                    ' The pattern (x Mod 2^(k+1)) \ 2^k extracts bit k; here flags 0 to 2 are bits
                    ' 5, 6 and 7 of byte 153.
                    For s2 = 0 To 2
                        a.man(s1).player_index(s2) = (a.man(s1).lp(153) Mod (2 ^ (s2 + 6))) \ (2 ^ (s2 + 5))
                    Next
                    For s2 = 3 To 10
                        ' Flags 3 to 10 are bits 0 to 7 of byte 154.
                        a.man(s1).player_index(s2) = (a.man(s1).lp(154) Mod (2 ^ (s2 - 2))) \ (2 ^ (s2 - 3))
                    Next
                    For s2 = 11 To 18
                        ' Flags 11 to 18 are bits 0 to 7 of byte 155.
                        a.man(s1).player_index(s2) = (a.man(s1).lp(155) Mod (2 ^ (s2 - 10))) \ (2 ^ (s2 - 11))
                    Next
                    For s2 = 19 To 20
                        ' Flags 19 and 20 are bits 0 and 1 of byte 157.
                        a.man(s1).player_index(s2) = (a.man(s1).lp(157) Mod (2 ^ (s2 - 18))) \ (2 ^ (s2 - 19))
                    Next
                    ' These reuse the top bits of bytes whose low 7 bits were already read as
                    ' ratings above.
                    a.man(s1).player_index(21) = a.man(s1).lp(135) \ 128
                    a.man(s1).player_index(22) = a.man(s1).lp(137) \ 128
                    a.man(s1).player_index(23) = a.man(s1).lp(139) \ 128
                    a.man(s1).player_index(24) = a.man(s1).lp(130) \ 128
                    For s2 = 25 To 32
                        ' Flags 25 to 32 are bits 0 to 7 of byte 146.
                        a.man(s1).player_index(s2) = (a.man(s1).lp(146) Mod (2 ^ (s2 - 24))) \ (2 ^ (s2 - 25))
                    Next
                    a.man(s1).player_index(33) = a.man(s1).lp(148) \ 128
                    a.man(s1).player_index(34) = (a.man(s1).lp(149) Mod 64) \ 32
                    For s2 = 35 To 36
                        ' For s2 = 35 this is Mod 8 \ 4, so flags 35 and 36 are bits 2 and 3 of
                        ' byte 151.
                        a.man(s1).player_index(s2) = (a.man(s1).lp(151) Mod (2 ^ (s2 - 32))) \ (2 ^ (s2 - 33))
                    Next
                    a.man(s1).player_index(37) = a.man(s1).lp(149) \ 128
                    a.man(s1).player_index(38) = a.man(s1).lp(151) \ 128
                    For s2 = 39 To 40
                        ' Flags 39 and 40 are bits 0 and 1 of byte 152.
                        a.man(s1).player_index(s2) = (a.man(s1).lp(152) Mod (2 ^ (s2 - 38))) \ (2 ^ (s2 - 39))
                    Next
                    a.man(s1).player_index(41) = a.man(s1).lp(147) \ 128
                Next

                '-------------取得国家球员号码-----------
                For s2 = 0 To a.nation.Length - 1
                    ' The hashtable is keyed by insertion order (0, 1, 2, ...) and holds ids as
                    ' values, so ContainsValue removes duplicates and the key order preserves the
                    ' save's record order.
                    Dim ne As New Hashtable
                    Dim s3 As Integer = 0
                    ' Stopping at Length - 2 skips the final slot, which the parsing loop leaves
                    ' unfilled.
                    For s1 = 0 To a.man.Length - 2
                        If a.nation(s2).id = a.man(s1).country Then
                            If Not ne.ContainsValue(a.man(s1).id) Then
                                ne.Add(s3, a.man(s1).id)
                                s3 += 1
                            End If
                        End If
                    Next
                    ' A nation with no players gets ReDim (-1), which makes an empty array.
                    ReDim a.nation(s2).menber_id(ne.Count - 1)
                    For s1 = 0 To ne.Count - 1
                        ' Reading keys 0 to Count - 1 copies the ids back in the order they were
                        ' added.
                        a.nation(s2).menber_id(s1) = Val(ne(s1).ToString)
                    Next
                    ne = Nothing
                Next
                '----------------------------
                ReDim a.editteam(340)
                For s1 As Int16 = 0 To 340
                    ' Team records use a 164-byte stride from byte 1795616, with a 16-bit
                    ' little-endian id in the first two bytes; team 2 reads bytes 1795944 and
                    ' 1795945.
                    a.editteam(s1).team_id = a.savefile2_byte(1795616 + 164 * s1) + a.savefile2_byte(1795617 + 164 * s1) * 256
                    ReDim a.editteam(s1).name_byte(69)
                    For s2 As Int16 = 0 To 69
                        ' Name blocks use a separate 1140-byte stride starting at 2774816, and
                        ' each name is 70 bytes.
                        a.editteam(s1).name_byte(s2) = a.savefile2_byte(2774816 + 1140 * s1 + s2)
                    Next
                    a.editteam(s1).name = System.Text.Encoding.UTF8.GetString(a.editteam(s1).name_byte)
                    '----------------------------
                    ReDim a.editteam(s1).abbreviate_byte(2)
                    For s2 As Int16 = 0 To 2
                        ' The abbreviation sits 1120 bytes into the same 1140-byte block as the
                        ' name.
                        a.editteam(s1).abbreviate_byte(s2) = a.savefile2_byte(2775936 + 1140 * s1 + s2)
                    Next
                    a.editteam(s1).abbreviate = System.Text.Encoding.UTF8.GetString(a.editteam(s1).abbreviate_byte)
                    ReDim a.editteam(s1).menber_id(31)
                    For s2 As Int16 = 0 To 31
                        ' Member ids are 32 little-endian 32-bit values starting 4 bytes into the
                        ' team record; for team 2, member 5 starts at 1795944 + 4 + 20 = 1795968.
                        a.editteam(s1).menber_id(s2) = _
                        a.savefile2_byte(1795620 + 164 * s1 + s2 * 4) + _
                        a.savefile2_byte(1795621 + 164 * s1 + s2 * 4) * 256 + _
                        a.savefile2_byte(1795622 + 164 * s1 + s2 * 4) * 65536 + _
                        a.savefile2_byte(1795623 + 164 * s1 + s2 * 4) * 16777216
                    Next
                Next
                内存写入ToolStripMenuItem.Enabled = False
                保存edit存档ToolStripMenuItem.Enabled = True
                ' The ML items are disabled once the edit data is loaded, and saving, listing,
                ' export, import and search are enabled because they use the arrays filled above.
                ML球队信息ToolStripMenuItem.Enabled = False
                ML其他信息ToolStripMenuItem.Enabled = False
                ML初始资金ToolStripMenuItem.Enabled = False
                显示全体球员ToolStripMenuItem.Enabled = True
                显示球队名ToolStripMenuItem.Enabled = False
                导出全体球员ToolStripMenuItem.Enabled = True
                导入全体球员ToolStripMenuItem.Enabled = True
                搜索ToolStripMenuItem.Enabled = True
        End Select
    End Sub
End Class
