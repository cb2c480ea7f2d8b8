''' <summary>
''' Grid editor for the address list. The grid is the working copy; regroup turns it into
''' a.user_defined and a.file_str before every save or memory write.
''' </summary>
Public Class Formuser_defined
    Public a As New Classuser_defined
    Private flag_listview1 As Boolean
    Private flag_listview2 As Boolean

    Sub regroup()
        Dim flag_t = True
        Dim index_row, count_addr, count_value2 As Integer
        Dim count_value1 As UInteger
        Dim count_value As Integer
        Dim index_addr, index_space, index_comma2 As Integer
        a.flag_exit = False
        a.user_row_count = 0
        ' Everything is rebuilt from the grid, so the grid, not the loaded file, is what gets
        ' saved and written. Grid row i becomes entry i.
        ReDim a.user_defined(0 To ListView1.Items.Count - 1)
        a.file_str = ""
        For index_row = 0 To ListView1.Items.Count - 1
            Select Case ListView1.Items(index_row).Checked
                Case False
                    a.user_defined(index_row).boolean_str = "0"
                Case flag_t
                    a.user_defined(index_row).boolean_str = "1"
            End Select
            a.user_defined(index_row).title_str = ListView1.Items(index_row).SubItems(0).Text
            a.user_defined(index_row).addr_str = ListView1.Items(index_row).SubItems(1).Text
            a.user_defined(index_row).value_str = ListView1.Items(index_row).SubItems(2).Text
            a.user_defined(index_row).remark_str = ListView1.Items(index_row).SubItems(3).Text

            ' Addresses keep at most their last eight characters and are left-padded with zeros to
            ' eight, e.g. "4A3F0" becomes "0004A3F0".
            a.user_defined(index_row).addr_str = Microsoft.VisualBasic.Right(a.user_defined(index_row).addr_str, 8)
            index_addr = a.user_defined(index_row).addr_str.Length Mod 8
            If index_addr <> 0 Then
                For count_addr = 0 To 7 - a.user_defined(index_row).addr_str.Length
                    a.user_defined(index_row).addr_str = "0" & a.user_defined(index_row).addr_str
                Next
            End If
            ' The "&h" prefix makes VB's string-to-number conversion read the address as
            ' hexadecimal.
            a.user_defined(index_row).addr = "&h" & a.user_defined(index_row).addr_str

            ' Commas and spaces are both accepted as byte separators. A value with neither is
            ' treated as one packed hex number.
            a.user_defined(index_row).value_str = Microsoft.VisualBasic.Replace(a.user_defined(index_row).value_str, ",", " ")
            index_space = InStrRev(a.user_defined(index_row).value_str, " ")
            If index_space = 0 Then
                index_comma2 = a.user_defined(index_row).value_str.Length Mod 2
                If index_comma2 <> 0 Then
                    a.user_defined(index_row).value_str = "0" & a.user_defined(index_row).value_str
                End If
                count_value2 = a.user_defined(index_row).value_str.Length
                ReDim a.user_defined(index_row).value(0 To (a.user_defined(index_row).value_str.Length - 1) \ 2)
                For count_value1 = 0 To (a.user_defined(index_row).value_str.Length - 1) \ 2
                    ' Bytes are taken from the right end, so a packed value is stored
                    ' little-endian. For example "ABC" is padded to "0ABC" and gives
                    ' value(0)=&hBC, value(1)=&h0A.
                    a.user_defined(index_row).value(count_value1) = "&h" & Mid(a.user_defined(index_row).value_str, a.user_defined(index_row).value_str.Length - 2 * count_value1 - 1, 2)
                Next
            Else
                ' The trailing space makes every token end in a space. The counting loop below
                ' then finds one space per token, and the last entry of value_index is the string
                ' length.
                a.user_defined(index_row).value_str = Trim(a.user_defined(index_row).value_str) & " "
                a.user_defined(index_row).value_count = 0
                a.index_space = a.user_defined(index_row).value_str.Length
                ' Counts spaces from the right. With single spacing this equals the number of
                ' tokens, e.g. "12 34 " gives 2.
                Do While a.index_space > 0
                    a.user_defined(index_row).value_count = a.user_defined(index_row).value_count + 1
                    a.index_space = InStrRev(a.user_defined(index_row).value_str, " ", a.index_space - 1)
                Loop
                a.user_defined(index_row).value_count1 = a.user_defined(index_row).value_count
                ' value_index(i) holds the 1-based position of the space that ends token i.
                ReDim a.user_defined(index_row).value_index(0 To a.user_defined(index_row).value_count - 1)
                a.user_defined(index_row).value_index(a.user_defined(index_row).value_count - 1) = a.user_defined(index_row).value_str.Length
                a.index_space = a.user_defined(index_row).value_str.Length
                Do While a.user_defined(index_row).value_count1 > 1
                    a.index_space = InStrRev(a.user_defined(index_row).value_str, " ", a.index_space - 1)
                    a.user_defined(index_row).value_index(a.user_defined(index_row).value_count1 - 2) = a.index_space
                    a.user_defined(index_row).value_count1 = a.user_defined(index_row).value_count1 - 1
                Loop
                For count_value = a.user_defined(index_row).value_count - 2 To 0 Step -1
                    ' The gap between two neighbouring spaces is one more than the length of the
                    ' token between them. Gap 3 is a two-digit token and is left as is. Gap 2 is a
                    ' one-digit token and gets a leading "0". Gap 1 is an empty token from two
                    ' spaces in a row and becomes "00". A gap above 3 aborts the rebuild. For
                    ' example "12 5 FF " has spaces at 3, 5 and 8, so gap 2 turns it into "12 05
                    ' FF ". Tokens are taken from the last, so a padding moves no position still to
                    ' be read; the first token, ending at value_index(0), is padded after the loop.
                    Select Case a.user_defined(index_row).value_index(count_value + 1) - a.user_defined(index_row).value_index(count_value)
                        Case 2
                            a.user_defined(index_row).value_str = _
                            Microsoft.VisualBasic.Left(a.user_defined(index_row).value_str, a.user_defined(index_row).value_index(count_value)) & "0" & _
                            Microsoft.VisualBasic.Right(a.user_defined(index_row).value_str, a.user_defined(index_row).value_str.Length - a.user_defined(index_row).value_index(count_value))
                        Case 1
                            a.user_defined(index_row).value_str = _
                            Microsoft.VisualBasic.Left(a.user_defined(index_row).value_str, a.user_defined(index_row).value_index(count_value)) & "00" & _
                            Microsoft.VisualBasic.Right(a.user_defined(index_row).value_str, a.user_defined(index_row).value_str.Length - a.user_defined(index_row).value_index(count_value))
                        Case Is > 3
                            MsgBox("<" & a.user_defined(index_row).title_str & ">该行值的书写格式错误，请参考使用说明修改正确！")
                            ' Callers check flag_exit and skip saving and writing. a.user_defined
                            ' and a.file_str are only partly rebuilt when this exit is taken.
                            a.flag_exit = True
                            Exit Sub
                    End Select
                Next
                If a.user_defined(index_row).value_index(0) = 2 Then a.user_defined(index_row).value_str = "0" & a.user_defined(index_row).value_str
                ReDim a.user_defined(index_row).value(0 To a.user_defined(index_row).value_str.Length / 3 - 1)
                For count_value = 0 To a.user_defined(index_row).value_str.Length / 3 - 1
                    ' Spaced values keep the order they were typed in, unlike the packed form
                    ' above: "12 05 FF " gives &h12, &h05, &hFF. Each byte takes three characters,
                    ' two hex digits and a space.
                    a.user_defined(index_row).value(count_value) = "&h" & Mid(a.user_defined(index_row).value_str, 3 * count_value + 1, 2)
                Next
            End If

            ' Rebuilds one file line with the same five tab-separated fields the open handler
            ' reads: ticked flag, title, address, value, remark, ending in CRLF.
            a.user_defined(index_row).str = a.user_defined(index_row).boolean_str & vbTab & a.user_defined(index_row).title_str & vbTab & _
            a.user_defined(index_row).addr_str & vbTab & a.user_defined(index_row).value_str & vbTab & a.user_defined(index_row).remark_str & vbCrLf
            a.file_str = a.file_str & a.user_defined(index_row).str
        Next
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        '在窗体处理函数中增加代码
        Const WM_HotKey As Integer = &H312&
        Dim k As Modulecommon.t2Int
        Dim l As Modulecommon.taLong
        If m.Msg = WM_HotKey Then
            ' For WM_HOTKEY the low word of LParam holds the modifier flags and the high word the
            ' virtual-key code. 113 and 114 are F2 and F3, as registered in SetF_Load.
            l.ll = m.LParam.ToInt32
            k.lWord = l.ll And &HFFFF&
            k.hword = (l.ll And &HFFFF0000) \ (&H10000)
            Select Case m.WParam.ToInt32
                Case 0 '热键标识(一个窗体可以注册多个热键)
                    If k.lWord = 0 And k.hword = 113 Then

                    End If
                Case 1
                    If k.lWord = 0 And k.hword = 114 Then

                    End If
            End Select
        End If
        ' Every message, hot keys included, still goes to the base handler.
        MyBase.WndProc(m)
    End Sub
    Private Sub Formuser_defined_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        a.language = "Chinese"
        ' game.txt is read as UTF-16.
        a.process_of_game = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath + "\res\mytools\user_defined\game.txt", System.Text.Encoding.Unicode)
    End Sub

    Private Sub Formuser_defined_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' After this, any member access through a raises an exception, so nothing may use a once
        ' the form starts closing.
        a = Nothing
    End Sub

    Private Sub SetF_Load(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Const flag_modify = 0
        RegisterHotKey(Me.Handle.ToInt32, flag_modify, 0, System.Windows.Forms.Keys.F2)
        RegisterHotKey(Me.Handle.ToInt32, flag_modify, 0, System.Windows.Forms.Keys.F3)
    End Sub

    ' On FormClosed the window handle still exists; on Disposed, Me.Handle throws ObjectDisposedException.
    Private Sub SetF_Disposed(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        Const flag_modify = 0
        UnregisterHotKey(Me.Handle.ToInt32, flag_modify)
    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Const flag_t = True
        Select Case flag_listview1
            Case False
                flag_listview1 = True
                ' Assigning ListViewItemSorter sorts the rows at once. Successive clicks alternate
                ' between the two comparers, whatever column is clicked.
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(CInt(e.Column))
            Case flag_t
                flag_listview1 = False
                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(CInt(e.Column))
        End Select
        ' Clearing the sorter keeps the sorted order and stops later added or edited rows from
        ' being re-sorted. Grid order is the save and write order, so it stays as the user sees
        ' it.
        Me.ListView1.ListViewItemSorter = Nothing
    End Sub

    Private Sub 打开自定义数据ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 打开自定义数据ToolStripMenuItem.Click
        Dim index_line As Short
        Dim index_record As UInteger
        Dim count_addr, index_row As Short
        Dim index_addr, index_space, index_comma2 As Integer
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "*.txt|*.txt|*.*|*.*"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) = False Then
                Exit Sub
            End If
            a.file_byte = My.Computer.FileSystem.ReadAllBytes(OpenFileDialog1.FileName)
            ' The first byte is checked as a byte-order mark. 255 is UTF-16 little-endian, which
            ' is what the save writes. 254 is UTF-16 big-endian and 239 is UTF-8. Anything else is
            ' read with the system ANSI code page.
            Select Case a.file_byte(0)
                Case 255
                    a.file_str = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.Unicode)
                Case 254
                    a.file_str = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.BigEndianUnicode)
                Case 239
                    a.file_str = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.UTF8)
                Case Else
                    a.file_str = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.Default)
            End Select
            a.index_enter = a.file_str.Length
            a.count_enter = 0
            Do While a.index_enter > 0
                a.count_enter = a.count_enter + 1
                a.index_enter = InStrRev(a.file_str, vbCrLf, a.index_enter)
            Loop
            ' The loop runs once more than there are CRLFs, so after this count_enter is the
            ' number of CRLFs. Only lines ending in CRLF become records. Text after the last one
            ' is ignored, and a file with no CRLF loads as an empty grid.
            a.count_enter = a.count_enter - 1
            a.count_enter1 = a.count_enter
            ReDim a.user_defined(0 To a.count_enter - 1)
            a.index_enter = a.file_str.Length
            Do While a.count_enter1 > 0
                a.index_enter = InStrRev(a.file_str, vbCrLf, a.index_enter)
                a.user_defined(a.count_enter1 - 1).index_enter = a.index_enter
                a.count_enter1 = a.count_enter1 - 1
            Loop
            Select Case a.count_enter
                Case 1
                    a.user_defined(0).str = Mid(a.file_str, 1, a.user_defined(0).index_enter - 1)
                Case Is > 1
                    a.user_defined(0).str = Mid(a.file_str, 1, a.user_defined(0).index_enter - 1)
                    For index_line = 1 To a.count_enter - 1
                        a.user_defined(index_line).str = Mid(a.file_str, a.user_defined(index_line - 1).index_enter + 2, a.user_defined(index_line).index_enter - a.user_defined(index_line - 1).index_enter - 2)
                    Next
            End Select
            For index_record = 0 To a.count_enter - 1
                a.index_tab3 = a.user_defined(index_record).str.Length
                ' The last four tabs of the line are located from the right. The remark is what
                ' follows the last tab, and the flag field is everything before the fourth tab
                ' from the end.
                a.index_tab3 = InStrRev(a.user_defined(index_record).str, vbTab, a.index_tab3)
                a.index_tab2 = InStrRev(a.user_defined(index_record).str, vbTab, a.index_tab3 - 1)
                a.index_tab1 = InStrRev(a.user_defined(index_record).str, vbTab, a.index_tab2 - 1)
                a.index_tab = InStrRev(a.user_defined(index_record).str, vbTab, a.index_tab1 - 1)
                a.user_defined(index_record).boolean_str = Mid(a.user_defined(index_record).str, 1, a.index_tab - 1)
                a.user_defined(index_record).title_str = Mid(a.user_defined(index_record).str, a.index_tab + 1, a.index_tab1 - a.index_tab - 1)
                a.user_defined(index_record).addr_str = Mid(a.user_defined(index_record).str, a.index_tab1 + 1, a.index_tab2 - a.index_tab1 - 1)
                a.user_defined(index_record).value_str = Mid(a.user_defined(index_record).str, a.index_tab2 + 1, a.index_tab3 - a.index_tab2 - 1)
                a.user_defined(index_record).remark_str = Mid(a.user_defined(index_record).str, a.index_tab3 + 1, a.user_defined(index_record).str.Length - a.index_tab3)

                a.user_defined(index_record).addr_str = Microsoft.VisualBasic.Right(a.user_defined(index_record).addr_str, 8)
                index_addr = a.user_defined(index_record).addr_str.Length Mod 8
                If index_addr <> 0 Then
                    For count_addr = 0 To 7 - a.user_defined(index_record).addr_str.Length
                        a.user_defined(index_record).addr_str = "0" & a.user_defined(index_record).addr_str
                    Next
                End If

                ' Loading only pads. Single-digit tokens inside spaced values are padded, and
                ' bytes are split, when regroup runs.
                a.user_defined(index_record).value_str = Microsoft.VisualBasic.Replace(a.user_defined(index_record).value_str, ",", " ")
                index_space = InStrRev(a.user_defined(index_record).value_str, " ")
                If index_space = 0 Then
                    index_comma2 = a.user_defined(index_record).value_str.Length Mod 2
                    If index_comma2 <> 0 Then
                        a.user_defined(index_record).value_str = "0" & a.user_defined(index_record).value_str
                    End If
                Else
                    ' Spaced values are shown with a trailing space, the same form regroup writes
                    ' back.
                    a.user_defined(index_record).value_str = Trim(a.user_defined(index_record).value_str) & " "
                End If
            Next
            ' Clear removes the columns as well as the items, so the columns are added again.
            ListView1.Clear()
            ListView1.Columns.Add("标题")
            ListView1.Columns.Add("地址")
            ListView1.Columns.Add("值")
            ListView1.Columns.Add("注释")
            For index_row = 0 To a.count_enter - 1
                ListView1.Items.Add(a.user_defined(index_row).title_str)
                Select Case a.user_defined(index_row).boolean_str
                    Case "1"
                        ' Only the exact text "1" ticks a row; any other flag loads unticked.
                        ListView1.Items(index_row).Checked = True
                    Case Else
                        ListView1.Items(index_row).Checked = False
                End Select
                ListView1.Items(index_row).SubItems.Add(a.user_defined(index_row).addr_str)
                ListView1.Items(index_row).SubItems.Add(a.user_defined(index_row).value_str)
                ListView1.Items(index_row).SubItems.Add(a.user_defined(index_row).remark_str)
                ListView1.Items(index_row).SubItems.Add("")
                ListView1.Items(index_row).SubItems.Add("")
            Next
            ListView1.Columns(0).Width = 150
            ListView1.Columns(1).Width = 100
            ListView1.Columns(2).Width = 150
            ListView1.Columns(3).Width = 300
        End If

    End Sub

    Private Sub 保存自定义数据ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 保存自定义数据ToolStripMenuItem.Click
        ' Rebuilds file_str from the grid first. A value format error stops the save before the
        ' dialog is shown.
        regroup()
        If a.flag_exit = True Then
        Else
            SaveFileDialog1.FileName = OpenFileDialog1.FileName
            SaveFileDialog1.Filter = "*.txt|*.txt|*.*|*.*"
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Encoding.Unicode writes a UTF-16 little-endian byte-order mark, which the open
                ' handler recognises by its first byte 255.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, a.file_str, False, System.Text.Encoding.Unicode)
            End If
        End If
    End Sub

    Private Sub 寻找进程ToolStripMenuItem_click(sender As System.Object, e As System.EventArgs) Handles 寻找进程ToolStripMenuItem.Click
        Dim objWMIService = GetObject("WinMgmts:")
        Dim objItems = objWMIService.InstancesOf("Win32_Process")
        Dim objItem As Object
        Dim index_row As Integer

        ' The collection is walked twice, once to size the arrays and once to fill them. Combo
        ' item i and pids(i) refer to the same process.
        a.process_count = 0
        For Each objItem In objItems
            a.process_count = a.process_count + 1
        Next
        ReDim a.pids(0 To a.process_count - 1)
        ReDim a.process_titles(0 To a.process_count - 1)
        a.process_count = 0
        For Each objItem In objItems
            a.process_count = a.process_count + 1
            a.process_titles(a.process_count - 1) = objItem.Description
            a.pids(a.process_count - 1) = objItem.ProcessId
        Next
        ToolStripComboBox1.Enabled = True
        ToolStripComboBox1.Items.Clear()
        For index_row = 0 To a.process_count - 1
            ToolStripComboBox1.Items.Add(a.process_titles(index_row))
        Next
    End Sub
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        a.pid = a.pids(ToolStripComboBox1.SelectedIndex)
        ' &H1F0FFF requests full access to the process. The handle is kept in a.phandle for the
        ' memory writes.
        If a.phandle <> 0 Then CloseHandle(a.phandle)
        a.phandle = OpenProcess(&H1F0FFF, 0, a.pid)
        Me.Text = "自定义内存数据器(" & a.process_titles(ToolStripComboBox1.SelectedIndex) & ")"
        ' Disabling the combo keeps the chosen process until 寻找进程 is clicked again, which
        ' re-enables it.
        ToolStripComboBox1.Enabled = False
    End Sub

    Private Sub 写入ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 写入ToolStripMenuItem.Click
        regroup()
        Dim index_row, count_value As Integer
        If a.flag_exit = True Then
        Else
            ' The rebuilt list is saved over the opened file before any memory is written.
            My.Computer.FileSystem.WriteAllText(OpenFileDialog1.FileName, a.file_str, False, System.Text.Encoding.Unicode)
            For index_row = 0 To ListView1.Items.Count - 1
                For count_value = 0 To a.user_defined(index_row).value.Length - 1
                    If a.user_defined(index_row).boolean_str = "1" Then
                        ' Each call writes one byte at addr plus its offset, and only ticked rows
                        ' are written. A packed value "1234" at address X writes &h34 to X and
                        ' &h12 to X+1.
                        WriteProcessMemory(a.phandle, a.user_defined(index_row).addr + count_value, a.user_defined(index_row).value(count_value), 1, 0)
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub 全选ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 全选ToolStripMenuItem.Click
        For index_row As Integer = 0 To ListView1.Items.Count - 1
            ListView1.Items(index_row).Selected = True
        Next
    End Sub

    Private Sub 复制ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 复制ToolStripMenuItem.Click
        Const flag_t = True
        If ListView1.SelectedItems.Count > 0 Then
            ReDim a.userow(0 To ListView1.SelectedItems.Count - 1)
            For index_v As Short = 0 To ListView1.SelectedItems.Count - 1
                a.userow(index_v) = Val(ListView1.SelectedItems(index_v).Index)
            Next
            a.userow_count = ListView1.SelectedItems.Count
        End If
        ReDim a.user_copied(0 To a.userow_count - 1)
        ' Copied rows are kept in a.user_copied, not on the clipboard.
        For index_row As Integer = 0 To a.userow_count - 1
            Select Case ListView1.SelectedItems(index_row).Checked
                Case False
                    a.user_copied(index_row).boolean_str = "0"
                Case flag_t
                    a.user_copied(index_row).boolean_str = "1"
            End Select
            a.user_copied(index_row).title_str = ListView1.SelectedItems(index_row).SubItems(0).Text
            a.user_copied(index_row).addr_str = ListView1.SelectedItems(index_row).SubItems(1).Text
            a.user_copied(index_row).value_str = ListView1.SelectedItems(index_row).SubItems(2).Text
            a.user_copied(index_row).remark_str = ListView1.SelectedItems(index_row).SubItems(3).Text
        Next
    End Sub
    Private Sub 粘贴ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 粘贴ToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then
            ReDim a.userow(0 To ListView1.SelectedItems.Count - 1)
            For index_v As Short = 0 To ListView1.SelectedItems.Count - 1
                a.userow(index_v) = Val(ListView1.SelectedItems(index_v).Index)
            Next
            a.userow_count = ListView1.SelectedItems.Count
        End If
        ' Rows are pasted by position in selection order, so the selection must have exactly as
        ' many rows as were copied.
        If a.user_copied.Length = a.userow_count Then
            For index_row As Integer = 0 To a.userow_count - 1
                Select Case a.user_copied(index_row).boolean_str
                    Case "1"
                        ListView1.SelectedItems(index_row).Checked = True
                    Case Else
                        ListView1.SelectedItems(index_row).Checked = False
                End Select
                ListView1.SelectedItems(index_row).SubItems(0).Text = a.user_copied(index_row).title_str
                ListView1.SelectedItems(index_row).SubItems(1).Text = a.user_copied(index_row).addr_str
                ListView1.SelectedItems(index_row).SubItems(2).Text = a.user_copied(index_row).value_str
                ListView1.SelectedItems(index_row).SubItems(3).Text = a.user_copied(index_row).remark_str
            Next
        Else
            MsgBox("必须选择和复制时相同的行数", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub 打勾ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 打勾ToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then
            ReDim a.userow(0 To ListView1.SelectedItems.Count - 1)
            For index_v As Short = 0 To ListView1.SelectedItems.Count - 1
                a.userow(index_v) = Val(ListView1.SelectedItems(index_v).Index)
            Next
            a.userow_count = ListView1.SelectedItems.Count
        End If
        For index_row As Integer = 0 To a.userow_count - 1
            ListView1.SelectedItems(index_row).Checked = True
        Next
    End Sub

    Private Sub 取消打勾ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 取消打勾ToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then
            ReDim a.userow(0 To ListView1.SelectedItems.Count - 1)
            For index_v As Short = 0 To ListView1.SelectedItems.Count - 1
                a.userow(index_v) = Val(ListView1.SelectedItems(index_v).Index)
            Next
            a.userow_count = ListView1.SelectedItems.Count
        End If
        For index_row As Integer = 0 To a.userow_count - 1
            ListView1.SelectedItems(index_row).Checked = False
        Next
    End Sub

    Private Sub 删除行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 删除行ToolStripMenuItem.Click
        Dim userow1() As Integer, userow2() As Integer
        Dim userow_temp As Integer
        If ListView1.SelectedItems.Count > 0 Then
            ReDim a.userow(0 To ListView1.SelectedItems.Count - 1)
            For index_v As Short = 0 To ListView1.SelectedItems.Count - 1
                a.userow(index_v) = Val(ListView1.SelectedItems(index_v).Index)
            Next
            a.userow_count = ListView1.SelectedItems.Count
        End If
        ReDim userow1(0 To a.userow_count - 1)
        ReDim userow2(0 To a.userow_count - 1)
        For index_row As Integer = 0 To a.userow_count - 1
            userow2(index_row) = ListView1.SelectedItems(index_row).Index
        Next
        ' Indices are sorted descending so that removing a row never shifts the index of a row
        ' still to be removed. With rows 2 and 5 selected, 5 is removed first.
        For index_row1 As Integer = 0 To a.userow_count - 2
            For index_row2 As Integer = index_row1 + 1 To a.userow_count - 1
                If userow2(index_row1) < userow2(index_row2) Then
                    userow_temp = userow2(index_row1)
                    userow2(index_row1) = userow2(index_row2)
                    userow2(index_row2) = userow_temp
                End If
            Next
        Next
        For index_row As Integer = 0 To a.userow_count - 1
            ListView1.Items(userow2(index_row)).Remove()
        Next
    End Sub

    Private Sub 新增一行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 新增一行ToolStripMenuItem.Click
        ' Placeholder row with address "00000000" and value "0", which regroup pads to a single
        ' zero byte.
        ListView1.Items.Add("*")
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("00000000")
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("0")
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("*")
        ' Two spare subitems, as on an opened row, for the search mark column.
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
        ListView1.Items(ListView1.Items.Count - 1).SubItems.Add("")
    End Sub

    Private Sub 搜索ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 搜索ToolStripMenuItem.Click
        dialoguser_defined_search.Show()
    End Sub

    Private Sub 修改ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 修改ToolStripMenuItem.Click
        If ListView1.SelectedItems.Count > 0 Then
            ReDim a.userow(0 To ListView1.SelectedItems.Count - 1)
            For index_v As Short = 0 To ListView1.SelectedItems.Count - 1
                a.userow(index_v) = Val(ListView1.SelectedItems(index_v).Index)
            Next
            a.userow_count = ListView1.SelectedItems.Count
        End If
        ' Only the first selected row fills the dialog, but the timer applies the edited fields to
        ' every selected row.
        a.user_modified.title_str = ListView1.SelectedItems(0).SubItems(0).Text
        a.user_modified.addr_str = ListView1.SelectedItems(0).SubItems(1).Text
        a.user_modified.value_str = ListView1.SelectedItems(0).SubItems(2).Text
        a.user_modified.remark_str = ListView1.SelectedItems(0).SubItems(3).Text
        a.modify_boolean = False
        Dialoguser_defined.Show()
        ' Disabling this form keeps the selection fixed while the dialog is open, because
        ' Timer1_Tick writes into SelectedItems by position.
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Does one pass per enable. It copies each field whose flag in user_defined_b is set into all
    ''' selected rows, then stops itself.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If a.modify_boolean = True Then
            For index_row As Integer = 0 To a.userow_count - 1
                If a.user_defined_b.title_b = True Then
                    ListView1.SelectedItems(index_row).SubItems(0).Text = a.user_modified.title_str
                End If
                If a.user_defined_b.addr_b = True Then
                    ListView1.SelectedItems(index_row).SubItems(1).Text = a.user_modified.addr_str
                End If
                If a.user_defined_b.value_b = True Then
                    ListView1.SelectedItems(index_row).SubItems(2).Text = a.user_modified.value_str
                End If
                If a.user_defined_b.remark_b = True Then
                    ListView1.SelectedItems(index_row).SubItems(3).Text = a.user_modified.remark_str
                End If
            Next
        End If
        Timer1.Enabled = False
    End Sub

    Private Sub 关于ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        ' Opens the file with the shell's default program for its type.
        Process.Start(My.Application.Info.DirectoryPath & "\about.txt")
    End Sub

    Private Sub 使用说明ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 使用说明ToolStripMenuItem.Click
        Process.Start(My.Application.Info.DirectoryPath & "\readme\mytools\user_defined\readme.txt")
    End Sub

    Private Sub 更新历史ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 更新历史ToolStripMenuItem.Click
        Process.Start(My.Application.Info.DirectoryPath & "\history.txt")
    End Sub
End Class
