' Holds shared state for the program: hotkey constants and IDs, Win32 declarations for finding
' windows, reading and writing process memory and registering hotkeys, global search flags, and
' two search routines. SerachDGV and SerachLV work the same way. Each writes a match flag for
' every row into a marker column, sorts on that column so matches group together, then selects
' exactly the flagged rows. The two routines use different flag values: the grid marks a hit with
' 0 and a miss with -1, while the list view writes the text 1 or 0.
Imports System.ComponentModel

Module Modulecommon
    '用于热键的静态数据
    Public Const WM_HOTKEY As Short = &H312
    ''' <summary>
    ''' These modifier values are bit flags that can be added together. For example, MOD_ALT +
    ''' MOD_CONTROL = 3 means Ctrl+Alt.
    ''' </summary>
    Public Const MOD_ALT As Short = 1
    Public Const MOD_CONTROL As Short = 2
    Public Const MOD_SHIFT As Short = 4
    Public Const MOD_NULL As Short = 0
    ''' <summary>
    ''' These are the standard Windows virtual-key codes for F2 through F5.
    ''' </summary>
    Public Const VK_F2 As Short = &H71
    Public Const VK_F3 As Short = &H72
    Public Const VK_F4 As Short = &H73
    Public Const VK_F5 As Short = &H74
    Public preWinProc As Integer
    Public uVirtKey1 As Integer
    Public uVirtKey2 As Integer
 
    Public Modifiers As Integer
    Public idHotKey As Integer, idHotKey1 As Integer

    'crc32校验用的数据
    Public crc32_int As Integer
    Public crc32_str As String

    Public samegame_count As Integer

    '写内存用的函数
    Public Declare Function FindWindow Lib "User32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Public Declare Function GetWindowThreadProcessId Lib "User32" (ByVal hwnd As Integer, ByRef lpdwProcessId As UInt32) As Integer
    Public Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Integer) As Integer
    ''' <summary>
    ''' The buffer is a single UInt32 passed by reference, so one call moves that one 32-bit
    ''' variable.
    ''' </summary>
    Public Declare Function WriteProcessMemory Lib "kernel32" (ByVal hProcess As Integer, ByVal lpBaseAddress As Integer, ByRef lpbuffer As UInt32, ByVal nSize As Integer, ByVal lpNumberOfBytesWritten As Integer) As Integer
    Public Declare Function ReadProcessMemory Lib "kernel32" (ByVal hProcess As Integer, ByVal lpBaseAddress As Integer, ByRef lpbuffer As UInt32, ByVal nSize As Integer, ByVal lpNumberOfBytesWritten As Integer) As Integer
    Public Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer
    Public Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As Integer, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer
    Public Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As Integer, ByVal id As Integer) As Integer

    Public Structure taLong
        Dim ll As Integer
    End Structure

    ''' <summary>
    ''' The two 16-bit fields are laid out in order, low word first.
    ''' </summary>
    Public Structure t2Int
        Dim lWord As Short
        Dim hword As Short
    End Structure


    Public game_choice As String
    Public vertion As String

    Public strsearch As Boolean    '全局搜索的类型
    Public exactsearch As Boolean
    Public column_hiden As UInt32 '隐藏列
    Public column_search As UInt32
    Public numbersearch As Boolean
    Public fuzzyssearch As Boolean

    '搜索DataGridView的code,列的数据类型DataGridView默认是数字的
    Public Sub SerachDGV(ByVal DG As DataGridView, ByVal COL As Short, ByVal cellnum As Short, ByVal Key As String, ByVal key2 As String, ByVal KeyType As Boolean, ByVal Flag As Boolean)
        Dim i As Long, ctemp As String, j As Integer
        For i = 0 To DG.RowCount - 1
            ctemp = Convert.ToString(DG.Rows(i).Cells(cellnum).Value)
            Select Case KeyType
                Case False   '字符方式的搜索
                    Select Case Flag
                        Case True
                            ' IndexOf returns -1 on a miss, so any position of 0 or more is turned
                            ' into 0 to mark a hit. An empty Key returns 0, so every row matches.
                            DG.Rows(i).Cells(COL).Value = ctemp.IndexOf(Key)
                            If DG.Rows(i).Cells(COL).Value >= 0 Then
                                DG.Rows(i).Cells(COL).Value = 0
                            End If
                        Case False
                            ' Only position 0 survives this check, so only rows whose text starts
                            ' with Key are marked.
                            DG.Rows(i).Cells(COL).Value = ctemp.IndexOf(Key)
                            If DG.Rows(i).Cells(COL).Value <> 0 Then
                                DG.Rows(i).Cells(COL).Value = -1
                            End If
                    End Select
                Case True   '数值用此方式
                    Select Case Flag
                        Case False
                            ' Val reads only the leading number and gives 0 for non-numeric text.
                            ' So blank cells match a Key of "0", and "15abc" is read as 15.
                            If Val(ctemp) = Val(Key) Then
                                DG.Rows(i).Cells(COL).Value = 0
                            Else
                                DG.Rows(i).Cells(COL).Value = -1
                            End If
                        Case True
                            If Val(ctemp) >= Val(Key) And Val(ctemp) <= Val(key2) Then
                                DG.Rows(i).Cells(COL).Value = 0
                            Else
                                DG.Rows(i).Cells(COL).Value = -1
                            End If
                    End Select
            End Select
        Next
        ' Sorting descending places 0 above -1, so all matched rows sit together at the top.
        DG.Sort(DG.Columns(COL), ListSortDirection.Descending) '必须先把找到的排序在一起
        For j = 0 To DG.RowCount - 1
            If DG.Rows(j).Cells(COL).Value = 0 Then
                DG.Rows(j).Selected = True
            Else
                DG.Rows(j).Selected = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' The flags are the reverse of SerachDGV's: here flag_str True means a text search. For text,
    ''' flag_exact True means starts with and False means contains. For numbers, True means equals
    ''' and False means the range Key to key2.
    ''' </summary>
    Public Sub SerachLV(ByVal LV As ListView, ByVal hidecol As Short, ByVal selectcol As Short, ByVal Key As String, ByVal key2 As String, ByVal flag_str As Boolean, ByVal flag_exact As Boolean)
        Dim i As Integer, ctemp As String, j As Integer
        For i = 0 To LV.Items.Count - 1
            ctemp = LV.Items(i).SubItems(selectcol).Text()
            If flag_str Then   '字符方式的搜索
                If Not flag_exact Then
                    LV.Items(i).SubItems(hidecol).Text = ctemp.IndexOf(Key)
                    If Val(LV.Items(i).SubItems(hidecol).Text) >= 0 Then
                        LV.Items(i).SubItems(hidecol).Text = 1
                    Else
                        LV.Items(i).SubItems(hidecol).Text = 0
                    End If
                Else
                    LV.Items(i).SubItems(hidecol).Text = ctemp.IndexOf(Key)
                    ' Only IndexOf = 0, a match at the start of the text, keeps the item marked as
                    ' 1.
                    If Val(LV.Items(i).SubItems(hidecol).Text) <> 0 Then
                        LV.Items(i).SubItems(hidecol).Text = 0
                    Else
                        LV.Items(i).SubItems(hidecol).Text = 1
                    End If
                End If
            Else   '数值用此方式
                If flag_exact Then
                    If Val(ctemp) = Val(Key) Then
                        LV.Items(i).SubItems(hidecol).Text = 1
                    Else
                        LV.Items(i).SubItems(hidecol).Text = 0
                    End If
                Else
                    ' This is an inclusive range. With Key "10" and key2 "20", the value "15" is
                    ' marked 1 and "21" is marked 0.
                    If Val(ctemp) >= Val(Key) And Val(ctemp) <= Val(key2) Then
                        LV.Items(i).SubItems(hidecol).Text = 1
                    Else
                        LV.Items(i).SubItems(hidecol).Text = 0
                    End If
                End If
            End If
        Next
        ' Assigning a sorter makes the ListView sort its items at once, grouping them by the
        ' marker column.
        LV.ListViewItemSorter = New ListViewItemComparer1(hidecol) '对标记列排序
        For j = 0 To LV.Items.Count - 1
            If LV.Items(j).SubItems(hidecol).Text = 1 Then
                LV.Items(j).Selected = True
            Else
                LV.Items(j).Selected = False
            End If
        Next
        ' Removing the sorter keeps the order already produced and stops any automatic re-sorting
        ' afterward.
        LV.ListViewItemSorter = Nothing
    End Sub

End Module
