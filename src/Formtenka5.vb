''' <summary>
''' Editor window for one game. It keeps a snapshot of the game's tables in `a`, shows one table at
''' a time in ListViewtenka5, and pushes edited tables back into the game process.
''' </summary>
Public Class Formtenka5
    ''' <summary>
    ''' The one Classtenka5 instance this form reads into, edits and writes from. The read handler
    ''' fills its arrays, the *修改 handlers store the selected record IDs in its userow members, and
    ''' the timer copies its modified* values into the arrays and the grid. Form_FormClosing sets it
    ''' to Nothing after closing its process handle.
    ''' </summary>
    Public a As New Classtenka5
    ''' <summary>
    ''' Returns whatever a holds at the moment of the call, so a caller sees the same arrays and
    ''' flags this form edits; once the form has closed it returns Nothing.
    ''' </summary>
    Friend ReadOnly Property tenka5() As Classtenka5
        Get
            Return a
        End Get
    End Property
    Public a_nation As New classtenka5_nation
    Public a_city As New classtenka5_city
    Public a_mangroup As New classtenka5_mangroup
    Public a_country As New classtenka5_country
    ''' <summary>
    ''' One sort-direction toggle shared by all columns and views. Each header click flips it and
    ''' picks the other comparer, so a click on a new column continues from the last direction
    ''' rather than starting fresh.
    ''' </summary>
    Dim flag_listviewtenka5 As Boolean
    ''' <summary>
    ''' Base addresses of each table inside the game process, set from vertion on every read; record
    ''' N of a table starts at base + N × record size.
    ''' </summary>
    Public startaddr_man As Integer
    Public startaddr_city As Integer
    Public startaddr_nation As Integer
    Public startaddr_mangroup As Integer
    Public startaddr_country As Integer
    ''' <summary>
    ''' The general block is a single record, so its fields sit at fixed offsets from this base with
    ''' no per-record stride, unlike the five tables above.
    ''' </summary>
    Public startaddr_general As Integer

    ''' <summary>
    ''' Handles the system-wide hot keys registered in SetF_Load. For WM_HOTKEY, wParam is the ID
    ''' given to RegisterHotKey, the low word of lParam is the modifier set and the high word is the
    ''' virtual key.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' t2Int splits lParam into two halves: lWord receives the low 16 bits (the modifier set)
        ' and hword the high 16 bits (the virtual key).
        Dim hotKey As t2Int
        ' Holds the whole 32-bit lParam before the masks below split it into its two halves.
        Dim HotKeyValue As taLong
        Const WM_HOTKEY As Integer = &H312
        ' Reused for both message parameters, first lParam and then wParam, and converted to Int32
        ' each time.
        Dim keyMsg As IntPtr
        Dim keyValue As Integer
        '这里是重载主窗口过程，以处理热键回调函数
        If (m.Msg = WM_HOTKEY) Then ' Check to see if this is the WM_HOTKEY message 
            keyMsg = m.LParam 'WM_HOTKEY message defines the keycode
            HotKeyValue.ll = keyMsg.ToInt32
            ' Masking with &HFFFF keeps only the modifier half; for F2 pressed alone lParam is
            ' &H710000, so lWord comes out as 0.
            hotKey.lWord = HotKeyValue.ll And &HFFFF
            ' Masking the high half and shifting right by 16 moves the key into the low bits:
            ' &H710000 becomes &H71, the value tested below.
            hotKey.hword = (HotKeyValue.ll And &HFFFF0000) >> 16
            keyMsg = m.WParam
            ' keyValue is the registration ID, one of 1 to 6 as registered in SetF_Load.
            keyValue = keyMsg.ToInt32
            ' Only ID 1 with no modifiers and key &H71 (F2) is acted on. It runs the same memory
            ' read as the menu item, so a read can be triggered while the game window has focus.
            If (keyValue = 1) Then
                ' Both the modifier and key tests must pass. The handler called here does not use
                ' sender or e, so Nothing is passed for both.
                If (hotKey.lWord = &H0 And hotKey.hword = &H71) Then
                    内存读取ToolStripMenuItem_Click(Nothing, Nothing)
                End If
            End If
        End If
        ' Every message, hot key or not, must still reach the base procedure, or the form stops
        ' painting and responding.
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Hot keys are global, so they fire even while the editor is in the background. IDs 1 to 6
    ''' must match those unregistered in SetF_Disposed and the ID tested in WndProc. The return
    ''' value is not checked, so a key already held by another program simply never arrives.
    ''' </summary>
    Private Sub SetF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Modifier 0 means the bare key fires the hot key with no Ctrl, Alt, Shift or Win held,
        ' and the low word of lParam then arrives as 0, which WndProc requires. Passing Me.Handle
        ' ties each registration to this form's window.
        RegisterHotKey(Me.Handle, 1, 0, &H71)
        RegisterHotKey(Me.Handle, 2, 0, &H72)
        RegisterHotKey(Me.Handle, 3, 0, &H74)
        RegisterHotKey(Me.Handle, 4, 0, &H75)
        RegisterHotKey(Me.Handle, 5, 0, &H76)
        ' Only ID 1 leads to any action in WndProc; messages for IDs 2 to 6 go straight on to the
        ' base procedure.
        RegisterHotKey(Me.Handle, 6, 0, &H77)
    End Sub

    ''' <summary>
    ''' game.txt holds the text compared with each process Description during a read. The comparison
    ''' is exact, so a trailing newline or space in the file means no process ever matches.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' game_choice both titles the window and names the game's subfolder under res and readme,
        ' so it must be set before this form loads.
        Me.Text = game_choice
        ' Write stays disabled until a read succeeds.
        a.readtenka5 = False
        ' The path is the application folder plus res\SystemSoft Alpha\<game_choice>\game.txt.
        ' ReadAllText raises an exception when that file is absent, and the language default below
        ' is then not reached.
        a.process_of_game = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\res\SystemSoft Alpha\" & game_choice & "\game.txt")
        ' Default display language; it only decides how names are converted during the next memory
        ' read.
        a.language = "chinese-gbk"
    End Sub
    ''' <summary>
    ''' Handles FormClosed, which follows FormClosing. It passes Me.Handle, the window the keys were
    ''' registered to in SetF_Load, with the same six IDs.
    ''' </summary>
    Private Sub SetF_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed

        UnregisterHotKey(Me.Handle, 1)
        UnregisterHotKey(Me.Handle, 2)
        UnregisterHotKey(Me.Handle, 3)
        UnregisterHotKey(Me.Handle, 4)
        UnregisterHotKey(Me.Handle, 5)
        UnregisterHotKey(Me.Handle, 6)
    End Sub
    ''' <summary>
    ''' Releases the process handle from the last read and shows SplashScreen1 again.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' If no read ever opened the game, phandle may still be 0; the CloseHandle result is
        ' ignored either way.
        CloseHandle(a.phandle)

        ' Cleared only after CloseHandle, which still needs a.phandle from this instance.
        a = Nothing
        a_nation = Nothing
        a_city = Nothing
        a_mangroup = Nothing
        a_country = Nothing
        ' Shows the default instance of SplashScreen1 as this editor closes.
        SplashScreen1.Show()
    End Sub
    ''' <summary>
    ''' Numeric columns are copied, zero-padded, into the spare subitem at index Columns.Count and
    ''' then sorted as text. For example "95" becomes "00000095" and sorts before "100"
    ''' ("00000100"), where plain text order would put "100" first. The spare slot exists because
    ''' every row is built with two empty subitems past its last column. The "general" view has no
    ''' case here, so its headers do not sort.
    ''' </summary>
    Private Sub ListViewtenka5_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListViewtenka5.ColumnClick
        ' Short counters hold up to 32767, well above 3000, the largest row count of any view.
        ' Each of the five counters serves one view's padding loop.
        Dim i, j As Short
        Dim k, l, m, n, o As Short

        ' a.modifytype is set by whichever *信息 handler last filled the grid, so it tells which
        ' column layout is on screen and which columns count as numeric.
        Select Case a.modifytype
            Case "man"
                ' In the man view columns 0 and 9–21 are the ID and wage through maximum soldiers.
                ' Standing and blood state at columns 5 and 6 hold numbers too but fall to Case
                ' Else and sort as text.
                Select Case (e.Column)
                    ' A numeric column added to the man view must also be added to this range, or
                    ' it will sort as text.
                    Case 0, 9 To 21  '人物改武将能力为数值排序，其余为拼音顺序
                        For i = 0 To ListViewtenka5.Items.Count - 1
                            ' Val takes the leading number of the text and gives 0 for empty text.
                            ListViewtenka5.Items.Item(i).SubItems(ListViewtenka5.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(ListViewtenka5.Items.Item(i).SubItems(e.Column).Text)))
                        Next
                        ' Trace: on the very first header click the flag is False, so it becomes
                        ' True and ListViewItemComparer sorts; on the next click it is True, so it
                        ' becomes False and ListViewItemComparer1 sorts; the pattern then repeats.
                        ' Numeric columns pass the index of the padded spare subitem, not
                        ' e.Column.
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            ' Assigning ListViewItemSorter sorts the rows at once.
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(ListViewtenka5.Columns.Count)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(ListViewtenka5.Columns.Count)
                            End If
                        End If
                    ' Text columns are compared directly at e.Column with no padded copy, so any
                    ' digits inside names sort character by character.
                    Case Else
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(e.Column)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                            End If
                        End If
                End Select

            ' In this view only ID, money, cachet and CP (columns 0 and 7–9) are padded. Standing,
            ' official title and military rank at columns 4–6 sort as plain text.
            Case "nation"
                Select Case (e.Column)
                    Case 0, 7, 8, 9  '势力改武将能力为数值排序，其余为拼音顺序
                        For j = 0 To ListViewtenka5.Items.Count - 1
                            ListViewtenka5.Items.Item(j).SubItems(ListViewtenka5.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(ListViewtenka5.Items.Item(j).SubItems(e.Column).Text)))
                        Next
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(ListViewtenka5.Columns.Count)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(ListViewtenka5.Columns.Count)
                            End If
                        End If
                    Case Else
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(e.Column)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                            End If
                        End If
                End Select

            ' Here columns 0, 4–5 (defence and its maximum) and 9–21 (food through maximum farmer
            ' soldiers) are padded. Nature at column 3 sorts as text.
            Case "city"
                Select Case (e.Column)
                    Case 0, 4 To 5, 9 To 21  '城市改为数值排序，其余为拼音顺序
                        For k = 0 To ListViewtenka5.Items.Count - 1
                            ListViewtenka5.Items.Item(k).SubItems(ListViewtenka5.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(ListViewtenka5.Items.Item(k).SubItems(e.Column).Text)))
                        Next
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(ListViewtenka5.Columns.Count)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(ListViewtenka5.Columns.Count)
                            End If
                        End If
                    Case Else
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(e.Column)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                            End If
                        End If
                End Select

            ' Only the ID column is padded in this view; standing at column 1 sorts as text.
            Case "mangroup"
                Select Case (e.Column)
                    Case 0 'ID改为数值排序，其余为拼音顺序
                        For l = 0 To ListViewtenka5.Items.Count - 1
                            ListViewtenka5.Items.Item(l).SubItems(ListViewtenka5.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(ListViewtenka5.Items.Item(l).SubItems(e.Column).Text)))
                        Next
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(ListViewtenka5.Columns.Count)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(ListViewtenka5.Columns.Count)
                            End If
                        End If
                    Case Else
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(e.Column)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                            End If
                        End If
                End Select

            ' The country view has four columns: ID, name, nation name and 兵质. Only columns 0 and
            ' 3 hold numbers.
            Case "country"
                Select Case (e.Column)
                    Case 0, 3 '国改为数值排序，其余为拼音顺序
                        ' The ID (0–64) and 兵质 (read as one byte) both fit in three digits, so d3
                        ' padding is enough to keep numeric order.
                        For m = 0 To ListViewtenka5.Items.Count - 1
                            ListViewtenka5.Items.Item(m).SubItems(ListViewtenka5.Columns.Count).Text = String.Format("{0:d3}", CLng(Val(ListViewtenka5.Items.Item(m).SubItems(e.Column).Text)))
                        Next
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(ListViewtenka5.Columns.Count)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(ListViewtenka5.Columns.Count)
                            End If
                        End If
                    Case Else
                        If Not flag_listviewtenka5 Then
                            flag_listviewtenka5 = True
                            Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer(e.Column)
                        Else
                            If flag_listviewtenka5 Then
                                flag_listviewtenka5 = False
                                Me.ListViewtenka5.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                            End If
                        End If
                End Select
        End Select

        ' Clearing the sorter keeps the order just produced but stops the list re-sorting when
        ' rows are later added or edited. Row positions therefore stay put while the timer writes
        ' into them by index.
        Me.ListViewtenka5.ListViewItemSorter = Nothing

    End Sub

    ''' <summary>
    ''' Each view gets its own context menu, so an edit command is only offered while the grid shows
    ''' its table. The edit handlers rely on this when they read record IDs from the selected rows.
    ''' </summary>
    Private Sub ListViewtenka5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListViewtenka5.MouseDown
        ' The menu is set on mouse down, before a right-click menu opens, so a mouse-opened menu
        ' matches the view built last. A modifytype not in this list leaves the current menu in
        ' place.
        Select Case a.modifytype
            Case "general"
                Me.ListViewtenka5.ContextMenuStrip = Me.ContextMenuStripgeneral
            Case "man"
                Me.ListViewtenka5.ContextMenuStrip = Me.ContextMenuStripman
            Case "nation"
                Me.ListViewtenka5.ContextMenuStrip = Me.ContextMenuStripnation
            Case "city"
                Me.ListViewtenka5.ContextMenuStrip = Me.ContextMenuStripcity
            Case "mangroup"
                Me.ListViewtenka5.ContextMenuStrip = Me.ContextMenuStripmangroup
            Case "country"
                Me.ListViewtenka5.ContextMenuStrip = Me.ContextMenuStripcountry
        End Select
    End Sub

    Private Sub ListViewtenka5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewtenka5.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Syncs the check marks with a.language each time the menu opens.
    ''' </summary>
    Private Sub 语言选择ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 语言选择ToolStripMenuItem.Click
        ' A language value other than these two leaves both check marks as they were.
        Select Case a.language
            Case "chinese-gbk"
                简体中文GBKToolStripMenuItem.Checked = True
                繁体中文BIG5ToolStripMenuItem.Checked = False
            Case "chinese-big5"
                简体中文GBKToolStripMenuItem.Checked = False
                繁体中文BIG5ToolStripMenuItem.Checked = True
        End Select
    End Sub
    Private Sub 简体中文GBKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 简体中文GBKToolStripMenuItem.Click
        简体中文GBKToolStripMenuItem.Checked = True
        繁体中文BIG5ToolStripMenuItem.Checked = False
        ' Takes effect at the next memory read; names already shown keep their current conversion.
        a.language = "chinese-gbk"

    End Sub
    ''' <summary>
    ''' Selecting big5 turns off the simplified conversion at the next read; it changes neither the
    ''' names already in the grid nor those in the snapshot.
    ''' </summary>
    Private Sub 繁体中文BIG5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 繁体中文BIG5ToolStripMenuItem.Click
        简体中文GBKToolStripMenuItem.Checked = False
        繁体中文BIG5ToolStripMenuItem.Checked = True
        a.language = "chinese-big5"
    End Sub

    ''' <summary>
    ''' Write is offered only between a successful read and the next write, as tracked by
    ''' a.readtenka5.
    ''' </summary>
    Private Sub 文件ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 文件ToolStripMenuItem.MouseEnter
        ' Evaluated each time the pointer enters the File menu, so the item state reflects
        ' readtenka5 at that moment.
        If a.readtenka5 = False Then
            内存写入ToolStripMenuItem.Enabled = False
        Else
            内存写入ToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Finds the game process, opens it and reads all six tables into `a`. Each table array is
    ''' re-created, so edits not yet written are discarded.
    ''' </summary>
    Private Sub 内存读取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 内存读取ToolStripMenuItem.Click

        ' Declared As Object so that GetObject and the WMI members below bind late through COM at
        ' run time.
        Dim WMIService As Object
        Dim Processes As Object, Process As Object

        ' i runs to 2999 over the man records and j to 9 over name bytes, both within the range of
        ' Short.
        Dim i, j As Short

        ' Cleared first so that, if the game is not found, write stays disabled.
        a.readtenka5 = False

        ' Enumerates running processes through WMI and takes the first whose Description equals
        ' the text from game.txt. If none matches, a.pid keeps whatever value it had before.
        WMIService = GetObject("WinMgmts:")
        ' InstancesOf returns every Win32_Process on the machine. The loop below walks them in the
        ' order WMI gives.
        Processes = WMIService.InstancesOf("Win32_Process")
        For Each Process In Processes
            If Process.Description = a.process_of_game Then
                ' ProcessId is copied into a.pid before Exit For, so any later process with the
                ' same Description is never considered.
                a.pid = Process.ProcessId
                Exit For
            End If
        Next

        ' &H1F0FFF asks for full access, which includes the read, write and operation rights that
        ' ReadProcessMemory and WriteProcessMemory need. A zero handle means the open failed.
        If a.phandle <> 0 Then CloseHandle(a.phandle)
        ' The 0 argument asks that the handle not be inherited by child processes. If the loop
        ' found no match, a.pid still holds an earlier ID or its initial value. OpenProcess
        ' returns 0 for an ID that names no running process, which leads to the message below.
        a.phandle = OpenProcess(&H1F0FFF, 0, a.pid)
        If a.phandle = 0 Then
            ' readtenka5 stays False on this path, so the table views and write remain disabled.
            ' Any tables from an earlier read stay in the arrays.
            MsgBox("Can Not Find Game!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "pelvoria games editor")
        Else
            ' From here on the handle stays open in a.phandle. The write path uses it, and
            ' Form_FormClosing or the next read closes it.
            a.readtenka5 = True

            ' Edits pending against the previous snapshot are dropped. Only the man, nation, city,
            ' mangroup and country flags are reset here.
            a.writetype.man = 0
            a.writetype.nation = 0
            a.writetype.city = 0
            a.writetype.mangroup = 0
            a.writetype.country = 0
            ' Base addresses differ per game build; a vertion other than "1" or "3" leaves the
            ' addresses as they were.
            Select Case vertion
                Case "1"
                    startaddr_general = &H70512E
                    startaddr_man = &H7CB910
                    startaddr_city = &H6D23C0
                    startaddr_nation = &H72DA18
                    startaddr_mangroup = &H7A6750
                    startaddr_country = &H6AAC70

                ' Each address in this case equals the matching address of case "1" plus &H1000,
                ' for example &H70512E + &H1000 = &H70612E.
                Case "3"
                    startaddr_general = &H70612E
                    startaddr_man = &H7CC910
                    startaddr_city = &H6D33C0
                    startaddr_nation = &H72EA18
                    startaddr_mangroup = &H7A7750
                    startaddr_country = &H6ABC70
            End Select

            '====================================================================general
            '地址需要动态读


            ReadProcessMemory(a.phandle, startaddr_general + Classtenka5.ADDR_TENKA5_GENERAL_CONTROLNATION, a.general.controlnation, 2, 0)
            ' The year is 2 bytes and the month 1 byte at fixed distances from startaddr_general;
            ' the write path uses the same offsets and sizes.
            ReadProcessMemory(a.phandle, startaddr_general + Classtenka5.ADDR_TENKA5_GENERAL_NOWYEAR, a.general.nowyear, 2, 0)
            ReadProcessMemory(a.phandle, startaddr_general + Classtenka5.ADDR_TENKA5_GENERAL_NOWMONTH, a.general.nowmonth, 1, 0)

            '===================================================================man
            ReDim a.man(3000 - 1)
            '处理人物，逐个消除结尾的空格，合并姓名为fullname
            '   姓 UTF-16LE                              后面空格数0-7（左对齐）     
            '   名 UTF-16LE                              后面空格数0-7（左对齐）              
            '   所属法人 2                                       
            '   血缘 1  0:非血缘 1-2:嫡男-庶子？ 3:母亲 4-6:妹-庶女？  9:父亲
            '   所属城 offset + 36 << 2 表示无城 
            '   忠 1
            '   登场 offset + 62 << 2      出生 offset +60 <<2
            '   衰老 offset + 72  此值没有意义，常见的是等于60 + 春什么的-14 死亡时固定为0
            '   带兵数 2
            '   带兵上限 2

            For i = 0 To 3000 - 1
                ' Each man record is 204 bytes. The surname is 8 bytes at +12 and the given name 8
                ' bytes at +21, both in code page 932 and padded with zero bytes. Example: record
                ' 5's surname starts at startaddr_man + 12 + 1020 = startaddr_man + 1032.
                ReDim a.man(i).firstname_byte(7)
                ' New 8-byte buffers are needed on every read because the earlier arrays were
                ' replaced, either by longer UTF-16 arrays from Encoding.Convert or by the code
                ' page 932 bytes left after a write.
                ReDim a.man(i).lastname_byte(7)
                a.man(i).firstname = ""
                a.man(i).lastname = ""
                ' One ReadProcessMemory call per byte, each filling one element; two 8-byte names
                ' over 3000 records make 48,000 calls.
                For j = 0 To 7
                    ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_FIRSTNAME + 204 * i + j, a.man(i).firstname_byte(j), 1, 0)
                    ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_LASTNAME + 204 * i + j, a.man(i).lastname_byte(j), 1, 0)
                Next

                ' From here on the byte arrays hold UTF-16, not the game's encoding; the write
                ' path converts them back to code page 932 and depends on this.
                a.man(i).firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, a.man(i).firstname_byte)
                ' Code page 932 uses one byte for ASCII and two for kanji, and each zero byte
                ' decodes to one null character. Example: two kanji (4 bytes) and 4 zero bytes
                ' become 2 + 4 = 6 characters, or 12 UTF-16 bytes.
                a.man(i).lastname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, a.man(i).lastname_byte)

                ' The zero padding bytes become vbNullChar characters, which the fullname logic
                ' below trims.
                a.man(i).firstname = System.Text.Encoding.Unicode.GetString(a.man(i).firstname_byte)
                a.man(i).lastname = System.Text.Encoding.Unicode.GetString(a.man(i).lastname_byte)

                ' Only gbk mode converts to simplified characters; big5 mode keeps the traditional
                ' forms as decoded.
                Select Case a.language
                    Case "chinese-gbk"
                        a.man(i).firstname = StrConv(a.man(i).firstname, VbStrConv.SimplifiedChinese, 0)
                        a.man(i).lastname = StrConv(a.man(i).lastname, VbStrConv.SimplifiedChinese, 0)
                End Select

                ' IndexOf(vbNullChar) − 1 falls in 0..2 only when the first padding character sits
                ' at index 1–3, that is, for a name of 1–3 characters, and only then is the
                ' padding cut. Example: "甲乙" plus four nulls gives IndexOf 2, case 1, and Left(…,
                ' 2) = "甲乙". An unpadded name (−2), an all-null name (−1) or padding from index 4
                ' on is used whole, nulls included.
                Select Case a.man(i).firstname.IndexOf(vbNullChar) - 1
                    Case 0, 1, 2
                        Select Case a.man(i).lastname.IndexOf(vbNullChar) - 1
                            Case 0, 1, 2
                                ' Left keeps exactly IndexOf characters from each half, that is,
                                ' everything before its first null.
                                a.man(i).fullname = Strings.Left(a.man(i).firstname, a.man(i).firstname.IndexOf(vbNullChar)) & Strings.Left(a.man(i).lastname, a.man(i).lastname.IndexOf(vbNullChar))

                            Case Else
                                a.man(i).fullname = Strings.Left(a.man(i).firstname, a.man(i).firstname.IndexOf(vbNullChar)) & a.man(i).lastname

                        End Select
                    Case Else
                        Select Case a.man(i).lastname.IndexOf(vbNullChar) - 1
                            Case 0, 1, 2
                                a.man(i).fullname = a.man(i).firstname & Strings.Left(a.man(i).lastname, a.man(i).lastname.IndexOf(vbNullChar))

                            Case Else
                                a.man(i).fullname = a.man(i).firstname & a.man(i).lastname

                        End Select

                End Select

                ' Each field is read with the same offset and byte width the write path uses, so
                ' the two lists must be changed together.
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_BELONGTONATION + 204 * i, a.man(i).belongtonation, 1, 0)
                ' belongtomangroup is read as 2 bytes and belongtonation as 1. The grid treats
                ' values of 1000 and up, and of 102 and up, respectively, as no link.
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_BELONGTOMANGROUP + 204 * i, a.man(i).belongtomangroup, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_STANDING + 204 * i, a.man(i).standing, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_BLOODSTATE + 204 * i, a.man(i).bloodstate, 1, 0)
                ' The grid shows belongtocity under the 城主 column and belongtocity1 under the 非城主
                ' column. Both are 2-byte city indexes that the views check against 600.
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_BELONGTOCITY + 204 * i, a.man(i).belongtocity, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_BELONGTOCITY1 + 204 * i, a.man(i).belongtocity1, 2, 0)
                ' wage is the only 4-byte field read from the man record.
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_WAGE + 204 * i, a.man(i).wage, 4, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_RANK + 204 * i, a.man(i).rank, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_FORCE + 204 * i, a.man(i).force, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_ORDERS + 204 * i, a.man(i).orders, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_INTELLIGENCE + 204 * i, a.man(i).intelligence, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_POLITICS + 204 * i, a.man(i).politics, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_HONOR + 204 * i, a.man(i).honor, 1, 0)
                ' birthyear and appearyear are 2 bytes each and appear under 出生 and 登场.
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_BIRTHYEAR + 204 * i, a.man(i).birthyear, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_APPEARYEAR + 204 * i, a.man(i).appearyear, 2, 0)
                ' dieage and oldage are single bytes and appear under 寿命 and 衰老.
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_DIEAGE + 204 * i, a.man(i).dieage, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_OLDAGE + 204 * i, a.man(i).oldage, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_QUANTITYOFSOLDIERS + 204 * i, a.man(i).quantityofsoldiers, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_MAXQUANTITYOFSOLDIERS + 204 * i, a.man(i).maxquantityofsoldiers, 2, 0)


            Next

            '=========================================================nation
            '根据nation1的64个，中立0 
            ReDim a.nation(101)
            ' 102 nation records of 4248 bytes each; the name is 10 bytes at +1.
            For i = 0 To 101
                ReDim a.nation(i).firstname_byte(9)
                a.nation(i).firstname = ""
                For j = 0 To 9
                    ' Example: byte 0 of record 3's name is at startaddr_nation +
                    ' ADDR_TENKA5_NATION_firstname + 4248 × 3, that is, 12744 bytes past record
                    ' 0's name.
                    ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_firstname + 4248 * i + j, a.nation(i).firstname_byte(j), 1, 0)
                Next
                ' Ten bytes hold up to five two-byte characters. The result is UTF-16, as with the
                ' man names, and any zero bytes become nulls that are not trimmed.
                a.nation(i).firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, a.nation(i).firstname_byte)
                a.nation(i).firstname = System.Text.Encoding.Unicode.GetString(a.nation(i).firstname_byte)

                Select Case a.language
                    Case "chinese-gbk"
                        a.nation(i).firstname = StrConv(a.nation(i).firstname, VbStrConv.SimplifiedChinese, 0)
                End Select

                ' host and maincity are 2-byte indexes into the man and city tables. The grid
                ' looks up fullname and name through them only when they are below 3000 and 600.
                ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_host + 4248 * i, a.nation(i).host, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_maincity + 4248 * i, a.nation(i).maincity, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_standing + 4248 * i, a.nation(i).standing, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_officialtitle + 4248 * i, a.nation(i).officialtitle, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_militaryrank + 4248 * i, a.nation(i).militaryrank, 1, 0)
                ' money is the only 4-byte nation field read here.
                ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_money + 4248 * i, a.nation(i).money, 4, 0)
                ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_cachet + 4248 * i, a.nation(i).cachet, 1, 0)
                ' CP lies deep in the record at +3971, past everything else this editor reads.
                ReadProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_cp + 4248 * i, a.nation(i).cp, 1, 0)

            Next

            '=========================================================mangroup
            ReDim a.mangroup(999)
            ' 1000 mangroup records of 144 bytes each; standing at +2 comes just before the
            ' 10-byte name at +3.
            For i = 0 To 999
                ' standing is read before the name, and the write path keeps that order.
                ReadProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_STANDING + 144 * i, a.mangroup(i).standing, 1, 0)
                ReDim a.mangroup(i).firstname_byte(9)
                a.mangroup(i).firstname = ""
                For j = 0 To 9
                    ' Example: record 10's name starts 144 × 10 = 1440 bytes past record 0's.
                    ReadProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_FIRSTNAME + 144 * i + j, a.mangroup(i).firstname_byte(j), 1, 0)
                Next
                a.mangroup(i).firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, a.mangroup(i).firstname_byte)
                ' Mangroup names are not trimmed, so their null padding stays in firstname, as it
                ' does for nation, city and country names.
                a.mangroup(i).firstname = System.Text.Encoding.Unicode.GetString(a.mangroup(i).firstname_byte)

                Select Case a.language
                    Case "chinese-gbk"
                        a.mangroup(i).firstname = StrConv(a.mangroup(i).firstname, VbStrConv.SimplifiedChinese, 0)
                End Select

                ReadProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_HOST + 144 * i, a.mangroup(i).host, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_MAINCITY + 144 * i, a.mangroup(i).maincity, 2, 0)
                ' Read as 2 bytes here, while the man, city and country records hold their nation
                ' link in a single byte.
                ReadProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_BELONGTONATION + 144 * i, a.mangroup(i).belongtonation, 2, 0)
            Next

            '======================================================
            ReDim a.city(599)
            ' 600 city records of 276 bytes each; the name is 8 bytes at +2.
            For i = 0 To 599
                ReDim a.city(i).name_byte(7)
                a.city(i).name = ""
                For j = 0 To 7
                    ' Example: the last record, 599, begins 276 × 599 = 165,324 bytes past
                    ' startaddr_city.
                    ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_name + 276 * i + j, a.city(i).name_byte(j), 1, 0)
                Next
                a.city(i).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, a.city(i).name_byte)
                a.city(i).name = System.Text.Encoding.Unicode.GetString(a.city(i).name_byte)

                Select Case a.language
                    Case "chinese-gbk"
                        a.city(i).name = StrConv(a.city(i).name, VbStrConv.SimplifiedChinese, 0)
                End Select

                ' belongtocountry is one byte, checked against 65 before the country lookup in the
                ' grid.
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_belongtocountry + 276 * i, a.city(i).belongtocountry, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_nature + 276 * i, a.city(i).nature, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_Defence + 276 * i, a.city(i).defence, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxdefence + 276 * i, a.city(i).maxdefence, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_belongtonation + 276 * i, a.city(i).belongtonation, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_belongtomangroup + 276 * i, a.city(i).belongtomangroup, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_host + 276 * i, a.city(i).host, 2, 0)
                ' The 4-byte fields are food, field, maxfield, unusefield, mine and maxmine. shop,
                ' maxshop, port, farmersoldier and maxfarmersoldier are 2 bytes. nature, defence,
                ' maxdefence, belongtonation, sea and peace are single bytes.
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_food + 276 * i, a.city(i).food, 4, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_field + 276 * i, a.city(i).field, 4, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxfield + 276 * i, a.city(i).maxfield, 4, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_unusefield + 276 * i, a.city(i).unusefield, 4, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_shop + 276 * i, a.city(i).shop, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxshop + 276 * i, a.city(i).maxshop, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_port + 276 * i, a.city(i).port, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_sea + 276 * i, a.city(i).sea, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_mine + 276 * i, a.city(i).mine, 4, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxmine + 276 * i, a.city(i).maxmine, 4, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_peace + 276 * i, a.city(i).peace, 1, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_farmersoldier + 276 * i, a.city(i).farmersoldier, 2, 0)
                ReadProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxfarmersoldier + 276 * i, a.city(i).maxfarmersoldier, 2, 0)
            Next

            '===========================================================country
            ReDim a.country(64)
            ' 65 country records of 58 bytes each; the name is 6 bytes at +1. These names are
            ' decoded without the simplified conversion applied to the other tables.
            For i = 0 To 64
                ReDim a.country(i).name_byte(5)
                a.country(i).name = ""
                For j = 0 To 5
                    ' Example: record 64, the last, starts 58 × 64 = 3712 bytes past
                    ' startaddr_country.
                    ReadProcessMemory(a.phandle, startaddr_country + Classtenka5.ADDR_TENKA5_COUNTRY_NAME + 58 * i + j, a.country(i).name_byte(j), 1, 0)
                Next
                ' Six bytes decode to at most three two-byte characters, plus one null character
                ' for each zero byte.
                a.country(i).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(932), System.Text.Encoding.Unicode, a.country(i).name_byte)
                a.country(i).name = System.Text.Encoding.Unicode.GetString(a.country(i).name_byte)
                ReadProcessMemory(a.phandle, startaddr_country + Classtenka5.ADDR_TENKA5_COUNTRY_BELONGTONATION + 58 * i, a.country(i).belongtonation, 1, 0)
                ' soldierquality is one byte; the country view pads it to three digits for
                ' sorting.
                ReadProcessMemory(a.phandle, startaddr_country + Classtenka5.ADDR_TENKA5_COUNTRY_SOLDIERQUALITY + 58 * i, a.country(i).soldierquality, 1, 0)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes back every table whose writetype is 1, meaning edited and then applied by the timer.
    ''' The whole table is written, not only the edited records, so anything the game changed in
    ''' that table since the last read is replaced by the snapshot.
    ''' </summary>
    Private Sub 内存写入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 内存写入ToolStripMenuItem.Click
        ' In the man loop i is the record and j the byte. The other tables swap these roles.
        Dim i, j As Short

        ' The general block has no name, so its three fields are written straight from the
        ' snapshot with the same sizes as the read.
        If a.writetype.general = 1 Then
            WriteProcessMemory(a.phandle, startaddr_general + Classtenka5.ADDR_TENKA5_GENERAL_CONTROLNATION, a.general.controlnation, 2, 0)
            WriteProcessMemory(a.phandle, startaddr_general + Classtenka5.ADDR_TENKA5_GENERAL_NOWYEAR, a.general.nowyear, 2, 0)
            WriteProcessMemory(a.phandle, startaddr_general + Classtenka5.ADDR_TENKA5_GENERAL_NOWMONTH, a.general.nowmonth, 1, 0)
            ' Each table's flag returns to 0 once the table is written, so that table is not
            ' written again until the timer marks it 1.
            a.writetype.general = 0
        End If

        ' Only a flag of 1 causes a write. A flag of 2, an edit the timer has not yet applied, is
        ' passed over and that table is not written.
        If a.writetype.man = 1 Then
            For i = 0 To 2999

                ' Turns the UTF-16 bytes, whether from the read or from an edit, back into code
                ' page 932 before writing.
                a.man(i).firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), a.man(i).firstname_byte)
                ' Unedited names go out from the bytes kept at read time, not from the displayed
                ' string, so the gbk display conversion never reaches game memory.
                a.man(i).lastname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), a.man(i).lastname_byte)


                ' Names shorter than the 8-byte field are zero-filled to the end so no bytes of
                ' the old name remain, and longer ones are cut at 8 bytes. Example: a 3-character
                ' kanji name encodes to 6 bytes and is followed by 2 zero bytes.
                If a.man(i).firstname_byte.Length < 8 Then
                    ' For an empty name (length 0) this loop runs zero times, and the next loop
                    ' fills all 8 bytes with zeros.
                    For j = 0 To a.man(i).firstname_byte.Length - 1
                        WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_FIRSTNAME + 204 * i + j, a.man(i).firstname_byte(j), 1, 0)
                    Next
                    For j = a.man(i).firstname_byte.Length To 7
                        ' The literal 0 is the source buffer. With a count of 1 only its first
                        ' byte is copied, and that byte is zero.
                        WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_FIRSTNAME + 204 * i + j, 0, 1, 0)
                    Next
                Else
                    For j = 0 To 7
                        WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_FIRSTNAME + 204 * i + j, a.man(i).firstname_byte(j), 1, 0)
                    Next
                End If

                ' The given name follows the same rule in its own 8-byte field.
                If a.man(i).lastname_byte.Length < 8 Then
                    For j = 0 To a.man(i).lastname_byte.Length - 1
                        WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_LASTNAME + 204 * i + j, a.man(i).lastname_byte(j), 1, 0)
                    Next
                    For j = a.man(i).lastname_byte.Length To 7
                        WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_LASTNAME + 204 * i + j, 0, 1, 0)
                    Next
                Else
                    For j = 0 To 7
                        WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_LASTNAME + 204 * i + j, a.man(i).lastname_byte(j), 1, 0)
                    Next
                End If

                ' Offsets and sizes mirror the read loop; a mismatch here would write into the
                ' neighbouring field of the record.
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_BELONGTONATION + 204 * i, a.man(i).belongtonation, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_BELONGTOMANGROUP + 204 * i, a.man(i).belongtomangroup, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_STANDING + 204 * i, a.man(i).standing, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_BLOODSTATE + 204 * i, a.man(i).bloodstate, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_BELONGTOCITY + 204 * i, a.man(i).belongtocity, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_BELONGTOCITY1 + 204 * i, a.man(i).belongtocity1, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_WAGE + 204 * i, a.man(i).wage, 4, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_RANK + 204 * i, a.man(i).rank, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_FORCE + 204 * i, a.man(i).force, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_ORDERS + 204 * i, a.man(i).orders, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_INTELLIGENCE + 204 * i, a.man(i).intelligence, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_POLITICS + 204 * i, a.man(i).politics, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_HONOR + 204 * i, a.man(i).honor, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_BIRTHYEAR + 204 * i, a.man(i).birthyear, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_APPEARYEAR + 204 * i, a.man(i).appearyear, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_DIEAGE + 204 * i, a.man(i).dieage, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.ADDR_TENKA5_MAN_OLDAGE + 204 * i, a.man(i).oldage, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_QUANTITYOFSOLDIERS + 204 * i, a.man(i).quantityofsoldiers, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_man + Classtenka5.addr_TENKA5_MAN_MAXQUANTITYOFSOLDIERS + 204 * i, a.man(i).maxquantityofsoldiers, 2, 0)

            Next
            ' Reset only after all 3000 records have been written.
            a.writetype.man = 0
        End If
        '=========================================================nation

        If a.writetype.nation = 1 Then
            ' Here j is the record index and i the byte index, the reverse of the man loop.
            For j = 0 To 101

                a.nation(j).firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), a.nation(j).firstname_byte)

                ' Same fill-or-cut rule, with the 10-byte nation name field.
                If a.nation(j).firstname_byte.Length < 10 Then
                    ' Example: a three-kanji name converts to 6 bytes, which are written at
                    ' offsets 0–5; offsets 6–9 then receive zeros.
                    For i = 0 To a.nation(j).firstname_byte.Length - 1
                        WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_firstname + 4248 * j + i, a.nation(j).firstname_byte(i), 1, 0)
                    Next
                    For i = a.nation(j).firstname_byte.Length To 9
                        WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_firstname + 4248 * j + i, 0, 1, 0)
                    Next
                Else
                    For i = 0 To 9
                        WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_firstname + 4248 * j + i, a.nation(j).firstname_byte(i), 1, 0)
                    Next
                End If

                WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_host + 4248 * j, a.nation(j).host, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_maincity + 4248 * j, a.nation(j).maincity, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_standing + 4248 * j, a.nation(j).standing, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_officialtitle + 4248 * j, a.nation(j).officialtitle, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_militaryrank + 4248 * j, a.nation(j).militaryrank, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_money + 4248 * j, a.nation(j).money, 4, 0)
                WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_cachet + 4248 * j, a.nation(j).cachet, 1, 0)
                ' CP is written last, at the same deep offset the read uses.
                WriteProcessMemory(a.phandle, startaddr_nation + Classtenka5.ADDR_TENKA5_NATION_cp + 4248 * j, a.nation(j).cp, 1, 0)

            Next
            a.writetype.nation = 0
        End If

        If a.writetype.mangroup = 1 Then
            '=========================================================mangroup

            For j = 0 To 999
                ' standing is written first, as in the read loop, before the name conversion.
                WriteProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_STANDING + 144 * j, a.mangroup(j).standing, 1, 0)

                ' Converts the UTF-16 held since the read or an edit back into code page 932 for
                ' the 10-byte field.
                a.mangroup(j).firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), a.mangroup(j).firstname_byte)

                ' Same fill-or-cut rule, with the 10-byte mangroup name field.
                If a.mangroup(j).firstname_byte.Length < 10 Then
                    For i = 0 To a.mangroup(j).firstname_byte.Length - 1
                        WriteProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_FIRSTNAME + 144 * j + i, a.mangroup(j).firstname_byte(i), 1, 0)
                    Next
                    For i = a.mangroup(j).firstname_byte.Length To 9
                        WriteProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_FIRSTNAME + 144 * j + i, 0, 1, 0)
                    Next
                Else
                    For i = 0 To 9
                        WriteProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_FIRSTNAME + 144 * j + i, a.mangroup(j).firstname_byte(i), 1, 0)
                    Next
                End If


                ' The three 2-byte links follow the name, with the read's offsets and sizes.
                WriteProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_HOST + 144 * j, a.mangroup(j).host, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_MAINCITY + 144 * j, a.mangroup(j).maincity, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_mangroup + Classtenka5.ADDR_TENKA5_MANGROUP_BELONGTONATION + 144 * j, a.mangroup(j).belongtonation, 2, 0)
            Next

            a.writetype.mangroup = 0
        End If


        '======================================================city
        If a.writetype.city = 1 Then

            ' All 600 city records are written, whether edited or not.
            For j = 0 To 599

                a.city(j).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), a.city(j).name_byte)

                ' Same fill-or-cut rule, with the 8-byte city name field.
                If a.city(j).name_byte.Length < 8 Then
                    For i = 0 To a.city(j).name_byte.Length - 1
                        WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_name + 276 * j + i, a.city(j).name_byte(i), 1, 0)
                    Next
                    For i = a.city(j).name_byte.Length To 7
                        WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_name + 276 * j + i, 0, 1, 0)
                    Next
                Else
                    For i = 0 To 7
                        WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_name + 276 * j + i, a.city(j).name_byte(i), 1, 0)
                    Next
                End If

                ' belongtocountry, nature, defence, maxdefence and belongtonation go out as single
                ' bytes, as they were read.
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_belongtocountry + 276 * j, a.city(j).belongtocountry, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_nature + 276 * j, a.city(j).nature, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_Defence + 276 * j, a.city(j).defence, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxdefence + 276 * j, a.city(j).maxdefence, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_belongtonation + 276 * j, a.city(j).belongtonation, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_belongtomangroup + 276 * j, a.city(j).belongtomangroup, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_host + 276 * j, a.city(j).host, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_food + 276 * j, a.city(j).food, 4, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_field + 276 * j, a.city(j).field, 4, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxfield + 276 * j, a.city(j).maxfield, 4, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_unusefield + 276 * j, a.city(j).unusefield, 4, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_shop + 276 * j, a.city(j).shop, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxshop + 276 * j, a.city(j).maxshop, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_port + 276 * j, a.city(j).port, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_sea + 276 * j, a.city(j).sea, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_mine + 276 * j, a.city(j).mine, 4, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxmine + 276 * j, a.city(j).maxmine, 4, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_peace + 276 * j, a.city(j).peace, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_farmersoldier + 276 * j, a.city(j).farmersoldier, 2, 0)
                WriteProcessMemory(a.phandle, startaddr_city + Classtenka5.ADDR_TENKA5_CITY_maxfarmersoldier + 276 * j, a.city(j).maxfarmersoldier, 2, 0)
            Next
            a.writetype.city = 0
        End If

        If a.writetype.country = 1 Then

            ' All 65 country records are written, whether edited or not.
            For j = 0 To 64


                ' Country bytes were never display-converted at read time, so an unedited name is
                ' converted back from its read-time UTF-16 to code page 932.
                a.country(j).name_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), a.country(j).name_byte)

                ' Same fill-or-cut rule, with the 6-byte country name field.
                If a.country(j).name_byte.Length < 6 Then
                    For i = 0 To a.country(j).name_byte.Length - 1
                        WriteProcessMemory(a.phandle, startaddr_country + Classtenka5.ADDR_TENKA5_COUNTRY_NAME + 58 * j + i, a.country(j).name_byte(i), 1, 0)
                    Next
                    For i = a.country(j).name_byte.Length To 5
                        WriteProcessMemory(a.phandle, startaddr_country + Classtenka5.ADDR_TENKA5_COUNTRY_NAME + 58 * j + i, 0, 1, 0)
                    Next
                Else
                    For i = 0 To 5
                        WriteProcessMemory(a.phandle, startaddr_country + Classtenka5.ADDR_TENKA5_COUNTRY_NAME + 58 * j + i, a.country(j).name_byte(i), 1, 0)
                    Next
                End If

                WriteProcessMemory(a.phandle, startaddr_country + Classtenka5.ADDR_TENKA5_COUNTRY_BELONGTONATION + 58 * j, a.country(j).belongtonation, 1, 0)
                WriteProcessMemory(a.phandle, startaddr_country + Classtenka5.ADDR_TENKA5_COUNTRY_SOLDIERQUALITY + 58 * j, a.country(j).soldierquality, 1, 0)

            Next
            a.writetype.country = 0
        End If

        ' After writing, the name byte arrays hold code page 932 bytes, not UTF-16, so a second
        ' write would convert them again. Clearing this flag disables write until the next read
        ' rebuilds every array from memory.
        a.readtenka5 = False

    End Sub

    ''' <summary>
    ''' Me.Close raises FormClosing and FormClosed, so the process handle is closed and the hot keys
    ''' unregistered, just as when the window is closed any other way.
    ''' </summary>
    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This form is disabled so the grid and its selection cannot change while the dialog is open.
    ''' </summary>
    Private Sub 游戏进程ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 游戏进程ToolStripMenuItem.Click
        ' Show returns at once. The form then disables itself, so its menus and grid take no input
        ' while the dialog is open.
        Dialogprocess_tenka5.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' The table views need the snapshot arrays, so they are offered only between a successful read
    ''' and the next write.
    ''' </summary>
    Private Sub 修改ToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改ToolStripMenuItem.MouseEnter
        ' 全局信息 is not among these items, so the general view stays available before a read; it
        ' guards its nation lookup with an IsNot Nothing test instead.
        If a.readtenka5 = False Then
            武将信息ToolStripMenuItem.Enabled = False
            势力信息ToolStripMenuItem.Enabled = False
            城市信息ToolStripMenuItem.Enabled = False
            豪族信息ToolStripMenuItem.Enabled = False
            国信息ToolStripMenuItem.Enabled = False
        Else
            武将信息ToolStripMenuItem.Enabled = True
            势力信息ToolStripMenuItem.Enabled = True
            城市信息ToolStripMenuItem.Enabled = True
            豪族信息ToolStripMenuItem.Enabled = True
            国信息ToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Single-row view; row 0 is the row the timer updates after a general edit. The two trailing
    ''' empty subitems give this view the same row shape as the others.
    ''' </summary>
    Private Sub 全局信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全局信息ToolStripMenuItem.Click
        ' modifytype is set first, so MouseDown and ColumnClick pick the general menu and layout
        ' from then on.
        a.modifytype = "general"
        ' Clear removes columns as well as rows, so every view rebuilds its headers from nothing.
        ListViewtenka5.Clear()

        ListViewtenka5.Columns.Add("当前年份", 60)
        ListViewtenka5.Columns.Add("当前回合", 60)
        ListViewtenka5.Columns.Add("控制大名", 100)


        ' The year becomes the item text, subitem 0. The month and the lord's name follow as
        ' subitems 1 and 2, the indexes the timer writes for this view.
        ListViewtenka5.Items.Add(a.general.nowyear)
        ListViewtenka5.Items(0).SubItems.Add(a.general.nowmonth)
        ' Before any read a.nation is Nothing, and a controlnation of 102 or more would index past
        ' the array; in both cases the cell is blank.
        If a.nation IsNot Nothing AndAlso a.general.controlnation < 102 Then
            ListViewtenka5.Items(0).SubItems.Add(a.nation(a.general.controlnation).firstname)
        Else
            ListViewtenka5.Items(0).SubItems.Add("")
        End If
        ListViewtenka5.Items(0).SubItems.Add("")
        ListViewtenka5.Items(0).SubItems.Add("")


    End Sub

    ''' <summary>
    ''' The general table has only one row, so the selection is fixed to record 0 instead of taken
    ''' from the grid.
    ''' </summary>
    Private Sub 全局修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全局修改ToolStripMenuItem.Click
        a.userow_count = 1
        ReDim a.userow(0)
        a.userow(0) = 0

        Dialogtenka5general.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Column order here must match the subitem indexes used in Timertenka5_Tick and the numeric
    ''' ranges in ListViewtenka5_ColumnClick.
    ''' </summary>
    Private Sub 武将信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 武将信息ToolStripMenuItem.Click
        ' i indexes both the record and the row, since rows are added in ID order right after
        ' Clear.
        Dim i As Short
        a.modifytype = "man"
        ListViewtenka5.Clear()

        ListViewtenka5.Columns.Add("ID", 40)
        ListViewtenka5.Columns.Add("姓", 60)
        ListViewtenka5.Columns.Add("名", 60)
        ListViewtenka5.Columns.Add("所属大名", 80)
        ListViewtenka5.Columns.Add("所属豪族", 80)
        ListViewtenka5.Columns.Add("地位", 50)
        ListViewtenka5.Columns.Add("血缘", 50)
        ListViewtenka5.Columns.Add("所属城（城主）", 80)
        ListViewtenka5.Columns.Add("所属城（非城主）", 80)
        ListViewtenka5.Columns.Add("俸", 50)
        ListViewtenka5.Columns.Add("评", 30)
        ListViewtenka5.Columns.Add("武", 30)
        ListViewtenka5.Columns.Add("统", 30)
        ListViewtenka5.Columns.Add("智", 30)
        ListViewtenka5.Columns.Add("政", 30)
        ListViewtenka5.Columns.Add("忠", 30)
        ListViewtenka5.Columns.Add("出生", 50)
        ListViewtenka5.Columns.Add("登场", 50)
        ListViewtenka5.Columns.Add("寿命", 40)
        ListViewtenka5.Columns.Add("衰老", 40)
        ListViewtenka5.Columns.Add("带兵数", 60)
        ListViewtenka5.Columns.Add("带兵上限", 60)

        ' BeginUpdate stops repainting while 3000 rows are added; EndUpdate repaints once at the
        ' end.
        ListViewtenka5.BeginUpdate()
        ' Items(i) is the row just added, because Clear emptied the grid and rows are appended
        ' from ID 0 upwards.
        For i = 0 To 2999

            ' Item text is the record ID; the edit handlers read it back to find the array index
            ' after sorting.
            ListViewtenka5.Items.Add(i)
            ' Names appear with any null padding the read left in them, and in gbk mode in their
            ' simplified form.
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).firstname)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).lastname)
            ' IDs outside the loaded table, including any "none" value the game stores, show as
            ' blank instead of indexing past the array.
            If a.man(i).belongtonation < 102 Then
                ListViewtenka5.Items(i).SubItems.Add(a.nation(a.man(i).belongtonation).firstname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            If a.man(i).belongtomangroup < 1000 Then
                ListViewtenka5.Items(i).SubItems.Add(a.mangroup(a.man(i).belongtomangroup).firstname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            ' standing and bloodstate are shown as raw numbers with no lookup.
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).standing)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).bloodstate)
            If a.man(i).belongtocity < 600 Then
                ListViewtenka5.Items(i).SubItems.Add(a.city(a.man(i).belongtocity).name)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            If a.man(i).belongtocity1 < 600 Then
                ListViewtenka5.Items(i).SubItems.Add(a.city(a.man(i).belongtocity1).name)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If

            ' Each numeric field is passed to SubItems.Add as a number and converted to text
            ' implicitly.
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).wage)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).rank)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).force)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).orders)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).intelligence)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).politics)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).honor)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).birthyear)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).appearyear)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).dieage)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).oldage)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).quantityofsoldiers)
            ListViewtenka5.Items(i).SubItems.Add(a.man(i).maxquantityofsoldiers)
            ' Two spare subitems; the first one, at index Columns.Count, is the slot that numeric
            ' sorting fills.
            ListViewtenka5.Items(i).SubItems.Add("")
            ListViewtenka5.Items(i).SubItems.Add("")

        Next
        ListViewtenka5.EndUpdate()

    End Sub

    ''' <summary>
    ''' Collects the record IDs of the selected rows into a.userow in SelectedItems order. The timer
    ''' pairs userow(i) with SelectedItems(i), so both must come from the same selection. With
    ''' nothing selected, userow_count is set to 0, so no record is edited.
    ''' </summary>
    Private Sub 武将修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 武将修改ToolStripMenuItem.Click
        Dim i As Short

        ' SelectedItems lists rows in display order, so userow follows the sorted grid rather than
        ' ID order.
        If ListViewtenka5.SelectedItems.Count > 0 Then

            ' Sized to the selection; for three selected rows, userow gets indexes 0 to 2.
            ReDim a.userow(ListViewtenka5.SelectedItems.Count - 1)
            For i = 0 To ListViewtenka5.SelectedItems.Count - 1
                ' Uses the ID text rather than the row index, since sorting moves rows away from
                ' their record numbers.
                a.userow(i) = Val(ListViewtenka5.SelectedItems(i).Text)
            Next
            a.userow_count = ListViewtenka5.SelectedItems.Count()
        Else
            ' userow keeps its old contents here, but a count of 0 means the timer's loops read
            ' none of them.
            a.userow_count = 0
        End If

        ' The dialog opens whether or not any rows are selected.
        Dialogtenka5man.Show()
        Me.Enabled = False

    End Sub

    Private Sub 势力信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 势力信息ToolStripMenuItem.Click
        Dim i As Short
        a.modifytype = "nation"
        ListViewtenka5.Clear()

        ListViewtenka5.Columns.Add("ID", 40)
        ListViewtenka5.Columns.Add("势力名称", 100)
        ListViewtenka5.Columns.Add("当主", 100)
        ListViewtenka5.Columns.Add("主城", 100)
        ListViewtenka5.Columns.Add("地位", 60)
        ListViewtenka5.Columns.Add("官位", 100)
        ListViewtenka5.Columns.Add("役职", 100)
        ListViewtenka5.Columns.Add("资金", 80)
        ListViewtenka5.Columns.Add("威信", 30)
        ListViewtenka5.Columns.Add("CP", 30)

        ListViewtenka5.BeginUpdate()
        ' 102 rows, one per nation record, with item text 0–101.
        For i = 0 To 101


            ListViewtenka5.Items.Add(i)

            ListViewtenka5.Items(i).SubItems.Add(a.nation(i).firstname)
            ' The host index points into the 3000-record man table, and the name shown is the
            ' fullname built during the read.
            If a.nation(i).host < 3000 Then
                ListViewtenka5.Items(i).SubItems.Add(a.man(a.nation(i).host).fullname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            ' maincity is checked against 600, the size of the city table, before its name is
            ' looked up.
            If a.nation(i).maincity < 600 Then
                ListViewtenka5.Items(i).SubItems.Add(a.city(a.nation(i).maincity).name)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If

            ' The remaining nation columns are raw numbers. Of these, columns 7–9 (money, cachet,
            ' CP) are the ones the sort pads.
            ListViewtenka5.Items(i).SubItems.Add(a.nation(i).standing)
            ListViewtenka5.Items(i).SubItems.Add(a.nation(i).officialtitle)
            ListViewtenka5.Items(i).SubItems.Add(a.nation(i).militaryrank)
            ListViewtenka5.Items(i).SubItems.Add(a.nation(i).money)
            ListViewtenka5.Items(i).SubItems.Add(a.nation(i).cachet)
            ListViewtenka5.Items(i).SubItems.Add(a.nation(i).cp)
            ListViewtenka5.Items(i).SubItems.Add("")
            ListViewtenka5.Items(i).SubItems.Add("")

        Next
        ListViewtenka5.EndUpdate()

    End Sub

    Private Sub 势力修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 势力修改ToolStripMenuItem.Click
        Dim i As Short

        If ListViewtenka5.SelectedItems.Count > 0 Then

            ReDim a.userow(ListViewtenka5.SelectedItems.Count - 1)
            For i = 0 To ListViewtenka5.SelectedItems.Count - 1
                ' Val reads the leading number of the ID text; for example "17" gives 17, the
                ' index into a.nation.
                a.userow(i) = Val(ListViewtenka5.SelectedItems(i).Text)
            Next
            a.userow_count = ListViewtenka5.SelectedItems.Count()
        Else
            a.userow_count = 0
        End If

        Dialogtenka5nation.Show()
        Me.Enabled = False
    End Sub

    Private Sub 城市信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 城市信息ToolStripMenuItem.Click
        Dim i As Short
        a.modifytype = "city"
        ListViewtenka5.Clear()

        ListViewtenka5.Columns.Add("ID", 40)
        ListViewtenka5.Columns.Add("城名", 60)
        ListViewtenka5.Columns.Add("所属国", 60)
        ListViewtenka5.Columns.Add("属性", 40)
        ListViewtenka5.Columns.Add("城防", 40)
        ListViewtenka5.Columns.Add("最大城防", 40)
        ListViewtenka5.Columns.Add("所属大名", 80)
        ListViewtenka5.Columns.Add("所属豪族", 80)
        ListViewtenka5.Columns.Add("城主", 80)
        ListViewtenka5.Columns.Add("兵粮", 60)
        ListViewtenka5.Columns.Add("石高", 80)
        ListViewtenka5.Columns.Add("最大石高", 80)
        ListViewtenka5.Columns.Add("可开发石", 80)
        ListViewtenka5.Columns.Add("町", 50)
        ListViewtenka5.Columns.Add("最大町", 50)
        ListViewtenka5.Columns.Add("港口？", 50)
        ListViewtenka5.Columns.Add("水域", 50)
        ListViewtenka5.Columns.Add("矿山", 50)
        ListViewtenka5.Columns.Add("最大矿山", 50)
        ListViewtenka5.Columns.Add("治安", 40)
        ListViewtenka5.Columns.Add("农兵", 40)
        ListViewtenka5.Columns.Add("最大农兵", 40)
        ListViewtenka5.BeginUpdate()
        ' 600 rows, with item text 0–599 matching the city array.
        For i = 0 To 599


            ListViewtenka5.Items.Add(i)

            ListViewtenka5.Items(i).SubItems.Add(a.city(i).name)
            ' Only 65 countries are loaded, so any higher value is shown as blank.
            If a.city(i).belongtocountry < 65 Then
                ListViewtenka5.Items(i).SubItems.Add(a.country(a.city(i).belongtocountry).name)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).nature)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).defence)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).maxdefence)
            ' City records link a nation by a one-byte value, compared with 102 before the lookup.
            If a.city(i).belongtonation < 102 Then
                ListViewtenka5.Items(i).SubItems.Add(a.nation(a.city(i).belongtonation).firstname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            If a.city(i).belongtomangroup < 1000 Then
                ListViewtenka5.Items(i).SubItems.Add(a.mangroup(a.city(i).belongtomangroup).firstname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            ' The lord's fullname comes from the man table, so it reflects the name trimming done
            ' at read time.
            If a.city(i).host < 3000 Then
                ListViewtenka5.Items(i).SubItems.Add(a.man(a.city(i).host).fullname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            ' From here, subitems 9–21 hold the numeric fields in the order the timer updates
            ' them.
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).food)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).field)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).maxfield)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).unusefield)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).shop)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).maxshop)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).port)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).sea)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).mine)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).maxmine)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).peace)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).farmersoldier)
            ListViewtenka5.Items(i).SubItems.Add(a.city(i).maxfarmersoldier)
            ListViewtenka5.Items(i).SubItems.Add("")
            ListViewtenka5.Items(i).SubItems.Add("")

        Next
        ListViewtenka5.EndUpdate()
    End Sub

    Private Sub 城市修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 城市修改ToolStripMenuItem.Click
        Dim i As Short

        If ListViewtenka5.SelectedItems.Count > 0 Then

            ReDim a.userow(ListViewtenka5.SelectedItems.Count - 1)
            For i = 0 To ListViewtenka5.SelectedItems.Count - 1
                ' The ID becomes the index into a.city when the timer applies the edit.
                a.userow(i) = Val(ListViewtenka5.SelectedItems(i).Text)
            Next
            a.userow_count = ListViewtenka5.SelectedItems.Count()
        Else
            a.userow_count = 0
        End If

        Dialogtenka5city.Show()
        Me.Enabled = False

    End Sub

    Private Sub 豪族信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 豪族信息ToolStripMenuItem.Click
        Dim i As Short
        a.modifytype = "mangroup"
        ListViewtenka5.Clear()

        ListViewtenka5.Columns.Add("ID", 40)
        ListViewtenka5.Columns.Add("地位", 40)
        ListViewtenka5.Columns.Add("豪族名", 80)
        ListViewtenka5.Columns.Add("当主", 100)
        ListViewtenka5.Columns.Add("主城", 80)
        ListViewtenka5.Columns.Add("所属大名", 80)

        ListViewtenka5.BeginUpdate()
        ' 1000 rows, with item text 0–999.
        For i = 0 To 999


            ListViewtenka5.Items.Add(i)

            ' In this view subitem 1 is standing and subitem 2 is the name, unlike the other
            ' views; the timer follows the same order.
            ListViewtenka5.Items(i).SubItems.Add(a.mangroup(i).standing)
            ListViewtenka5.Items(i).SubItems.Add(a.mangroup(i).firstname)
            ' host, maincity and belongtonation are each checked against the size of the table
            ' they index.
            If a.mangroup(i).host < 3000 Then
                ListViewtenka5.Items(i).SubItems.Add(a.man(a.mangroup(i).host).fullname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            If a.mangroup(i).maincity < 600 Then
                ListViewtenka5.Items(i).SubItems.Add(a.city(a.mangroup(i).maincity).name)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If
            If a.mangroup(i).belongtonation < 102 Then
                ListViewtenka5.Items(i).SubItems.Add(a.nation(a.mangroup(i).belongtonation).firstname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If


            ListViewtenka5.Items(i).SubItems.Add("")
            ListViewtenka5.Items(i).SubItems.Add("")

        Next
        ListViewtenka5.EndUpdate()
    End Sub

    Private Sub 豪族修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 豪族修改ToolStripMenuItem.Click
        Dim i As Short

        If ListViewtenka5.SelectedItems.Count > 0 Then

            ReDim a.userow(ListViewtenka5.SelectedItems.Count - 1)
            For i = 0 To ListViewtenka5.SelectedItems.Count - 1
                ' Val of the ID text gives the index into a.mangroup.
                a.userow(i) = Val(ListViewtenka5.SelectedItems(i).Text)
            Next
            a.userow_count = ListViewtenka5.SelectedItems.Count()
        Else
            a.userow_count = 0
        End If

        Dialogtenka5mangroup.Show()
        Me.Enabled = False

    End Sub

    Private Sub 国信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 国信息ToolStripMenuItem.Click
        Dim i As Short
        a.modifytype = "country"
        ListViewtenka5.Clear()

        ListViewtenka5.Columns.Add("ID", 40)
        ListViewtenka5.Columns.Add("国", 100)
        ListViewtenka5.Columns.Add("所属大名", 100)
        ListViewtenka5.Columns.Add("兵质", 50)

        ListViewtenka5.BeginUpdate()
        ' 65 rows, with item text 0–64.
        For i = 0 To 64
            ListViewtenka5.Items.Add(i)

            ListViewtenka5.Items(i).SubItems.Add(a.country(i).name)
            ' The one-byte nation link is checked against 102 before the lookup.
            If a.country(i).belongtonation < 102 Then
                ListViewtenka5.Items(i).SubItems.Add(a.nation(a.country(i).belongtonation).firstname)
            Else
                ListViewtenka5.Items(i).SubItems.Add("")
            End If

            ListViewtenka5.Items(i).SubItems.Add(a.country(i).soldierquality)
            ListViewtenka5.Items(i).SubItems.Add("")
            ListViewtenka5.Items(i).SubItems.Add("")
        Next
        ListViewtenka5.EndUpdate()

    End Sub

    Private Sub 国修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 国修改ToolStripMenuItem.Click

        Dim i As Short

        If ListViewtenka5.SelectedItems.Count > 0 Then

            ReDim a.userow(ListViewtenka5.SelectedItems.Count - 1)
            For i = 0 To ListViewtenka5.SelectedItems.Count - 1
                ' Val of the ID text gives the index into a.country.
                a.userow(i) = Val(ListViewtenka5.SelectedItems(i).Text)
            Next
            a.userow_count = ListViewtenka5.SelectedItems.Count()
        Else
            a.userow_count = 0
        End If

        Dialogtenka5country.Show()
        Me.Enabled = False
    End Sub
    ''' <summary>
    ''' Applies a pending dialog edit (writetype 2) to the snapshot and the grid, then marks that
    ''' table for writing (1). Game memory is untouched until 内存写入. The timer switches itself off at
    ''' the end, so each enable applies one edit.
    ''' </summary>
    Private Sub Timertenka5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timertenka5.Tick
        ' i walks userow and SelectedItems together; userow_count never exceeds the number of
        ' selected rows that were counted.
        Dim i As Short
        ' Row 0 and subitems 0–2 are the year, month and lord cells that 全局信息 builds.
        If a.writetype.general = 2 Then
            'general只有一行，故赋值0

            ListViewtenka5.Items(0).SubItems(0).Text = a.modifiedgeneral.nowyear
            a.general.nowyear = a.modifiedgeneral.nowyear
            ListViewtenka5.Items(0).SubItems(1).Text = a.modifiedgeneral.nowmonth
            a.general.nowmonth = a.modifiedgeneral.nowmonth
            ' The display shows a blank for an index of 102 or more, while the value itself is
            ' stored unchanged.
            If a.modifiedgeneral.controlnation < 102 Then
                ListViewtenka5.Items(0).SubItems(2).Text = a.nation(a.modifiedgeneral.controlnation).firstname
            Else
                ListViewtenka5.Items(0).SubItems(2).Text = ""
            End If
            a.general.controlnation = a.modifiedgeneral.controlnation

            ' Setting 1 hands the general block to 内存写入, which writes it and then resets the flag
            ' to 0.
            a.writetype.general = 1
        End If

        If a.writetype.man = 2 Then

            ' userow(i) is the array index and SelectedItems(i).Index is the grid row of the same
            ' record. They stay paired only because this form was disabled while the dialog was
            ' open, so the selection could not change in between.
            For i = 0 To a.userow_count - 1
                ' Each *_b flag marks a field the dialog changed; unflagged fields keep each
                ' record's own value, so one edit can set a single field across many records.
                If a.man_firstname_b Then
                    ' The grid shows the text as typed, while the byte array receives the
                    ' traditional form. In gbk mode a simplified entry therefore displays as typed
                    ' but is stored as traditional.
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(1).Text = a.modifiedman.firstname
                    ' The new string has no null padding, so the rebuild below finds IndexOf −1,
                    ' reaches Case Else and uses the name whole.
                    a.man(a.userow(i)).firstname = a.modifiedman.firstname
                    ' Stored as UTF-16 of the traditional form, the same kind of bytes the read
                    ' path leaves in the array, so the write path's conversion to code page 932
                    ' suits both. This conversion runs whatever the language setting is.
                    a.man(a.userow(i)).firstname_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(a.modifiedman.firstname, VbStrConv.TraditionalChinese, 0))
                End If
                ' The other name half is handled the same way, in subitem 2.
                If a.man_lastname_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(2).Text = a.modifiedman.lastname
                    a.man(a.userow(i)).lastname = a.modifiedman.lastname
                    a.man(a.userow(i)).lastname_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(a.modifiedman.lastname, VbStrConv.TraditionalChinese, 0))
                End If
                ' Rebuilt for every selected record, even when no name changed, using the same
                ' rule as the read path. The nation, city and mangroup views show this fullname
                ' for their hosts.
                Select Case a.man(a.userow(i)).firstname.IndexOf(vbNullChar) - 1
                    Case 0, 1, 2
                        Select Case a.man(a.userow(i)).lastname.IndexOf(vbNullChar) - 1
                            Case 0, 1, 2
                                a.man(a.userow(i)).fullname = Strings.Left(a.man(a.userow(i)).firstname, a.man(a.userow(i)).firstname.IndexOf(vbNullChar)) & Strings.Left(a.man(a.userow(i)).lastname, a.man(a.userow(i)).lastname.IndexOf(vbNullChar))
                            Case Else
                                a.man(a.userow(i)).fullname = Strings.Left(a.man(a.userow(i)).firstname, a.man(a.userow(i)).firstname.IndexOf(vbNullChar)) & a.man(a.userow(i)).lastname
                        End Select
                    Case Else
                        Select Case a.man(a.userow(i)).lastname.IndexOf(vbNullChar) - 1
                            Case 0, 1, 2
                                a.man(a.userow(i)).fullname = a.man(a.userow(i)).firstname & Strings.Left(a.man(a.userow(i)).lastname, a.man(a.userow(i)).lastname.IndexOf(vbNullChar))
                            Case Else
                                a.man(a.userow(i)).fullname = a.man(a.userow(i)).firstname & a.man(a.userow(i)).lastname
                        End Select

                End Select
                ' Display and snapshot are updated together; the index is checked against the
                ' table size only for the display lookup.
                If a.man_belongtonation_b Then
                    If a.modifiedman.belongtonation < 102 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(3).Text = a.nation(a.modifiedman.belongtonation).firstname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(3).Text = ""
                    End If
                    a.man(a.userow(i)).belongtonation = a.modifiedman.belongtonation
                End If
                If a.man_belongtomangroup_b Then
                    If a.modifiedman.belongtomangroup < 1000 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(4).Text = a.mangroup(a.modifiedman.belongtomangroup).firstname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(4).Text = ""
                    End If
                    a.man(a.userow(i)).belongtomangroup = a.modifiedman.belongtomangroup
                End If
                If a.man_standing_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(5).Text = a.modifiedman.standing
                    a.man(a.userow(i)).standing = a.modifiedman.standing
                End If
                If a.man_bloodstate_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(6).Text = a.modifiedman.bloodstate
                    a.man(a.userow(i)).bloodstate = a.modifiedman.bloodstate
                End If
                ' belongtocity goes to subitem 7 and belongtocity1 to subitem 8, the 城主 and 非城主
                ' city columns.
                If a.man_belongtocity_b Then
                    If a.modifiedman.belongtocity < 600 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(7).Text = a.city(a.modifiedman.belongtocity).name
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(7).Text = ""
                    End If
                    a.man(a.userow(i)).belongtocity = a.modifiedman.belongtocity
                End If
                If a.man_belongtocity1_b Then
                    If a.modifiedman.belongtocity1 < 600 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(8).Text = a.city(a.modifiedman.belongtocity1).name
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(8).Text = ""
                    End If
                    a.man(a.userow(i)).belongtocity1 = a.modifiedman.belongtocity1
                End If
                ' From wage on, each flag maps to one subitem from 9 to 21, in the column order
                ' that 武将信息 builds.
                If a.man_wage_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(9).Text = a.modifiedman.wage
                    a.man(a.userow(i)).wage = a.modifiedman.wage
                End If
                If a.man_rank_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(10).Text = a.modifiedman.rank
                    a.man(a.userow(i)).rank = a.modifiedman.rank
                End If
                If a.man_force_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(11).Text = a.modifiedman.force
                    a.man(a.userow(i)).force = a.modifiedman.force
                End If
                If a.man_orders_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(12).Text = a.modifiedman.orders
                    a.man(a.userow(i)).orders = a.modifiedman.orders
                End If
                If a.man_intelligence_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(13).Text = a.modifiedman.intelligence
                    a.man(a.userow(i)).intelligence = a.modifiedman.intelligence
                End If
                If a.man_politics_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(14).Text = a.modifiedman.politics
                    a.man(a.userow(i)).politics = a.modifiedman.politics
                End If
                If a.man_honor_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(15).Text = a.modifiedman.honor
                    a.man(a.userow(i)).honor = a.modifiedman.honor
                End If
                If a.man_birthyear_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(16).Text = a.modifiedman.birthyear
                    a.man(a.userow(i)).birthyear = a.modifiedman.birthyear
                End If
                If a.man_appearyear_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(17).Text = a.modifiedman.appearyear
                    a.man(a.userow(i)).appearyear = a.modifiedman.appearyear
                End If
                If a.man_dieage_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(18).Text = a.modifiedman.dieage
                    a.man(a.userow(i)).dieage = a.modifiedman.dieage
                End If
                If a.man_oldage_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(19).Text = a.modifiedman.oldage
                    a.man(a.userow(i)).oldage = a.modifiedman.oldage
                End If
                If a.man_quantityofsoldiers_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(20).Text = a.modifiedman.quantityofsoldiers
                    a.man(a.userow(i)).quantityofsoldiers = a.modifiedman.quantityofsoldiers
                End If
                If a.man_maxquantityofsoldiers_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(21).Text = a.modifiedman.maxquantityofsoldiers
                    a.man(a.userow(i)).maxquantityofsoldiers = a.modifiedman.maxquantityofsoldiers
                End If
            Next

            ' Set after every selected record is applied, so the write covers the whole edit.
            a.writetype.man = 1
        End If

        ' In the nation view, subitems 1–9 follow 势力信息's columns; 2 and 3 show the looked-up lord
        ' and main city.
        If a.writetype.nation = 2 Then

            For i = 0 To a.userow_count - 1
                If a.NATION_firstname_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(1).Text = a.modifiednation.firstname
                    a.nation(a.userow(i)).firstname = a.modifiednation.firstname
                    ' Stored as UTF-16 of the traditional form, ready for conversion to code page
                    ' 932 at write time.
                    a.nation(a.userow(i)).firstname_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(a.modifiednation.firstname, VbStrConv.TraditionalChinese, 0))
                End If
                If a.NATION_host_b Then
                    If a.modifiednation.host < 3000 Then
                        ' Uses the man record's current fullname, which includes any man edits
                        ' already applied.
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(2).Text = a.man(a.modifiednation.host).fullname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(2).Text = ""
                    End If
                    a.nation(a.userow(i)).host = a.modifiednation.host
                End If
                If a.NATION_maincity_b Then
                    If a.modifiednation.maincity < 600 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(3).Text = a.city(a.modifiednation.maincity).name
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(3).Text = ""
                    End If
                    a.nation(a.userow(i)).maincity = a.modifiednation.maincity
                End If
                If a.NATION_standing_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(4).Text = a.modifiednation.standing
                    a.nation(a.userow(i)).standing = a.modifiednation.standing
                End If
                If a.NATION_officialtitle_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(5).Text = a.modifiednation.officialtitle
                    a.nation(a.userow(i)).officialtitle = a.modifiednation.officialtitle
                End If
                If a.NATION_militaryrank_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(6).Text = a.modifiednation.militaryrank
                    a.nation(a.userow(i)).militaryrank = a.modifiednation.militaryrank
                End If
                If a.NATION_money_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(7).Text = a.modifiednation.money
                    a.nation(a.userow(i)).money = a.modifiednation.money
                End If
                If a.NATION_cachet_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(8).Text = a.modifiednation.cachet
                    a.nation(a.userow(i)).cachet = a.modifiednation.cachet
                End If
                If a.NATION_cp_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(9).Text = a.modifiednation.cp
                    a.nation(a.userow(i)).cp = a.modifiednation.cp
                End If
            Next
            a.writetype.nation = 1
        End If

        ' In the city view, subitems 1–21 follow 城市信息's order. Subitems 2, 6, 7 and 8 show
        ' looked-up names rather than raw values.
        If a.writetype.city = 2 Then

            For i = 0 To a.userow_count - 1
                If a.city_name_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(1).Text = a.modifiedcity.name
                    a.city(a.userow(i)).name = a.modifiedcity.name
                    a.city(a.userow(i)).name_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(a.modifiedcity.name, VbStrConv.TraditionalChinese, 0))
                End If
                If a.city_belongtocountry_b Then
                    ' The country index is checked against 65, the number of loaded countries.
                    If a.modifiedcity.belongtocountry < 65 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(2).Text = a.country(a.modifiedcity.belongtocountry).name
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(2).Text = ""
                    End If
                    a.city(a.userow(i)).belongtocountry = a.modifiedcity.belongtocountry
                End If
                If a.city_nature_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(3).Text = a.modifiedcity.nature
                    a.city(a.userow(i)).nature = a.modifiedcity.nature
                End If
                If a.city_defence_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(4).Text = a.modifiedcity.defence
                    a.city(a.userow(i)).defence = a.modifiedcity.defence
                End If
                If a.city_maxdefence_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(5).Text = a.modifiedcity.maxdefence
                    a.city(a.userow(i)).maxdefence = a.modifiedcity.maxdefence
                End If
                If a.city_belongtonation_b Then
                    If a.modifiedcity.belongtonation < 102 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(6).Text = a.nation(a.modifiedcity.belongtonation).firstname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(6).Text = ""
                    End If
                    a.city(a.userow(i)).belongtonation = a.modifiedcity.belongtonation
                End If
                If a.city_belongtomangroup_b Then
                    If a.modifiedcity.belongtomangroup < 1000 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(7).Text = a.mangroup(a.modifiedcity.belongtomangroup).firstname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(7).Text = ""
                    End If
                    a.city(a.userow(i)).belongtomangroup = a.modifiedcity.belongtomangroup
                End If
                If a.city_host_b Then
                    If a.modifiedcity.host < 3000 Then
                        ' The lord's name is taken from the man table's fullname, as in the city
                        ' view.
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(8).Text = a.man(a.modifiedcity.host).fullname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(8).Text = ""
                    End If
                    a.city(a.userow(i)).host = a.modifiedcity.host
                End If

                If a.city_food_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(9).Text = a.modifiedcity.food
                    a.city(a.userow(i)).food = a.modifiedcity.food
                End If
                If a.city_field_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(10).Text = a.modifiedcity.field
                    a.city(a.userow(i)).field = a.modifiedcity.field
                End If
                If a.city_maxfield_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(11).Text = a.modifiedcity.maxfield
                    a.city(a.userow(i)).maxfield = a.modifiedcity.maxfield
                End If
                If a.city_unusefield_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(12).Text = a.modifiedcity.unusefield
                    a.city(a.userow(i)).unusefield = a.modifiedcity.unusefield
                End If
                If a.city_shop_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(13).Text = a.modifiedcity.shop
                    a.city(a.userow(i)).shop = a.modifiedcity.shop
                End If
                If a.city_maxshop_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(14).Text = a.modifiedcity.maxshop
                    a.city(a.userow(i)).maxshop = a.modifiedcity.maxshop
                End If
                If a.city_port_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(15).Text = a.modifiedcity.port
                    a.city(a.userow(i)).port = a.modifiedcity.port
                End If
                If a.city_sea_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(16).Text = a.modifiedcity.sea
                    a.city(a.userow(i)).sea = a.modifiedcity.sea
                End If
                If a.city_mine_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(17).Text = a.modifiedcity.mine
                    a.city(a.userow(i)).mine = a.modifiedcity.mine
                End If
                If a.city_maxmine_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(18).Text = a.modifiedcity.maxmine
                    a.city(a.userow(i)).maxmine = a.modifiedcity.maxmine
                End If
                If a.city_peace_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(19).Text = a.modifiedcity.peace
                    a.city(a.userow(i)).peace = a.modifiedcity.peace
                End If
                If a.city_farmersoldier_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(20).Text = a.modifiedcity.farmersoldier
                    a.city(a.userow(i)).farmersoldier = a.modifiedcity.farmersoldier
                End If
                If a.city_maxfarmersoldier_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(21).Text = a.modifiedcity.maxfarmersoldier
                    a.city(a.userow(i)).maxfarmersoldier = a.modifiedcity.maxfarmersoldier
                End If
            Next
            a.writetype.city = 1
        End If


        If a.writetype.mangroup = 2 Then

            For i = 0 To a.userow_count - 1
                If a.mangroup_standing_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(1).Text = a.modifiedmangroup.standing
                    a.mangroup(a.userow(i)).standing = a.modifiedmangroup.standing
                End If

                If a.mangroup_firstname_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(2).Text = a.modifiedmangroup.firstname
                    a.mangroup(a.userow(i)).firstname = a.modifiedmangroup.firstname
                    ' Stored like the other names: the typed text goes into the grid and the
                    ' traditional UTF-16 into the byte array.
                    a.mangroup(a.userow(i)).firstname_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(a.modifiedmangroup.firstname, VbStrConv.TraditionalChinese, 0))
                End If
                If a.mangroup_host_b Then
                    If a.modifiedmangroup.host < 3000 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(3).Text = a.man(a.modifiedmangroup.host).fullname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(3).Text = ""
                    End If
                    a.mangroup(a.userow(i)).host = a.modifiedmangroup.host
                End If
                If a.mangroup_maincity_b Then
                    If a.modifiedmangroup.maincity < 600 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(4).Text = a.city(a.modifiedmangroup.maincity).name
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(4).Text = ""
                    End If
                    a.mangroup(a.userow(i)).maincity = a.modifiedmangroup.maincity
                End If
                If a.mangroup_belongtonation_b Then
                    If a.modifiedmangroup.belongtonation < 102 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(5).Text = a.nation(a.modifiedmangroup.belongtonation).firstname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(5).Text = ""
                    End If
                    a.mangroup(a.userow(i)).belongtonation = a.modifiedmangroup.belongtonation
                End If

            Next
            a.writetype.mangroup = 1
        End If

        ' In the country view, subitem 1 is the name, 2 the nation name and 3 the 兵质 value.
        If a.writetype.country = 2 Then

            For i = 0 To a.userow_count - 1

                If a.country_name_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(1).Text = a.modifiedcountry.name
                    a.country(a.userow(i)).name = a.modifiedcountry.name
                    ' This goes into a 6-byte field at write time, so at most three two-byte
                    ' characters survive the cut.
                    a.country(a.userow(i)).name_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(a.modifiedcountry.name, VbStrConv.TraditionalChinese, 0))
                End If

                If a.country_belongtonation_b Then
                    If a.modifiedcountry.belongtonation < 102 Then
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(2).Text = a.nation(a.modifiedcountry.belongtonation).firstname
                    Else
                        ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(2).Text = ""
                    End If
                    a.country(a.userow(i)).belongtonation = a.modifiedcountry.belongtonation
                End If
                If a.country_soldierquality_b Then
                    ListViewtenka5.Items(ListViewtenka5.SelectedItems(i).Index).SubItems(3).Text = a.modifiedcountry.soldierquality
                    a.country(a.userow(i)).soldierquality = a.modifiedcountry.soldierquality
                End If
            Next
            a.writetype.country = 1
        End If

        ' The timer stops after every tick, whether or not a flag was 2, so a tick with nothing
        ' pending just switches it off.
        Timertenka5.Enabled = False
    End Sub
    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        ' Process.Start opens the text file with the program the system associates with .txt; it
        ' raises an exception if the file does not exist.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\about.txt")
    End Sub
    Private Sub 更新历史ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更新历史ToolStripMenuItem.Click
        ' Works the same way for history.txt in the application folder.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\history.txt")
    End Sub
    Private Sub 使用说明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使用说明ToolStripMenuItem.Click
        ' The readme is kept under readme\SystemSoft Alpha\<game_choice>, so each game has its
        ' own.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\readme\SystemSoft Alpha\" & game_choice & "\readme.txt")
    End Sub

    ''' <summary>
    ''' Selects every row, but only when the list accepts focus; Ctrl+A is the shortcut.
    ''' </summary>
    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全选ToolStripMenuItem.Click
        ' Int16 is the same type as the Short used elsewhere.
        Dim i As Int16
        ' Focus returns False when the list cannot take focus, for example while this form is
        ' disabled, and then no row is selected.
        If ListViewtenka5.Focus Then
            If ListViewtenka5.Items.Count > 0 Then
                For i = 0 To ListViewtenka5.Items.Count - 1
                    ' Setting Selected row by row raises the list's selection events once per row;
                    ' the SelectedIndexChanged handler here is empty.
                    ListViewtenka5.Items(i).Selected = True
                Next
            End If
        End If
    End Sub
End Class
