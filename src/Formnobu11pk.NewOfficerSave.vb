' Loads a new-officer edit file (.11Q) for the traditional-Chinese or Japanese edition into
' a.save_newmen, decodes each fixed-layout record's names, readings, history and numeric fields,
' and lists every record in ListView1. The edition in game_choice picks both the default path and
' the code page used for text (950 or 932). When a.language is "chinese-gbk", names and history
' are also converted to Simplified Chinese. The list's first column holds each record's index, and
' the edit handler reads it back into a.userow before it opens Dialognobu11pk_save_newmen and
' disables this form.
Imports System.Text
Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    Private Sub 打开新武将存档ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开新武将存档ToolStripMenuItem.Click
        ' Only these two edition values set a default path and filter. With any other game_choice
        ' the dialog keeps its previous settings, and the text fields later decode from
        ' zero-filled arrays.
        If game_choice = "nobu11pktc" Then  '中文版
            openfiledialog.FileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Koei\Nobunaga11 Tc\EDIT\SETDATA\EDATA000.11Q"
            openfiledialog.Filter = "*.11Q|*.11Q|*.*|*.*"
        ElseIf game_choice = "nobu11pk" Then '日文版
            openfiledialog.FileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Koei\Nobunaga11\EDIT\SETDATA\EDATA000.11Q"
            openfiledialog.Filter = "*.11Q|*.11Q|*.*|*.*"
        End If

        ' Cancelling the dialog, a missing file or a file that is too short all leave the records
        ' and list from an earlier load unchanged.
        If openfiledialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then    '找到文件可以读取
            If Not My.Computer.FileSystem.FileExists(openfiledialog.FileName) Then
                Exit Sub
            End If
            If My.Computer.FileSystem.GetFileInfo(openfiledialog.FileName).Length < &H126 + &H11B * &H3B5 + 1 Then
                Exit Sub
            End If
            ' The whole file is kept in a.save_newman_byte, and every field below is read from
            ' this one array.
            a.save_newman_byte = My.Computer.FileSystem.ReadAllBytes(openfiledialog.FileName)   '将文件读取到这个数组中

            Dim i, j As Integer
            ' ReDim without Preserve drops any earlier records. The upper bound &H3B6 gives 951
            ' slots, and the loop fills slots 0 to &H3B5, which is 950 records.
            ReDim a.save_newmen(&H3B6)
            ' Records are &H11B (283) bytes apart, and every offset below is from the file start
            ' for record 0, so a field of record i at offset X sits at X + 283 * i. The last
            ' record reads up to &H126 + 283 * 949 = 268,861, so a file shorter than 268,862 bytes
            ' is turned away before it is read.
            For i = 0 To &H3B5
                a.save_newmen(i).appearstate = a.save_newman_byte(&H20 + &H11B * i) '登场武将1
                ' Two-byte fields are little-endian: low byte first, high byte times 256. For
                ' example, bytes &H34 and &H12 give &H1234 = 4660. Byte times the Integer literal
                ' 256 is computed as Integer, so it cannot overflow a byte.
                a.save_newmen(i).dipositionman = CUInt(a.save_newman_byte(&H3C + &H11B * i) _
                    + a.save_newman_byte(&H3D + &H11B * i) * 256)                  '性格模仿
                a.save_newmen(i).diposition = a.save_newman_byte(&H125 + &H11B * i)     '武将性格
                ' The ReDim sizes match the field widths in the file: 8 bytes for each name and 18
                ' bytes for each reading.
                ReDim a.save_newmen(i).firstname_byte(7)
                ReDim a.save_newmen(i).firstname0_byte(7)
                ReDim a.save_newmen(i).firstname_pronunciation_byte(17)
                ReDim a.save_newmen(i).firstname_pronunciation0_byte(17)
                ReDim a.save_newmen(i).lastname_byte(7)
                ReDim a.save_newmen(i).lastname0_byte(7)
                ReDim a.save_newmen(i).lastname_pronunciation_byte(17)
                ReDim a.save_newmen(i).lastname_pronunciation0_byte(17)
                ' The text fields lie back to back within a record: first name &H40–&H47, first
                ' reading &H48–&H59, last name &H5A–&H61, last reading &H62–&H73, then history
                ' &H74–&H107. An 8-byte name holds at most four double-byte characters.
                For j = 0 To 7
                    a.save_newmen(i).firstname_byte(j) = a.save_newman_byte(&H40 + j + &H11B * i)  '武将名，2字节
                    a.save_newmen(i).lastname_byte(j) = a.save_newman_byte(&H5A + j + &H11B * i)    '武将姓，2字节
                Next
                For j = 0 To 17
                    a.save_newmen(i).firstname_pronunciation_byte(j) _
                        = a.save_newman_byte(&H48 + j + &H11B * i) '名字发音，1字节
                    a.save_newmen(i).lastname_pronunciation_byte(j) = a.save_newman_byte(&H62 + j + &H11B * i) '姓发音，1字节
                Next
                ' Encoding.Convert returns a new UTF-16 byte array that replaces the one made by
                ' ReDim above. Any zero padding from the file becomes zero UTF-16 code units.
                If game_choice = "nobu11pktc" Then
                    a.save_newmen(i).firstname0_byte = Encoding.Convert(Encoding.GetEncoding(950), _
                        Encoding.Unicode, a.save_newmen(i).firstname_byte) '将950转化为Unicode
                    a.save_newmen(i).lastname0_byte = Encoding.Convert(Encoding.GetEncoding(950), _
                        Encoding.Unicode, a.save_newmen(i).lastname_byte)
                ElseIf game_choice = "nobu11pk" Then
                    a.save_newmen(i).firstname0_byte = Encoding.Convert(Encoding.GetEncoding(932), _
                        Encoding.Unicode, a.save_newmen(i).firstname_byte) '将932转化为Unicode
                    a.save_newmen(i).lastname0_byte = Encoding.Convert(Encoding.GetEncoding(932), _
                         Encoding.Unicode, a.save_newmen(i).lastname_byte)
                    ' Readings are converted only for the Japanese edition. In the Chinese edition
                    ' the reading arrays stay as the 18 zero bytes from ReDim, which decode to
                    ' nine NUL characters.
                    a.save_newmen(i).firstname_pronunciation0_byte = Encoding.Convert(Encoding.GetEncoding(932), _
                        Encoding.Unicode, a.save_newmen(i).firstname_pronunciation_byte) '将932转化为Unicode
                    a.save_newmen(i).lastname_pronunciation0_byte = Encoding.Convert(Encoding.GetEncoding(932), _
                         Encoding.Unicode, a.save_newmen(i).lastname_pronunciation_byte)
                End If
                ' The decoded strings still carry their padding as NUL characters. The full-name
                ' step below trims it.
                a.save_newmen(i).firstname = Encoding.Unicode.GetString(a.save_newmen(i).firstname0_byte) '武将名称
                a.save_newmen(i).lastname = Encoding.Unicode.GetString(a.save_newmen(i).lastname0_byte) '武将姓氏
                ' StrConv with locale 0 maps traditional characters to simplified ones. It runs
                ' after decoding because it works on text, not bytes.
                If a.language = "chinese-gbk" Then
                    a.save_newmen(i).firstname = StrConv(a.save_newmen(i).firstname, VbStrConv.SimplifiedChinese, 0)
                    a.save_newmen(i).lastname = StrConv(a.save_newmen(i).lastname, VbStrConv.SimplifiedChinese, 0)
                End If
                a.save_newmen(i).firstname_pronunciation = Encoding.Unicode.GetString(a.save_newmen(i).firstname_pronunciation0_byte) '名字发音
                a.save_newmen(i).lastname_pronunciation = Encoding.Unicode.GetString(a.save_newmen(i).lastname_pronunciation0_byte) '姓发音

                ' IndexOf(NUL) - 1 falls in 0 to 2 only when the first NUL is at position 1, 2 or
                ' 3, meaning one to three real characters. For example, a two-character name
                ' followed by NULs gives IndexOf 2, so the value is 1 and Left keeps 2 characters.
                ' No NUL (-2), a leading NUL (-1) or a NUL at position 4 or later goes to Case
                ' Else, and the string is used whole.
                Select Case a.save_newmen(i).firstname.IndexOf(Chr(&H0)) - 1 '0最多，这个必须放在最前面
                    Case 0 To 2
                        Select Case a.save_newmen(i).lastname.IndexOf(Chr(&H0)) - 1
                            Case 0 To 2
                                ' Both parts end early, so both are cut at their first NUL before
                                ' they are joined, first name then last name.
                                a.save_newmen(i).fullname = Strings.Left(a.save_newmen(i).firstname _
                                                                 , a.save_newmen(i).firstname.IndexOf(Chr(&H0))) _
                                                           + Strings.Left(a.save_newmen(i).lastname _
                                                                 , a.save_newmen(i).lastname.IndexOf(Chr(&H0)))  '武将全称
                            ' The last name has no short NUL-terminated form here, so it is
                            ' appended untrimmed, with any padding NULs it carries.
                            Case Else
                                a.save_newmen(i).fullname = Strings.Left(a.save_newmen(i).firstname _
                                                                 , a.save_newmen(i).firstname.IndexOf(Chr(&H0))) _
                                                           + a.save_newmen(i).lastname '武将全称
                        End Select
                    ' The first name is kept whole, and the last name is trimmed by the same rule
                    ' as above.
                    Case Else
                        Select Case a.save_newmen(i).lastname.IndexOf(Chr(&H0)) - 1
                            Case 0 To 2
                                a.save_newmen(i).fullname = a.save_newmen(i).firstname _
                                                           + Strings.Left(a.save_newmen(i).lastname _
                                                                 , a.save_newmen(i).lastname.IndexOf(Chr(&H0))) '武将全称
                            Case Else
                                a.save_newmen(i).fullname = a.save_newmen(i).firstname _
                                                           + a.save_newmen(i).lastname '武将全称
                        End Select
                End Select
                ' History is 148 bytes at &H74, and it decodes with the same code page and
                ' Simplified-Chinese rule as the names. Its padding NULs are not trimmed.
                ReDim a.save_newmen(i).history_byte(147)
                ReDim a.save_newmen(i).history0_byte(147)
                For j = 0 To 147
                    a.save_newmen(i).history_byte(j) = a.save_newman_byte(&H74 + j + &H11B * i) '武将附加历史,148字节
                Next
                If game_choice = "nobu11pktc" Then
                    a.save_newmen(i).history0_byte = Encoding.Convert(Encoding.GetEncoding(950), _
                        Encoding.Unicode, a.save_newmen(i).history_byte) '将950转化为Unicode
                ElseIf game_choice = "nobu11pk" Then
                    a.save_newmen(i).history0_byte = Encoding.Convert(Encoding.GetEncoding(932), _
                        Encoding.Unicode, a.save_newmen(i).history_byte) '将932转化为Unicode
                End If
                a.save_newmen(i).history = Encoding.Unicode.GetString(a.save_newmen(i).history0_byte) '武将附加历史,148字节
                If a.language = "chinese-gbk" Then
                    a.save_newmen(i).history = StrConv(a.save_newmen(i).history, VbStrConv.SimplifiedChinese, 0)
                End If
                ' cg, the two years, the city, friends and enemy all use the same little-endian
                ' two-byte read as dipositionman.
                a.save_newmen(i).cg = CUInt(a.save_newman_byte(&H108 + &H11B * i) _
                    + a.save_newman_byte(&H109 + &H11B * i) * 256)
                a.save_newmen(i).birthyear = CUInt(a.save_newman_byte(&H10A + &H11B * i) _
                    + a.save_newman_byte(&H10B + &H11B * i) * 256)                  '武将降看年，2字节

                a.save_newmen(i).dieyear = CUInt(a.save_newman_byte(&H10C + &H11B * i) _
                    + a.save_newman_byte(&H10D + &H11B * i) * 256) '武将没落年，2字节
                a.save_newmen(i).sex = a.save_newman_byte(&H10E + &H11B * i) '武将性别以及他的官职
                ' A single byte holds two flags. Mod 2 takes the lowest bit, so sex1 is always 0
                ' or 1.
                a.save_newmen(i).sex1 = a.save_newmen(i).sex Mod 2                     '性别，0表示男性，1表示女性
                ' Integer division by &H80 keeps only the top bit of a byte, so sex2 is always 0
                ' or 1. For example, &H81 gives sex1 1 and sex2 1, while &H80 gives sex1 0 and
                ' sex2 1.
                a.save_newmen(i).sex2 = a.save_newmen(i).sex \ &H80                 '他的官职
                a.save_newmen(i).background = a.save_newman_byte(&H110 + &H11B * i)     '武将的家境
                a.save_newmen(i).belief = a.save_newman_byte(&H111 + &H11B * i)     '武将的信仰
                a.save_newmen(i).politics = a.save_newman_byte(&H118 + &H11B * i)       '武将的政治
                a.save_newmen(i).orders = a.save_newman_byte(&H119 + &H11B * i)         '武将的统率
                a.save_newmen(i).intelligence = a.save_newman_byte(&H11A + &H11B * i) '武将的智力
                a.save_newmen(i).educate = a.save_newman_byte(&H11B + &H11B * i) '武将的教养
                a.save_newmen(i).acrobatics1 = a.save_newman_byte(&H11C + &H11B * i) '特技1
                a.save_newmen(i).acrobatics2 = a.save_newman_byte(&H11D + &H11B * i) '特技2
                a.save_newmen(i).acrobatics3 = a.save_newman_byte(&H11E + &H11B * i) '特技3
                a.save_newmen(i).belongtocity = CUInt(a.save_newman_byte(&H11F + &H11B * i) _
                    + a.save_newman_byte(&H120 + &H11B * i) * 256) '武将所在的城市
                a.save_newmen(i).friends = CUInt(a.save_newman_byte(&H121 + &H11B * i) _
                    + a.save_newman_byte(&H122 + &H11B * i) * 256) '武将的亲近武将
                a.save_newmen(i).enemy = CUInt(a.save_newman_byte(&H123 + &H11B * i) _
                    + a.save_newman_byte(&H124 + &H11B * i) * 256) '武将的厌恶武将
                a.save_newmen(i).justice = a.save_newman_byte(&H126 + &H11B * i) '武将的情义
            Next
            ' After a full load, readnobu is cleared, modifytype is set to "save_newmen" and the
            ' save menu item is enabled. A load that exits early changes none of these.
            a.readnobu = False
            保存新武将存档ToolStripMenuItem.Enabled = True
            a.modifytype = "save_newmen"
            ' Clear removes both the items and the columns. Items are then added from index 0 in
            ' order, so Items(i) below is always the row for record i.
            ListView1.Clear()
            ListView1.Columns.Add("序号", 40)
            ListView1.Columns.Add("武将", 100)
            ListView1.Columns.Add("登场", 50)
            ListView1.Columns.Add("政治", 50)
            ListView1.Columns.Add("统率", 50)
            ListView1.Columns.Add("智力", 50)
            ListView1.Columns.Add("教养", 50)
            ListView1.Columns.Add("相性", 50)
            ListView1.Columns.Add("出生", 50)
            ListView1.Columns.Add("死亡", 50)
            ListView1.Columns.Add("性别", 50)
            ListView1.Columns.Add("仕官", 50)
            ListView1.Columns.Add("出身", 50)
            ListView1.Columns.Add("信仰", 50)
            ListView1.Columns.Add("特技一", 80)
            ListView1.Columns.Add("特技二", 80)
            ListView1.Columns.Add("特技三", 80)
            ListView1.Columns.Add("所在地", 80)
            ListView1.Columns.Add("情义", 50)
            ' BeginUpdate and EndUpdate stop the list from repainting during 950 row additions.
            ListView1.BeginUpdate()
            For i = 0 To &H3B5
                ListView1.Items.Add(CStr(i))
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).fullname)
                ' Each name lookup is guarded by the index range its table is read with, and an
                ' out-of-range byte shows an empty cell instead of indexing the table. Since sex1
                ' and sex2 can only be 0 or 1, their Case Else branches never run.
                Select Case a.save_newmen(i).appearstate
                    Case 0 To 1
                        ListView1.Items(i).SubItems.Add(a.save_newmen_appearstate_name(a.save_newmen(i).appearstate))
                    Case Else
                        ListView1.Items(i).SubItems.Add("")
                End Select
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).politics)
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).orders)
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).intelligence)
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).educate)
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).diposition)
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).birthyear)
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).dieyear)
                Select Case a.save_newmen(i).sex1
                    Case 0 To 1
                        ListView1.Items(i).SubItems.Add(a.save_newmen_sex_name(a.save_newmen(i).sex1))
                    Case Else
                        ListView1.Items(i).SubItems.Add("")
                End Select
                Select Case a.save_newmen(i).sex2
                    Case 0 To 1
                        ListView1.Items(i).SubItems.Add(a.save_newmen_shiguan_name(a.save_newmen(i).sex2))
                    Case Else
                        ListView1.Items(i).SubItems.Add("")
                End Select
                ' A Byte is never below zero, so only the upper bound matters here. Background
                ' uses 0 to 13 and the three specialties use 0 to &H12 (18).
                If a.save_newmen(i).background >= &H0 And a.save_newmen(i).background <= &HD Then
                    ListView1.Items(i).SubItems.Add(a.save_newmen_background_name(a.save_newmen(i).background))
                Else
                    ListView1.Items(i).SubItems.Add("")
                End If
                Select Case a.save_newmen(i).belief
                    Case 0 To 2
                        ListView1.Items(i).SubItems.Add(a.save_newmen_belief_name(a.save_newmen(i).belief)) '信仰
                    Case Else
                        ListView1.Items(i).SubItems.Add("")
                End Select
                If a.save_newmen(i).acrobatics1 >= &H0 And a.save_newmen(i).acrobatics1 <= &H12 Then
                    ListView1.Items(i).SubItems.Add(a.save_newmen_acrobatics_name(a.save_newmen(i).acrobatics1))
                Else
                    ListView1.Items(i).SubItems.Add("")
                End If
                If a.save_newmen(i).acrobatics2 >= &H0 And a.save_newmen(i).acrobatics2 <= &H12 Then
                    ListView1.Items(i).SubItems.Add(a.save_newmen_acrobatics_name(a.save_newmen(i).acrobatics2))
                Else
                    ListView1.Items(i).SubItems.Add("")
                End If
                If a.save_newmen(i).acrobatics3 >= &H0 And a.save_newmen(i).acrobatics3 <= &H12 Then
                    ListView1.Items(i).SubItems.Add(a.save_newmen_acrobatics_name(a.save_newmen(i).acrobatics3))
                Else
                    ListView1.Items(i).SubItems.Add("")
                End If
                ' City codes &HB1 to &H114 map onto cityname indexes 0 to 99 by subtracting &HB1.
                ' For example, code &HB5 shows cityname(4).
                If a.save_newmen(i).belongtocity >= &HB1 And a.save_newmen(i).belongtocity <= &H114 Then
                    ListView1.Items(i).SubItems.Add(a.cityname(a.save_newmen(i).belongtocity - &HB1))
                Else
                    ListView1.Items(i).SubItems.Add("")
                End If
                ListView1.Items(i).SubItems.Add(a.save_newmen(i).justice)
                ' Two more empty sub-items are appended after justice, beyond the columns added
                ' above.
                ListView1.Items(i).SubItems.Add("")
                ListView1.Items(i).SubItems.Add("")
            Next
            ListView1.EndUpdate()
        End If

    End Sub

    Private Sub 新武将修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新武将修改ToolStripMenuItem.Click
        Dim i As Int16
        ' With nothing selected, the dialog does not open.
        If ListView1.SelectedItems.Count > 0 Then
            ' a.userow is resized to the exact selection count, and a.userow_count holds the same
            ' number alongside it.
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            a.userow_count = ListView1.SelectedItems.Count
            For i = 0 To a.userow_count - 1
                ' The first column's text is the record index written by CStr(i) during loading,
                ' so Val turns it back into an index into a.save_newmen. The indexes follow the
                ' SelectedItems order.
                a.userow(i) = Val(ListView1.SelectedItems(i).SubItems(0).Text)
            Next
            ' Show opens the dialog without blocking. Disabling this form right after it keeps the
            ' list and menus from being used while the dialog is open.
            Dialognobu11pk_save_newmen.Show()
            Me.Enabled = False
        End If

    End Sub
End Class
