' Loads a BL save file, decodes the hero player and every club squad from fixed byte offsets, and
' writes edits back with refreshed checksums. The open handler keeps the whole file in
' a.savefile_byte, copies the hero's 220-byte record into a.blman.lp and unpacks packed bit fields
' from it, while the club loop fills a.mlclub. The save handler re-encodes the hero or the squads
' only when the a.writetype flags are set. It then recomputes two CRC32 values over tail slices of
' the buffer before asking where to write. Opening must come first, because saving reads
' a.savefile_byte, a.blman and a.mlclub as this handler fills them.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    Private Sub 打开BL存档ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开BL存档ToolStripMenuItem.Click
        Dim i As Integer
        Dim j As Short
        Dim k As Short
        Dim n As Integer
        Dim end1 As String
        ' The default path points into the user's Documents save folder, but the dialog still lets
        ' any .bin or other file be chosen.
        openfiledialog.FileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\KONAMI\Pro Evolution Soccer 2010\save\PES2010_BL01.bin"
        openfiledialog.Filter = "PES2010_BL01.bin|*.bin|*.*|*.*"
        If openfiledialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If My.Computer.FileSystem.FileExists(openfiledialog.FileName) = False Then
                Exit Sub
            End If
            ' The eleven parts join into a stamp of year, month, day, hour, minute and second
            ' without zero padding: month 3 and minute 5 become "3" and "5", so stamps differ in
            ' width.
            Dim string1(10) As String
            string1(0) = Now.Year.ToString
            string1(1) = "-"
            string1(2) = Now.Month.ToString
            string1(3) = "-"
            string1(4) = Now.Day.ToString
            string1(5) = "-"
            string1(6) = Now.Hour.ToString
            string1(7) = "-"
            string1(8) = Now.Minute.ToString
            string1(9) = "-"
            string1(10) = Now.Second.ToString


            end1 = String.Concat(string1)
            ' A backup named after the file plus "(stamp).bak" is written beside it before any
            ' decoding. Overwrite True means a second open within the same second replaces the
            ' earlier backup.
            My.Computer.FileSystem.CopyFile( _
                openfiledialog.FileName, _
                openfiledialog.FileName & "(" & end1 & ")" & ".bak", True)

            ' The whole file stays in memory, and every later read here and in the save handler
            ' indexes this array by absolute offset.
            a.savefile_byte = My.Computer.FileSystem.ReadAllBytes(openfiledialog.FileName)

            ' These values are cleared before decoding so the list views and shared flags hold
            ' nothing from an earlier load.
            a.modifytype = ""
            ListView1.Clear()
            ListView2.Clear()
            a.readpes = False


            ' Six single bytes are read raw from a block outside the hero record, and the save
            ' handler writes them back to the same offsets.
            a.blman.kicking0 = a.savefile_byte(1030972)
            a.blman.dribbling0 = a.savefile_byte(1030973)
            a.blman.balance0 = a.savefile_byte(1030974)
            a.blman.power0 = a.savefile_byte(1030975)
            a.blman.speed0 = a.savefile_byte(1030976)
            a.blman.stamina0 = a.savefile_byte(1030977)

            ' The name is 32 bytes decoded as UTF-16, so it holds at most 16 characters; unused
            ' zero bytes become NUL characters in the string.
            a.blman.name_byte = New Byte(31) {}
            For k = 0 To 31
                a.blman.name_byte(k) = a.savefile_byte(1468056 + k)
            Next
            a.blman.name = System.Text.Encoding.Unicode.GetString(a.blman.name_byte)

            ' The 16 bytes at the next offset are decoded as ASCII, but the save handler writes
            ' back only the first 15.
            a.blman.backname_byte = New Byte(15) {}
            For k = 0 To 15
                a.blman.backname_byte(k) = a.savefile_byte(1468088 + k)
            Next
            a.blman.backname = System.Text.Encoding.ASCII.GetString(a.blman.backname_byte)

            ' The 220 raw record bytes are widened to UInteger. Every field below is derived from
            ' this copy, and save writes lp back rather than the fields, so an edit must reach lp
            ' to persist.
            a.blman.lp = New UInteger(219) {}
            For k = 0 To 219
                a.blman.lp(k) = a.savefile_byte(3850016 + k)
            Next

            ' The high nibble of byte 117 is the position code; only the lowest bit of byte 116
            ' gives the foot.
            a.blman.started_position = a.blman.lp(117) \ 16
            a.blman.habitual_foot = a.blman.lp(116) Mod 2

            ' Bytes 118–143 each hold a 7-bit rating in their low bits, and for 118–129 the top
            ' bit is a separate flag. For example, lp(118)=197 gives attack 69 and gk 1.
            a.blman.attack = a.blman.lp(118) Mod 128
            a.blman.gk = a.blman.lp(118) \ 128
            a.blman.defence = a.blman.lp(119) Mod 128
            a.blman.cwp = a.blman.lp(119) \ 128
            a.blman.balance = a.blman.lp(120) Mod 128
            a.blman.cb = a.blman.lp(120) \ 128
            a.blman.stamina = a.blman.lp(121) Mod 128
            a.blman.sb = a.blman.lp(121) \ 128
            a.blman.topspeed = a.blman.lp(122) Mod 128
            a.blman.wb = a.blman.lp(122) \ 128
            a.blman.acceleration = a.blman.lp(123) Mod 128
            a.blman.dmf = a.blman.lp(123) \ 128
            a.blman.response = a.blman.lp(124) Mod 128
            a.blman.cmf = a.blman.lp(124) \ 128
            a.blman.agility = a.blman.lp(125) Mod 128
            a.blman.smf = a.blman.lp(125) \ 128
            a.blman.dribble_speed = a.blman.lp(126) Mod 128
            a.blman.amf = a.blman.lp(126) \ 128
            a.blman.dribble_accuracy = a.blman.lp(127) Mod 128
            a.blman.wf = a.blman.lp(127) \ 128
            a.blman.short_pass_accuracy = a.blman.lp(128) Mod 128
            a.blman.ss = a.blman.lp(128) \ 128
            a.blman.short_pass_speed = a.blman.lp(129) Mod 128
            a.blman.cf = a.blman.lp(129) \ 128
            a.blman.long_pass_accuracy = a.blman.lp(130) Mod 128
            a.blman.long_pass_speed = a.blman.lp(131) Mod 128
            a.blman.shot_accuracy = a.blman.lp(132) Mod 128
            a.blman.shot_power = a.blman.lp(133) Mod 128
            a.blman.shot_technique = a.blman.lp(134) Mod 128
            a.blman.free_kick_accuracy = a.blman.lp(135) Mod 128
            a.blman.curling = a.blman.lp(136) Mod 128
            a.blman.header = a.blman.lp(137) Mod 128
            a.blman.jump = a.blman.lp(138) Mod 128
            a.blman.team_work_ability = a.blman.lp(139) Mod 128
            a.blman.technique = a.blman.lp(140) Mod 128
            a.blman.aggression = a.blman.lp(141) Mod 128
            a.blman.mentality = a.blman.lp(142) Mod 128
            a.blman.goal_keeping_skill = a.blman.lp(143) Mod 128

            ' Byte 145 packs fitness in bits 0–2 as 1–8, weak-foot accuracy in bits 3–5 as 1–8,
            ' and side in bits 6–7. For example, 90 gives fitness 3, accuracy 4 and side 1. Byte
            ' 144 packs frequency and consistency the same way.
            a.blman.fitness = a.blman.lp(145) Mod 8 + 1
            a.blman.habitual_side = a.blman.lp(145) \ 64
            a.blman.weak_foot_accuracy = (a.blman.lp(145) Mod 64) \ 8 + 1
            a.blman.weak_foot_frequency = (a.blman.lp(144) Mod 64) \ 8 + 1
            a.blman.consistancy = a.blman.lp(144) \ 64 + 1

            ' Age and height are stored as offsets: age is 15 plus the low five bits (15–46), and
            ' height is 148 plus the low six bits (148–211). Weight uses the low seven bits.
            a.blman.age = a.blman.lp(218) Mod 32 + 15
            a.blman.grow = a.blman.lp(150)

            a.blman.height = a.blman.lp(160) Mod 64 + 148
            a.blman.weight = a.blman.lp(161) Mod 128
            ' The country is a 16-bit little-endian code. nationid maps it to an index into
            ' nation, whose name is picked by a.language, and any other language leaves
            ' nationality_str as it was.
            a.blman.country = a.blman.lp(216) + a.blman.lp(217) * 256
            Select Case a.language
                Case "Chinese"
                    a.blman.nationality_str = a.nation(a.nationid(a.blman.country)).name_cn_str
                Case "English"
                    a.blman.nationality_str = a.nation(a.nationid(a.blman.country)).name_en_str
            End Select

            ' The 42 one-bit flags come from scattered bits. (x Mod 2^(b+1)) \ 2^b extracts bit b,
            ' so flags 0–2 are bits 5–7 of byte 153, 3–10 are bits 0–7 of 154, 11–18 are bits 0–7
            ' of 155, and 19–20 are bits 0–1 of 157.
            a.blman.player_index = New UInteger(41) {}
            For i = 0 To 2
                a.blman.player_index(i) = (a.blman.lp(153) Mod (2 ^ (i + 6))) \ (2 ^ (i + 5))
            Next
            For i = 3 To 10
                a.blman.player_index(i) = (a.blman.lp(154) Mod (2 ^ (i - 2))) \ (2 ^ (i - 3))
            Next
            For i = 11 To 18
                a.blman.player_index(i) = (a.blman.lp(155) Mod (2 ^ (i - 10))) \ (2 ^ (i - 11))
            Next
            For i = 19 To 20
                a.blman.player_index(i) = (a.blman.lp(157) Mod (2 ^ (i - 18))) \ (2 ^ (i - 19))
            Next
            ' Flags 21–24 reuse the top bits of rating bytes whose low seven bits were read above.
            a.blman.player_index(21) = a.blman.lp(135) \ 128
            a.blman.player_index(22) = a.blman.lp(137) \ 128
            a.blman.player_index(23) = a.blman.lp(139) \ 128
            a.blman.player_index(24) = a.blman.lp(130) \ 128
            ' Flags 25–32 are bits 0–7 of byte 146.
            For i = 25 To 32
                a.blman.player_index(i) = (a.blman.lp(146) Mod (2 ^ (i - 24))) \ (2 ^ (i - 25))
            Next
            ' Flags 33, 37, 38 and 41 are top bits, 34 is bit 5 of byte 149, 35–36 are bits 2–3 of
            ' 151, and 39–40 are bits 0–1 of 152.
            a.blman.player_index(33) = a.blman.lp(148) \ 128
            a.blman.player_index(34) = (a.blman.lp(149) Mod 64) \ 32
            For i = 35 To 36
                a.blman.player_index(i) = (a.blman.lp(151) Mod (2 ^ (i - 32))) \ (2 ^ (i - 33))
            Next
            a.blman.player_index(37) = a.blman.lp(149) \ 128
            a.blman.player_index(38) = a.blman.lp(151) \ 128
            For i = 39 To 40
                a.blman.player_index(i) = (a.blman.lp(152) Mod (2 ^ (i - 38))) \ (2 ^ (i - 39))
            Next
            a.blman.player_index(41) = a.blman.lp(147) \ 128
            ' The hero is registered under the fixed id 16777376 in the name dictionary and in
            ' slot 8158 of man. The old key is removed first so Add does not throw when a save is
            ' opened again.
            If a.player_name.ContainsKey(16777376UI) = True Then
                a.player_name.Remove(16777376UI)
            End If
            a.player_name.Add(16777376UI, a.blman.name)
            a.man(8158).name = a.blman.name
            a.man(8158).id = 16777376UI
            a.man(8158).name_str = a.man(8158).id & Chr(9) & a.man(8158).name
            '球队信息
            ReDim a.mlclub(321)
            For i = 0 To 321
                ReDim a.mlclub(i).fullname_byte(69)
                For j = 0 To 69
                    a.mlclub(i).fullname_byte(j) = a.savefile_byte(3850238 + 1896 * i + j)
                Next
                a.mlclub(i).fullname = System.Text.Encoding.UTF8.GetString(a.mlclub(i).fullname_byte)
                ReDim a.mlclub(i).id(31)
                ReDim a.mlclub(i).id_str(31)
                ReDim a.mlclub(i).number(31)
                ReDim a.mlclub(i).state(31)
                ReDim a.mlclub(i).physicalforce(31)
                ReDim a.mlclub(i).tire(31)
                ReDim a.mlclub(i).compact(31)
                ReDim a.mlclub(i).wage(31)
                ReDim a.mlclub(i).jinsai(31)
                ' Each club has 32 squad records of 32 bytes at 57968 + 1232*club + 32*slot, so
                ' club 1 slot 2 starts at 59264. The id is bytes 0–3 little-endian, the state is
                ' the low nibble of byte 20, compact is the top six bits of byte 25, and the wage
                ' is bytes 26–27 little-endian.
                For n = 0 To 31
                    a.mlclub(i).id(n) = a.savefile_byte(57968 + 1232 * i + 32 * n) + a.savefile_byte(57969 + 1232 * i + 32 * n) * 256 + a.savefile_byte(57970 + 1232 * i + 32 * n) * 65536 + a.savefile_byte(57971 + 1232 * i + 32 * n) * 16777216
                    a.mlclub(i).number(n) = a.savefile_byte(57974 + 1232 * i + 32 * n)
                    a.mlclub(i).state(n) = a.savefile_byte(57988 + 1232 * i + 32 * n) Mod 16
                    a.mlclub(i).physicalforce(n) = a.savefile_byte(57989 + 1232 * i + 32 * n)
                    a.mlclub(i).tire(n) = a.savefile_byte(57990 + 1232 * i + 32 * n)
                    a.mlclub(i).compact(n) = a.savefile_byte(57993 + 1232 * i + 32 * n) \ 4
                    a.mlclub(i).wage(n) = a.savefile_byte(57994 + 1232 * i + 32 * n) + a.savefile_byte(57995 + 1232 * i + 32 * n) * 256
                    a.mlclub(i).jinsai(n) = a.savefile_byte(57992 + 1232 * i + 32 * n)
                Next
            Next
            内存写入ToolStripMenuItem.Enabled = False
            保存BL存档ToolStripMenuItem.Enabled = True
            ' The menus switch to loaded-save mode, and the team view is then filled by calling
            ' its click handler directly with Nothing arguments.
            BL信息ToolStripMenuItem.Enabled = False
            BLToolStripMenuItem.Enabled = True
            主角信息ToolStripMenuItem.Enabled = True
            主角技能卡ToolStripMenuItem.Enabled = True
            球队信息ToolStripMenuItem.Enabled = True

            球队信息ToolStripMenuItem_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Changed sections are written into the in-memory buffer and both checksums rebuilt before a
    ''' destination is asked for. Cancelling the dialog still leaves the buffer and the cleared
    ''' flags updated.
    ''' </summary>
    Private Sub 保存BL存档ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存BL存档ToolStripMenuItem.Click
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer
        Dim n As Integer
        Dim i2 As Short
        Dim j2 As Integer
        Dim k2 As Integer
        Dim l2 As UInteger
        Dim m2 As Short
        Dim n2 As Integer
        Dim o2 As UInteger
        Dim p2 As Short
        Dim q2 As Integer
        Dim r2 As Integer

        ' The hero section is written only when flagged, and the flag is cleared afterwards so a
        ' later save skips it unless it is edited again.
        If a.writetype.blman = 1 Then
            ' The name bytes are copied and zero-padded to 32, and an array longer than 32 leaves
            ' the stored name as it was.
            q2 = a.blman.name_byte.Length
            If q2 = 0 Then
                For i = 0 To 31
                    a.savefile_byte(1468056 + i) = 0
                Next
            ElseIf q2 >= 1 AndAlso q2 <= 32 Then
                For j = 0 To a.blman.name_byte.Length - 1
                    a.savefile_byte(1468056 + j) = a.blman.name_byte(j)
                Next
                For k = a.blman.name_byte.Length To 31
                    a.savefile_byte(1468056 + k) = 0
                Next
            ElseIf q2 > 32 Then
            End If
            ' The back name is handled the same way but writes only bytes 0–14, so byte 15 of the
            ' 16 read at open keeps its file value.
            r2 = a.blman.backname_byte.Length
            If r2 = 0 Then
                For l = 0 To 14
                    a.savefile_byte(1468088 + l) = 0
                Next
            ElseIf r2 >= 1 AndAlso r2 <= 15 Then
                For m = 0 To a.blman.backname_byte.Length - 1
                    a.savefile_byte(1468088 + m) = a.blman.backname_byte(m)
                Next
                For n = a.blman.backname_byte.Length To 14
                    a.savefile_byte(1468088 + n) = 0
                Next
            ElseIf r2 > 15 Then
            End If
            a.savefile_byte(1030972) = a.blman.kicking0
            a.savefile_byte(1030973) = a.blman.dribbling0
            a.savefile_byte(1030974) = a.blman.balance0
            a.savefile_byte(1030975) = a.blman.power0
            a.savefile_byte(1030976) = a.blman.speed0
            a.savefile_byte(1030977) = a.blman.stamina0
            ' The whole 220-byte record goes back as is, so fields edited in blman but not packed
            ' into lp are lost.
            For i2 = 0 To 219
                a.savefile_byte(3850016 + i2) = a.blman.lp(i2)
            Next
            a.writetype.blman = 0
        End If
        ' Each id is split into four little-endian bytes, and in the last one multiplication binds
        ' before \, giving id \ 16777216. For example, id 16777376 yields A0, 00, 00, 01.
        If a.writetype.blclubplayer = 1 Then
            For j2 = 0 To 321
                For k2 = 0 To 31
                    a.savefile_byte(57968 + 1232 * j2 + 32 * k2) = a.mlclub(j2).id(k2) Mod 256
                    a.savefile_byte(57969 + 1232 * j2 + 32 * k2) = (a.mlclub(j2).id(k2) Mod 65536) \ 256
                    a.savefile_byte(57970 + 1232 * j2 + 32 * k2) = (a.mlclub(j2).id(k2) \ 65536) Mod 256
                    a.savefile_byte(57971 + 1232 * j2 + 32 * k2) = a.mlclub(j2).id(k2) \ 65536 * 256
                    a.savefile_byte(57974 + 1232 * j2 + 32 * k2) = a.mlclub(j2).number(k2)
                    a.savefile_byte(57988 + 1232 * j2 + 32 * k2) = a.mlclub(j2).state(k2)
                    a.savefile_byte(57989 + 1232 * j2 + 32 * k2) = a.mlclub(j2).physicalforce(k2)
                    a.savefile_byte(57990 + 1232 * j2 + 32 * k2) = a.mlclub(j2).tire(k2)
                    ' compact returns to the top six bits with bits 0–1 cleared. The wage is
                    ' written at bytes 26–27 and again at 28–29.
                    a.savefile_byte(57993 + 1232 * j2 + 32 * k2) = a.mlclub(j2).compact(k2) * 4
                    a.savefile_byte(57994 + 1232 * j2 + 32 * k2) = a.mlclub(j2).wage(k2) Mod 256
                    a.savefile_byte(57995 + 1232 * j2 + 32 * k2) = a.mlclub(j2).wage(k2) \ 256
                    a.savefile_byte(57996 + 1232 * j2 + 32 * k2) = a.mlclub(j2).wage(k2) Mod 256
                    a.savefile_byte(57997 + 1232 * j2 + 32 * k2) = a.mlclub(j2).wage(k2) \ 256
                    a.savefile_byte(57992 + 1232 * j2 + 32 * k2) = a.mlclub(j2).jinsai(k2)
                Next
            Next
            a.writetype.blclubplayer = 0
        End If


        ' The second checksum starts at offset 384 and is stored at 392–395 (slice indices 8–11).
        ' The first checksum covers those bytes, so the second is taken before it.
        ReDim a.savefile1_byte(a.savefile_byte.Length - 385)
        ' ReDim to Length-385 gives Length-384 elements, covering offset 384 to the end. Zeroing
        ' slice bytes 8–11 keeps the stored checksum out of its own input.
        For o2 = 0 To (a.savefile1_byte.Length - 1)
            a.savefile1_byte(o2) = a.savefile_byte(o2 + 384)
        Next
        For p2 = 8 To 11
            a.savefile1_byte(p2) = 0
        Next
        ' GetCrc32 takes a path, so the slice goes to a temporary file in Documents that is
        ' deleted once the value is read.
        My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_BL.bin", a.savefile1_byte, False)

        crc32_int = CRC32.GetCrc32(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_BL.bin")

        ' Hex drops leading zeros, so the padding loop adds 8 minus the length of zeros. Pairs
        ' taken right to left store the value little-endian: 0x1A2B3C becomes "001A2B3C" and then
        ' 3C, 2B, 1A, 00. Each "&h.." string is converted to Byte implicitly.
        crc32_str = Hex(crc32_int)
        If crc32_str.Length < 8 Then
            For q2 = 0 To (7 - crc32_str.Length)
                crc32_str = "0" & crc32_str
            Next
        End If
        a.savefile_byte(392) = "&h" & Mid(crc32_str, 7, 2)
        a.savefile_byte(393) = "&h" & Mid(crc32_str, 5, 2)
        a.savefile_byte(394) = "&h" & Mid(crc32_str, 3, 2)
        a.savefile_byte(395) = "&h" & Mid(crc32_str, 1, 2)
        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_BL.bin")

        ' The same steps run from offset 256, with the checksum stored at 264–267.
        ReDim a.savefile1_byte(a.savefile_byte.Length - 257)
        For l2 = 0 To (a.savefile1_byte.Length - 1)
            a.savefile1_byte(l2) = a.savefile_byte(l2 + 256)
        Next
        For m2 = 8 To 11
            a.savefile1_byte(m2) = 0
        Next
        My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_BL.bin", a.savefile1_byte, False)

        crc32_int = CRC32.GetCrc32(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_BL.bin")

        crc32_str = Hex(crc32_int)
        If crc32_str.Length < 8 Then
            For n2 = 0 To (7 - crc32_str.Length)
                crc32_str = "0" & crc32_str
            Next
        End If
        a.savefile_byte(264) = "&h" & Mid(crc32_str, 7, 2)
        a.savefile_byte(265) = "&h" & Mid(crc32_str, 5, 2)
        a.savefile_byte(266) = "&h" & Mid(crc32_str, 3, 2)
        a.savefile_byte(267) = "&h" & Mid(crc32_str, 1, 2)
        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_BL.bin")
        ' The dialog defaults to the opened file's path, so accepting it overwrites the original,
        ' while the backup made at open remains.
        savefiledialog.FileName = openfiledialog.FileName
        savefiledialog.Filter = "*.bin|*.bin"
        If savefiledialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The entire buffer, both checksums included, is written in a single call.
            My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, a.savefile_byte, False)
        End If
    End Sub

#Region " Windows FORM Designer 生成的代码 "

#End Region

End Class
