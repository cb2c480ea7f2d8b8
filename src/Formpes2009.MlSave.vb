' Loads a league-mode save file into in-memory tables, lets the user edit them, and writes them
' back with a new CRC32 checksum; it also drives the menus and list views used to edit club and
' player data. Opening a save first makes a timestamped backup, then decodes team-member, person
' and team records from the single byte array savefileml_byte. The save handler patches that same
' array, so it depends on the open handler having run first. The editing items fill ListView1 and
' ListView2 and pass the selected row numbers to dialogs through userow and a.userow1. The
' suspension item writes bytes straight into another process through WriteProcessMemory.
Imports System.runtime.interopservices
Imports System.Resources

Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog suggests a default path under the user's Documents folder. Nothing happens on
    ''' cancel or when the chosen file does not exist; otherwise the file is backed up, read whole,
    ''' and every table below is rebuilt from scratch.
    ''' </summary>
    Private Sub 打开ML存档ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 打开ML存档ToolStripMenuItem.Click
        openfiledialog.FileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\KONAMI\Pro Evolution Soccer 2010\save\PES2010_ML01.bin"
        openfiledialog.Filter = "PES2010_ML01.bin|*.bin|*.*|*.*"
        If openfiledialog.ShowDialog() = DialogResult.OK Then
            If My.Computer.FileSystem.FileExists(openfiledialog.FileName) = False Then Return '避免没有文件时，出现崩溃错误！
            Dim savefile_bakup As String '声明一个字符变量,为文件备份名
            Dim str(0 To 10) As String 'str()和当前时间组合成文件备份名
            Dim i_ml, j_ml, k_ml, g_ml, a_ml, b_ml, c_ml, d_ml, e_ml As Integer 'ML有9个，
            ' The date and time parts are not zero-padded and are joined with "-", so the backup
            ' name length varies. Because CopyFile is told to overwrite, two opens within the same
            ' second share one backup file.
            str(0) = Now.Year.ToString : str(1) = "-" : str(2) = Now.Month.ToString : str(3) = "-" : str(4) = Now.Day.ToString : str(5) = "-" : str(6) = Now.Hour.ToString : str(7) = "-" : str(8) = Now.Minute.ToString : str(9) = "-" : str(10) = Now.Second.ToString
            savefile_bakup = Join(str, "") '生成一个savefilename文件备份名
            My.Computer.FileSystem.CopyFile(openfiledialog.FileName, openfiledialog.FileName & "(" & savefile_bakup & ").bak", True) '自动备份文件
            ' The whole file stays in memory. Every later offset indexes this array, and the save
            ' handler writes this same array back out.
            savefileml_byte = My.Computer.FileSystem.ReadAllBytes(openfiledialog.FileName) '读取文件到savefileml_byte
            modifytype = ""
            ListView1.Clear()
            ListView2.Clear()
            a.readpes = False

            ' There are 8160 member records of 296 bytes, starting at byte 734944. Record i starts
            ' at 734944 + 296*i; for example, record 2 starts at 735536. The raw bytes are kept in
            ' lp because the save handler copies lp back verbatim.
            ReDim pes2010mlteam_menber(0 To 8159)
            mlplayer_number.Clear()
            For i_ml = 0 To 8159
                ReDim pes2010mlteam_menber(i_ml).lp(0 To 295)
                For j_ml = 0 To 295
                    pes2010mlteam_menber(i_ml).lp(j_ml) = savefileml_byte(734944 + 296 * i_ml + j_ml)
                Next
                ' Four little-endian bytes form the id. For example, bytes 57, 48, 0, 0 give 57 +
                ' 48*256 = 12345.
                pes2010mlteam_menber(i_ml).menber_id = pes2010mlteam_menber(i_ml).lp(0) + pes2010mlteam_menber(i_ml).lp(1) * 256 + pes2010mlteam_menber(i_ml).lp(2) * 256 * 256 + pes2010mlteam_menber(i_ml).lp(3) * 256 * 256 * 256
                ' Only the first record with a given id is indexed; later duplicates stay in the
                ' array but cannot be found through mlplayer_number.
                If mlplayer_number.ContainsKey(pes2010mlteam_menber(i_ml).menber_id) = False Then mlplayer_number.Add(pes2010mlteam_menber(i_ml).menber_id, i_ml)
                ' The team id is two little-endian bytes. The next few fields are single bytes at
                ' fixed positions, while salary (4 bytes at 284) and loyalty (2 bytes at 288) are
                ' little-endian multi-byte values.
                pes2010mlteam_menber(i_ml).team_id = pes2010mlteam_menber(i_ml).lp(4) + pes2010mlteam_menber(i_ml).lp(5) * 256
                pes2010mlteam_menber(i_ml).number = pes2010mlteam_menber(i_ml).lp(8)
                pes2010mlteam_menber(i_ml).condition = pes2010mlteam_menber(i_ml).lp(16)
                pes2010mlteam_menber(i_ml).stamina = pes2010mlteam_menber(i_ml).lp(20)
                pes2010mlteam_menber(i_ml).fatigue = pes2010mlteam_menber(i_ml).lp(21)
                pes2010mlteam_menber(i_ml).salary = pes2010mlteam_menber(i_ml).lp(284) + pes2010mlteam_menber(i_ml).lp(285) * 256 + pes2010mlteam_menber(i_ml).lp(286) * 256 * 256 + pes2010mlteam_menber(i_ml).lp(287) * 256 * 256 * 256
                pes2010mlteam_menber(i_ml).loyalty = pes2010mlteam_menber(i_ml).lp(288) + pes2010mlteam_menber(i_ml).lp(289) * 256
                pes2010mlteam_menber(i_ml).unhappy = pes2010mlteam_menber(i_ml).lp(294)
            Next


            ' The person table has 8160 entries. Entries 0–7999 are copied from man, and the last
            ' 160 are decoded from 220-byte records starting at byte 3396400.
            ReDim pes2010mlman(0 To 8159)
            a.mlman_number.Clear()
            For j_ml = 0 To 7999
                pes2010mlman(j_ml).id = man(j_ml).id
                pes2010mlman(j_ml).name = man(j_ml).name
                pes2010mlman(j_ml).name_str = man(j_ml).name_str
            Next
            For j_ml = 8000 To 8159
                ' Each record holds a 4-byte little-endian id at its start and a 46-byte name at
                ' offset 50. The name is decoded as UTF-8, including any zero padding, which ends
                ' up inside the string.
                pes2010mlman(j_ml).id = savefileml_byte(3396400 + 220 * (j_ml - 8000)) + savefileml_byte(3396401 + 220 * (j_ml - 8000)) * 256 + savefileml_byte(3396402 + 220 * (j_ml - 8000)) * 65536 + savefileml_byte(3396403 + 220 * (j_ml - 8000)) * 16777216
                ReDim pes2010mlman(j_ml).name_byte(0 To 45)
                For i_ml = 0 To 45
                    pes2010mlman(j_ml).name_byte(i_ml) = savefileml_byte(3396450 + 220 * (j_ml - 8000) + i_ml)
                Next
                pes2010mlman(j_ml).name = System.Text.Encoding.UTF8.GetString(pes2010mlman(j_ml).name_byte)
                ' name_str is the id and the name separated by a tab character.
                pes2010mlman(j_ml).name_str = pes2010mlman(j_ml).id & Chr(9) & pes2010mlman(j_ml).name
            Next
            ' This builds the id-to-index lookup; when ids repeat, the lowest index wins.
            For i_ml = 0 To 8159
                If a.mlman_number.Contains(pes2010mlman(i_ml).id) = False Then a.mlman_number.Add(pes2010mlman(i_ml).id, i_ml)
            Next


            '将ml队员表的id对应到球员名
            For i_ml = 0 To 8159
                ' When the id is known, the id text is followed directly by the name with no
                ' separator, e.g. 12345 and a name give "12345Name". Otherwise only the id number
                ' is stored.
                If a.mlman_number.Contains(pes2010mlteam_menber(i_ml).menber_id) = True Then
                    pes2010mlteam_menber(i_ml).menber_id_str = pes2010mlteam_menber(i_ml).menber_id & pes2010mlman(Val(a.mlman_number(pes2010mlteam_menber(i_ml).menber_id).ToString)).name
                Else
                    pes2010mlteam_menber(i_ml).menber_id_str = pes2010mlteam_menber(i_ml).menber_id
                End If
            Next


            ' There are 171 team records of 1896 bytes, starting at byte 355744. Each has a 2-byte
            ' id first and a 70-byte UTF-8 name right after it.
            ReDim pes2010mlteam(0 To 170)
            a.mlteam_number.Clear()
            For i_ml = 0 To 170
                pes2010mlteam(i_ml).id = savefileml_byte(355744 + 1896 * i_ml) + savefileml_byte(355745 + 1896 * i_ml) * 256
                If a.mlteam_number.ContainsKey(pes2010mlteam(i_ml).id) = False Then a.mlteam_number.Add(pes2010mlteam(i_ml).id, i_ml)
                Dim mlteam_table As New Hashtable
                Dim temp_count As Integer = 0
                ' For each team, all 8160 member records are scanned and the distinct member ids
                ' are collected in the order found. The hashtable is keyed 0..n-1, so the
                ' read-back loop below recovers that order.
                For j_ml = 0 To pes2010mlteam_menber.Length - 1
                    If pes2010mlteam_menber(j_ml).team_id = pes2010mlteam(i_ml).id Then
                        If mlteam_table.ContainsValue(pes2010mlteam_menber(j_ml).menber_id) = False Then
                            mlteam_table.Add(temp_count, pes2010mlteam_menber(j_ml).menber_id)
                            temp_count = temp_count + 1
                        End If
                    End If
                Next
                ' If no member matches the team, temp_count is 0 and the bounds become 0 To -1,
                ' which yields an empty array.
                ReDim pes2010mlteam(i_ml).menber_id(0 To temp_count - 1)
                For j_ml = 0 To mlteam_table.Count - 1
                    pes2010mlteam(i_ml).menber_id(j_ml) = Val(mlteam_table(j_ml).ToString)
                Next
                mlteam_table = Nothing
                ReDim pes2010mlteam(i_ml).name_byte(0 To 69)
                For j_ml = 0 To 69
                    pes2010mlteam(i_ml).name_byte(j_ml) = savefileml_byte(355746 + 1896 * i_ml + j_ml)
                Next
                pes2010mlteam(i_ml).name = System.Text.Encoding.UTF8.GetString(pes2010mlteam(i_ml).name_byte)
                ReDim pes2010mlteam(i_ml).fans(0 To 1)
                For j_ml = 0 To 1
                    ' Fans come from a separate table with a stride of 1736 bytes starting at byte
                    ' 10260, holding two 4-byte values per team. For example, team 1's second
                    ' value starts at 10260 + 1736 + 4 = 12000.
                    pes2010mlteam(i_ml).fans(j_ml) = savefileml_byte(10260 + 1736 * i_ml + 4 * j_ml) + savefileml_byte(10261 + 1736 * i_ml + 4 * j_ml) * 256 + savefileml_byte(10262 + 1736 * i_ml + 4 * j_ml) * 256 * 256 + savefileml_byte(10263 + 1736 * i_ml + 4 * j_ml) * 256 * 256 * 256
                Next
            Next
            内存写入ToolStripMenuItem.Enabled = False
            保存ML存档ToolStripMenuItem.Enabled = True : BL信息ToolStripMenuItem.Enabled = False : MLToolStripMenuItem.Enabled = True
            显示全体球员ToolStripMenuItem1.Enabled = True : 显示球队ToolStripMenuItem1.Enabled = True
            显示球队ToolStripMenuItem1_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Only the groups whose a.writetype flag is 1 are written back into savefileml_byte, and each
    ''' flag is reset to 0 once its group has been written. The file is then re-checksummed and
    ''' written wherever the user chooses.
    ''' </summary>
    Private Sub 保存ML存档ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存ML存档ToolStripMenuItem.Click
        Dim i_ml, j_ml, k_ml, g_ml, a_ml, b_ml, c_ml, d_ml, e_ml As Integer 'ML有9个，
        If a.writetype.pes2010mlteammenber = 1 Then
            For j_ml = 0 To pes2010mlteam_menber.Length - 1
                For i_ml = 0 To 295
                    ' Only the raw lp bytes are copied back, so edits count only if they were made
                    ' to lp. The decoded fields such as salary are not re-encoded here.
                    savefileml_byte(734944 + 296 * j_ml + i_ml) = pes2010mlteam_menber(j_ml).lp(i_ml)
                Next
            Next
            a.writetype.pes2010mlteammenber = 0
        End If
        If a.writetype.pes2010mlteam = 1 Then
            For j_ml = 0 To 170
                For i_ml = 0 To 1
                    ' This reverses the little-endian decode. For example, 70000 gives 112, 17, 1,
                    ' 0, and 112 + 17*256 + 1*65536 = 70000.
                    savefileml_byte(10260 + 1736 * j_ml + 4 * i_ml) = pes2010mlteam(j_ml).fans(i_ml) Mod 256
                    savefileml_byte(10261 + 1736 * j_ml + 4 * i_ml) = (pes2010mlteam(j_ml).fans(i_ml) Mod 65536) \ 256
                    savefileml_byte(10262 + 1736 * j_ml + 4 * i_ml) = pes2010mlteam(j_ml).fans(i_ml) \ 65536 Mod 256
                    savefileml_byte(10263 + 1736 * j_ml + 4 * i_ml) = pes2010mlteam(j_ml).fans(i_ml) \ 65536 \ 256
                Next
                ' The name goes into 16 consecutive 70-byte slots from offset 2 of each team
                ' record, which is 1120 bytes and fits inside the 1896-byte record.
                For i_ml = 0 To 15
                    ' Shorter names are zero-padded to 70 bytes, and longer ones are cut to their
                    ' first 70 bytes.
                    Select Case pes2010mlteam(j_ml).name_byte.Length
                        Case 0
                            For k_ml = 0 To 69
                                savefileml_byte(355746 + 1896 * j_ml + 70 * i_ml + k_ml) = 0
                            Next
                        Case 1 To 69
                            For k_ml = 0 To pes2010mlteam(j_ml).name_byte.Length - 1
                                savefileml_byte(355746 + 1896 * j_ml + 70 * i_ml + k_ml) = pes2010mlteam(j_ml).name_byte(k_ml)
                            Next
                            For k_ml = pes2010mlteam(j_ml).name_byte.Length To 69
                                savefileml_byte(355746 + 1896 * j_ml + 70 * i_ml + k_ml) = 0
                            Next
                        Case Is >= 70
                            For k_ml = 0 To 69
                                savefileml_byte(355746 + 1896 * j_ml + 70 * i_ml + k_ml) = pes2010mlteam(j_ml).name_byte(k_ml)
                            Next
                    End Select
                Next

            Next
            a.writetype.pes2010mlteam = 0
        End If

        ' The copy takes everything from byte 384 onward, so index 8 of the copy is byte 392 of
        ' the file, where the checksum is stored. Bytes 8–11 are zeroed before the CRC32 is taken
        ' over the temporary file.
        ReDim a.savefile1_byte(0 To savefileml_byte.Length - 1 - 384)
        For i_ml = 0 To a.savefile1_byte.Length - 1
            a.savefile1_byte(i_ml) = savefileml_byte(i_ml + 384)
        Next
        For c_ml = 8 To 11
            a.savefile1_byte(c_ml) = 0
        Next
        My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_ML.bin", a.savefile1_byte, False)

        crc32_int = crc32.GetCrc32(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_ML.bin")
        crc32_str = Hex(crc32_int)
        ' The hex string is left-padded to 8 digits; for example, "1A2B3C" becomes "001A2B3C".
        If crc32_str.Length < 8 Then
            For i_ml = 0 To 7 - crc32_str.Length
                crc32_str = "0" & crc32_str
            Next
        End If
        ' The checksum is stored little-endian: the last two hex digits go to 392. Each
        ' "&h"-prefixed string converts implicitly to a Byte, so "001A2B3C" gives 3C, 2B, 1A, 00
        ' at bytes 392–395.
        savefileml_byte(392) = "&h" & Mid(crc32_str, 7, 2)
        savefileml_byte(393) = "&h" & Mid(crc32_str, 5, 2)
        savefileml_byte(394) = "&h" & Mid(crc32_str, 3, 2)
        savefileml_byte(395) = "&h" & Mid(crc32_str, 1, 2)

        ' The temporary file is removed before the destination is asked for. If that dialog is
        ' cancelled, the patched bytes remain only in memory.
        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_ML.bin")
        savefiledialog.FileName = openfiledialog.FileName
        savefiledialog.Filter = "*.bin|*.bin"
        If savefiledialog.ShowDialog() = DialogResult.OK Then
            My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, savefileml_byte, False)
        End If
    End Sub
    ''' <summary>
    ''' Shows the menu set for the chosen game. In the player list modes, copy and paste are
    ''' enabled only when ListView2 has a selection.
    ''' </summary>
    Private Sub 编辑ToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) Handles 编辑ToolStripMenuItem.MouseEnter
        Dim listview2_focus As Integer
        Select Case game_choice
            Case "pes2009"
                BL信息ToolStripMenuItem.Visible = True : ML球队信息ToolStripMenuItem.Visible = True : ML其他信息ToolStripMenuItem.Visible = True : ML初始资金ToolStripMenuItem.Visible = True : 显示球队名ToolStripMenuItem.Visible = True
                BLToolStripMenuItem.Visible = False : 显示球队ToolStripMenuItem.Visible = False : 显示国籍ToolStripMenuItem.Visible = False : MLToolStripMenuItem.Visible = False
                ' Focus() is a call that moves input focus to ListView2 and returns whether it
                ' succeeded. Thanks to AndAlso, it runs only in the two player modes.
                If (a.modifytype1 = "all players" Or a.modifytype1 = "team players") AndAlso ListView2.Focus = True Then
                    If ListView2.SelectedItems.Count > 0 Then 复制ToolStripMenuItem.Enabled = True : 粘贴ToolStripMenuItem.Enabled = True Else 复制ToolStripMenuItem.Enabled = False : 粘贴ToolStripMenuItem.Enabled = False
                End If
            Case "pes2010"
                BL信息ToolStripMenuItem.Visible = False : ML球队信息ToolStripMenuItem.Visible = False : ML其他信息ToolStripMenuItem.Visible = False : ML初始资金ToolStripMenuItem.Visible = False : 显示球队名ToolStripMenuItem.Visible = False
                BLToolStripMenuItem.Visible = True : 显示球队ToolStripMenuItem.Visible = True : 显示国籍ToolStripMenuItem.Visible = True : MLToolStripMenuItem.Visible = True
                Select Case modifytype
                    ' These seven pes2010 modes all show editable players in ListView2.
                    Case "all edit players", "edit team", "team edit players", "team edit players +", "edit nation", "nation edit players", "nation edit players +"
                        If ListView2.Focus = True Then
                            listview2_focus = ListView2.SelectedItems.Count
                            If listview2_focus > 0 Then 复制ToolStripMenuItem.Enabled = True : 粘贴ToolStripMenuItem.Enabled = True Else 复制ToolStripMenuItem.Enabled = False : 粘贴ToolStripMenuItem.Enabled = False
                        End If

                End Select
        End Select
    End Sub

    Private Sub BL信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BL信息ToolStripMenuItem.Click
        ' Show is modeless, so this form disables itself to keep input in the dialog.
        Dialogpes2009blman.Show()
        Enabled = False
    End Sub
    Private Sub ML球队信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ML球队信息ToolStripMenuItem.Click
        Dim i_ml As Short
        modifytype = "mlclub"
        ListView1.Clear()
        Select Case language
            Case "Chinese"
                ListView1.Columns.Add("ID", 40) : ListView1.Columns.Add("球队", 100) : ListView1.Columns.Add("资金", 100) : ListView1.Columns.Add("转会限额", 100)
            Case Else
                ListView1.Columns.Add("ID", 40) : ListView1.Columns.Add("Club", 100) : ListView1.Columns.Add("P", 100) : ListView1.Columns.Add("Transfer", 100)
        End Select
        ListView1.BeginUpdate()
        ' The list has one row per club, 192 in all. Each item's text is the club index, which the
        ' editing handlers read back with Val.
        For i_ml = 0 To 191
            ListView1.Items.Add(i_ml)
            ListView1.Items(i_ml).SubItems.Add(mlclub(i_ml).fullname)
            ListView1.Items(i_ml).SubItems.Add(mlclub(i_ml).mlmoney)
            ListView1.Items(i_ml).SubItems.Add(mlclub(i_ml).transfer)
            ListView1.Items(i_ml).SubItems.Add("")
            ListView1.Items(i_ml).SubItems.Add("")
        Next
        ListView1.EndUpdate()
    End Sub

    Private Sub 球队修改ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 球队修改ToolStripMenuItem.Click
        Dim listview1_selectrow As Short
        ' With nothing selected, the dialog does not open.
        If ListView1.SelectedItems.Count > 0 Then
            ' The chosen club indices are stored in userow and their count in a.userow_count for
            ' Dialogpes2009mlclub to read.
            ReDim userow(0 To ListView1.SelectedItems.Count - 1)

            For listview1_selectrow = 0 To ListView1.SelectedItems.Count - 1
                userow(listview1_selectrow) = Val(ListView1.SelectedItems(listview1_selectrow).Text)
            Next
            a.userow_count = ListView1.SelectedItems.Count
            Dialogpes2009mlclub.Show()
            Enabled = False
        End If
    End Sub
    Private Sub 成员修改ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 成员修改ToolStripMenuItem.Click
        Dim listview1_selectrow, i_ml As Short
        ' With no selection, userow keeps the previous selection, and the listing below shows that
        ' club.
        If ListView1.SelectedItems.Count > 0 Then
            ReDim userow(0 To ListView1.SelectedItems.Count - 1)
            For listview1_selectrow = 0 To ListView1.SelectedItems.Count - 1
                userow(listview1_selectrow) = Val(ListView1.SelectedItems(listview1_selectrow).Text)
            Next
            a.userow_count = ListView1.SelectedItems.Count
        End If

        modifytype = "mlclubplayer"
        ListView2.Clear()
        Select Case language
            Case "Chinese"
                ListView2.Columns.Add("", 30)
                ListView2.Columns.Add("ID", 60)
                ListView2.Columns.Add("球员", 100)
                ListView2.Columns.Add("号码", 60)
                ListView2.Columns.Add("状态", 60)
                ListView2.Columns.Add("体能", 60)
                ListView2.Columns.Add("疲劳", 60)
                ListView2.Columns.Add("合同", 60)
                ListView2.Columns.Add("工资", 60)
            Case Else
                ListView2.Columns.Add("", 30)
                ListView2.Columns.Add("ID", 60)
                ListView2.Columns.Add("Player", 100)
                ListView2.Columns.Add("Number", 60)
                ListView2.Columns.Add("State", 60)
                ListView2.Columns.Add("Stamina", 60)
                ListView2.Columns.Add("Fatigue", 60)
                ListView2.Columns.Add("Remaing Time", 60)
                ListView2.Columns.Add("Salary", 60)
        End Select

        ListView2.BeginUpdate()
        ' Each club has 32 player slots, and only userow(0), the first selected club, is listed.
        For i_ml = 0 To 31
            ListView2.Items.Add(i_ml)
            ListView2.Items(i_ml).SubItems.Add(mlclub(userow(0)).id(i_ml))
            Select Case game_choice
                Case "pes2009"
                    ' For pes2009 the name is found by mapping the slot id through a.id into
                    ' a.mlman. For pes2010 the name column is left blank.
                    ListView2.Items(i_ml).SubItems.Add(a.mlman(a.id(mlclub(userow(0)).id(i_ml))).name)
                Case "pes2010"
                    ListView2.Items(i_ml).SubItems.Add("")
            End Select
            ListView2.Items(i_ml).SubItems.Add(mlclub(userow(0)).number(i_ml))
            ' Only the low four bits of state are shown; for example, 35 shows as 3.
            ListView2.Items(i_ml).SubItems.Add(mlclub(userow(0)).state(i_ml) Mod 16)
            ListView2.Items(i_ml).SubItems.Add(mlclub(userow(0)).physicalforce(i_ml))
            ListView2.Items(i_ml).SubItems.Add(mlclub(userow(0)).tire(i_ml))
            ListView2.Items(i_ml).SubItems.Add(mlclub(userow(0)).compact(i_ml))

            ListView2.Items(i_ml).SubItems.Add(mlclub(userow(0)).wage(i_ml))
            ListView2.Items(i_ml).SubItems.Add("")
            ListView2.Items(i_ml).SubItems.Add("")
        Next
        ListView2.EndUpdate()
    End Sub
    Private Sub ML球员修改ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ML球员修改ToolStripMenuItem.Click
        Dim listview2_selectrow As Short
        If ListView2.SelectedItems.Count > 0 Then
            ' The item text holds the slot number (0–31) from the club listing, and these slot
            ' numbers go to the player dialog.
            ReDim a.userow1(0 To ListView2.SelectedItems.Count - 1)
            For listview2_selectrow = 0 To ListView2.SelectedItems.Count - 1
                a.userow1(listview2_selectrow) = Val(ListView2.SelectedItems(listview2_selectrow).Text)
            Next
            a.userow1_count = ListView2.SelectedItems.Count
            Dialogpes2009mlclubplayer.Show()
            Enabled = False
        End If
    End Sub

    Private Sub 禁赛ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 禁赛ToolStripMenuItem.Click
        ' For every pair of a selected club (userow) and a selected slot (a.userow1), 17 is
        ' written with a size of 1 into the process behind a.phandle.
        Dim listview_number, listview2_number, i, j As Short
        If ListView2.SelectedItems.Count > 0 Then
            ' With no ListView2 selection, a.userow1 keeps the previous slots, and those are
            ' written again.
            ReDim a.userow1(0 To ListView2.SelectedItems.Count - 1)
            For listview2_number = 0 To ListView2.SelectedItems.Count - 1
                a.userow1(listview2_number) = Val(ListView2.SelectedItems(listview2_number).Text)
            Next
            a.userow1_count = ListView2.SelectedItems.Count
        End If
        For i = 0 To a.userow_count - 1
            For j = 0 To a.userow1_count - 1
                ' The address is a.startaddr_bl - 3498992 + club*1232 + slot*32 + 132. For
                ' example, club 2 and slot 5 give an offset of 2464 + 160 + 132 = 2756 past that
                ' base.
                WriteProcessMemory(a.phandle, a.startaddr_bl - 3498992 + userow(i) * 1232 + a.userow1(j) * 32 + 132, 17, 1, 0)
            Next
        Next

    End Sub

End Class
