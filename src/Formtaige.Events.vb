''' <summary>
''' A Windows Forms editor that reads a binary save file the user picks and holds its data in the
''' shared object `a`. It lists the general data, men and cities in ListView1 and writes edited
''' values back to a file. Opening decodes fixed byte offsets into fields of `a`, then shows the
''' general view. Each view handler rebuilds ListView1 for one category and records that category in
''' a.modifytype. An edit takes two steps: the modify handler stores the selected row indices in
''' a.userow and shows a dialog, and Timer1_Tick later copies the flagged values of each category
''' whose writetype is 2 into `a` and into the matching list cells.
''' </summary>
Public Class Formtaige
    ''' <summary>
    ''' The one state object every handler shares. It holds the raw and as-opened save bytes, the
    ''' decoded general, leadingactor, man and city records with their modified copies and per-field
    ''' flags, and the selection and write-state values that the handlers pass to each other.
    ''' </summary>
    Public a As New Classtaige
    Public a_general As New taige4_general
    Public a_leadingactor As New taige4_leadingactor
    Public a_man As New taige4_man
    Public a_city As New taige4_city
    ''' <summary>
    ''' Kept at form level so the save handler can offer the name of the file that was opened as its
    ''' default name.
    ''' </summary>
    Dim openfiledialog As New OpenFileDialog
    Dim savefiledialog As New SaveFileDialog
    Protected Overrides Sub WndProc(ByRef m As Message)
        Dim mTemp As New t2Int
        If (m.Msg = &H312) Then
            Dim ltemp As New taLong
            ltemp.ll = m.LParam.ToInt32
            mTemp.lWord = ltemp.ll And &HFFFF
            mTemp.hword = (ltemp.ll And &HFFFF0000) >> 16
            Dim kTemp As Int32 = m.WParam.ToInt32
            If kTemp = 1 Then

            End If
        End If
        ' This runs for every message, including those inspected above, so the check only observes
        ' hotkey messages and never stops normal window handling.
        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Registers F2, F3, F5, F6, F7 and F8 with no modifier keys, under ids 1 to 6, on this
    ''' window's handle. SetF_Disposed releases exactly these ids, so any new hotkey needs a
    ''' matching unregister there.
    ''' </summary>
    Private Sub SetF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        RegisterHotKey(Me.Handle, 1, 0, Keys.F2)
        RegisterHotKey(Me.Handle, 2, 0, Keys.F3)
        RegisterHotKey(Me.Handle, 3, 0, Keys.F5)
        RegisterHotKey(Me.Handle, 4, 0, Keys.F6)
        RegisterHotKey(Me.Handle, 5, 0, Keys.F7)
        RegisterHotKey(Me.Handle, 6, 0, Keys.F8)
    End Sub
    ''' <summary>
    ''' Loads the per-game text resources and the rank table before any save can be opened. The
    ''' title and both resource paths use game_choice, so it must be set before this form loads.
    ''' Both files are read as UTF-16 through Encoding.Unicode.
    ''' </summary>
    Private Sub Formtaige_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ccity As String
        Dim i As Integer
        Me.Text = game_choice
        a.process_of_game = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\res\KOEI\" & game_choice & "\game.txt", System.Text.Encoding.Unicode)
        ' The default language decides which conversion is applied to names when a save is opened.
        ' The language menu items change it later.
        a.language = "chinese-gbk"
        ' Maps the numeric capacity byte of a man to the title shown in the man view. A code
        ' missing from this table, for example 10, is shown as the raw number instead.
        a.man_capacity.Add(CType(0, UInt32), "浪人")
        a.man_capacity.Add(CType(1, UInt32), "步兵队长")
        a.man_capacity.Add(CType(2, UInt32), "步兵大家")
        a.man_capacity.Add(CType(3, UInt32), "侍大将")
        a.man_capacity.Add(CType(4, UInt32), "部将")
        a.man_capacity.Add(CType(5, UInt32), "家老")
        a.man_capacity.Add(CType(6, UInt32), "城主")
        a.man_capacity.Add(CType(7, UInt32), "国主")
        a.man_capacity.Add(CType(8, UInt32), "大名")
        a.man_capacity.Add(CType(9, UInt32), "天皇")
        a.man_capacity.Add(CType(17, UInt32), "僧侣")
        a.man_capacity.Add(CType(28, UInt32), "忍者")
        a.man_capacity.Add(CType(61, UInt32), "女儿")
        ccity = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\res\KOEI\" & game_choice & "\city.txt", System.Text.Encoding.Unicode)
        i = 0
        ' Each pass takes the text before the next CRLF as the name for index i, then removes that
        ' line and its two CRLF characters. Every line, the last included, must therefore end in
        ' CRLF for the string to reach length zero. The first line becomes city_name(0), and the
        ' city view reads indices 0 to 157, so the file needs at least 158 lines.
        Do Until ccity.Length = 0
            a.city_name.Add(i, Strings.Left(ccity, ccity.IndexOf(vbCrLf)))
            ccity = ccity.Remove(0, ccity.IndexOf(vbCrLf) + 2)
            i = i + 1
        Loop
    End Sub
    ''' <summary>
    ''' Releases hotkey ids 1 to 6, mirroring the registrations in SetF_Load, when the window handle
    ''' is destroyed.
    ''' </summary>
    Private Sub SetF_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        UnregisterHotKey(Me.Handle, 1)
        UnregisterHotKey(Me.Handle, 2)
        UnregisterHotKey(Me.Handle, 3)
        UnregisterHotKey(Me.Handle, 4)
        UnregisterHotKey(Me.Handle, 5)
        UnregisterHotKey(Me.Handle, 6)
    End Sub

    ''' <summary>
    ''' Shows SplashScreen1 at opacity 0.1, starts its Timer1, and then drops this form's references
    ''' to the shared state objects. Nothing here cancels the close.
    ''' </summary>
    Private Sub Formtaige_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SplashScreen1.Opacity = 0.1
        SplashScreen1.Show()
        SplashScreen1.Timer1.Enabled = True
        a = Nothing
        a_general = Nothing
        a_leadingactor = Nothing
        a_man = Nothing
        a_city = Nothing
    End Sub

    ''' <summary>
    ''' The context menu is attached only on a right click and only after a view handler has set
    ''' a.modifytype to a category. In VB a String that is Nothing compares equal to "", so the
    ''' condition holds only for a non-empty category. Once attached, the menu stays for later
    ''' clicks.
    ''' </summary>
    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If a.modifytype <> "" Or a.modifytype <> Nothing Then
                ListView1.ContextMenuStrip = Me.ContextMenuStrip1
            End If
        End If
    End Sub

    Private Sub 文件ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 文件ToolStripMenuItem.MouseEnter
        ' Item states are set each time the File menu is hovered. With readtaige False, the state
        ' that opening a save leaves, only memory writing is disabled. With it True, memory
        ' writing is enabled and saving to file is disabled.
        If a.readtaige = False Then
            内存写入ToolStripMenuItem.Enabled = False
        Else
            内存写入ToolStripMenuItem.Enabled = True
            保存存档ToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub 游戏进程ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 游戏进程ToolStripMenuItem.Click
        ' The dialog is shown without a modal call while this form is disabled, so the editor
        ' stays blocked until something re-enables it.
        Dialogprocess_taige.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads the whole save into a.savefile_byte and decodes each section at fixed offsets, with
    ''' multi-byte values in little-endian order. It keeps an untouched copy for the change checks
    ''' in the save step. It ends by enabling the category menus and showing the general view.
    ''' </summary>
    Private Sub 打开存档ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开存档ToolStripMenuItem.Click
        Dim i, j, k As Integer
        Dim v_2 As UInt32
        openfiledialog.Filter = "savedat*.tr4|savedat*.tr4|*.tr4|*.tr4|*.*|*.*"
        If openfiledialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If My.Computer.FileSystem.FileExists(openfiledialog.FileName) = False Then
                Exit Sub
            End If
            ' The .bak copy is written before reading and overwrites any existing one, so each
            ' open replaces the previous backup with the file's current content.
            My.Computer.FileSystem.CopyFile(openfiledialog.FileName, openfiledialog.FileName & ".bak", True)
            a.savefile_byte = My.Computer.FileSystem.ReadAllBytes(openfiledialog.FileName)
            ' Clone gives a separate byte array. savefile_opened_byte must keep the bytes as read,
            ' because the save handler compares card and skill values against it.
            a.savefile_opened_byte = a.savefile_byte.Clone
            a.leadingactor.money = 0
            ' Four bytes are combined low byte first, so the bytes 16, 39, 0, 0 give 16 + 39*256 =
            ' 10000. The bank value at 324 uses the same scheme.
            For i = 0 To 3
                a.leadingactor.money = a.leadingactor.money + a.savefile_byte(320 + i) * 256 ^ i
            Next
            a.leadingactor.bank = 0
            For i = 0 To 3
                a.leadingactor.bank = a.leadingactor.bank + a.savefile_byte(324 + i) * 256 ^ i
            Next
            a.leadingactor.jiaruli = a.savefile_byte(549)
            ' Column 0 holds the raw byte and columns 1 to 8 hold its bits, lowest first, because
            ' \ binds tighter than Mod. For example, byte 5 gives column 1 = 5\1 Mod 2 = 1, column
            ' 2 = 5\2 Mod 2 = 0, column 3 = 5\4 Mod 2 = 1, and the rest 0. Timer1_Tick rebuilds
            ' column 0 from these bits.
            ReDim a.leadingactor.card(5, 8)
            For i = 0 To 5
                a.leadingactor.card(i, 0) = a.savefile_byte(556 + i)
                For j = 1 To 8
                    a.leadingactor.card(i, j) = a.leadingactor.card(i, 0) \ (2 ^ (j - 1)) Mod 2
                Next
            Next
            ' The shop name is 26 bytes from offset 744, converted from code page 950 to UTF-16.
            ' The raw bytes are kept as well, because saving writes bytes and not the decoded
            ' string. Zero bytes become null characters in myshopname.
            ReDim a.leadingactor.myshopname_byte(25)
            ReDim a.leadingactor.myshopname0_byte(25)
            For i = 0 To 25
                a.leadingactor.myshopname_byte(i) = a.savefile_byte(744 + i)
            Next
            a.leadingactor.myshopname0_byte = System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, a.leadingactor.myshopname_byte)
            a.leadingactor.myshopname = System.Text.Encoding.Unicode.GetString(a.leadingactor.myshopname0_byte)
            ' The simplified conversion happens only here and only under chinese-gbk. The language
            ' chosen before opening therefore decides the displayed text, and changing it later
            ' does not convert names again.
            If a.language = "chinese-gbk" Then
                a.leadingactor.myshopname = StrConv(a.leadingactor.myshopname, VbStrConv.SimplifiedChinese, 0)
            End If
            ' There are 727 man records with a 48-byte stride from offset 838. For example, man
            ' 2's orders byte is at 838 + 96 = 934 and force at 935. Contribution and wife are
            ' two-byte little-endian values at record offsets 14 and 20.
            ReDim Me.a.man(726)
            For i = 0 To 726
                a.man(i).orders = a.savefile_byte(838 + 48 * i)
                a.man(i).force = a.savefile_byte(839 + 48 * i)
                a.man(i).politics = a.savefile_byte(840 + 48 * i)
                a.man(i).diplomacy = a.savefile_byte(841 + 48 * i)
                a.man(i).charm = a.savefile_byte(842 + 48 * i)
                a.man(i).contribution = a.savefile_byte(852 + 48 * i) + a.savefile_byte(853 + 48 * i) * 256
                a.man(i).wage = a.savefile_byte(855 + 48 * i)
                a.man(i).wife = a.savefile_byte(858 + 48 * i) + a.savefile_byte(859 + 48 * i) * 256
                ' card_lineup and card_fight share one 7-byte record per man starting at 42432:
                ' lineup uses bytes 0 and 1, fight uses bytes 2 to 6. For example, man 3's lineup
                ' bytes are 42453 and 42454 and his fight bytes are 42455 to 42459.
                ReDim a.man(i).card_lineup(1, 8)
                For j = 0 To 1
                    a.man(i).card_lineup(j, 0) = a.savefile_byte(42432 + j + 7 * i)
                    For k = 1 To 8
                        a.man(i).card_lineup(j, k) = a.man(i).card_lineup(j, 0) \ (2 ^ (k - 1)) Mod 2
                    Next
                Next
                ReDim a.man(i).card_fight(4, 8)
                For j = 0 To 4
                    a.man(i).card_fight(j, 0) = a.savefile_byte(42434 + j + 7 * i)
                    For k = 1 To 8
                        a.man(i).card_fight(j, k) = a.man(i).card_fight(j, 0) \ (2 ^ (k - 1)) Mod 2
                    Next
                Next
                ' Each skill byte holds four 2-bit values, lowest first. For example, 27 gives 27
                ' Mod 4 = 3, 27\4 Mod 4 = 2, 27\16 Mod 4 = 1 and 27\64 Mod 4 = 0.
                ReDim a.man(i).skill(3, 4)
                For j = 0 To 3
                    a.man(i).skill(j, 0) = a.savefile_byte(47010 + j + 48 * i)
                    For k = 1 To 4
                        a.man(i).skill(j, k) = a.man(i).skill(j, 0) \ (4 ^ (k - 1)) Mod 4
                    Next
                Next
                ' card_wrestle uses an 11-byte stride from 80582, inside the span of the skill
                ' records (47010 to 81861), so one file byte can be read into two men's tables.
                ' For example, man 700's first skill byte at 47010 + 33600 = 80610 is also man 2's
                ' seventh wrestle byte at 80582 + 22 + 6.
                ReDim a.man(i).card_wrestle(10, 8)
                For j = 0 To 10
                    a.man(i).card_wrestle(j, 0) = a.savefile_byte(80582 + j + 11 * i)
                    For k = 1 To 8
                        a.man(i).card_wrestle(j, k) = a.man(i).card_wrestle(j, 0) \ (2 ^ (k - 1)) Mod 2
                    Next
                Next
                ' Names use a 32-byte stride from 88282: six first-name bytes at record offset 0,
                ' six last-name bytes at offset 9, and the capacity byte at offset 16.
                ReDim a.man(i).firstname_byte(5)
                ReDim a.man(i).lastname_byte(5)
                ReDim a.man(i).firstname0_byte(5)
                ReDim a.man(i).lastname0_byte(5)
                For j = 0 To 5
                    a.man(i).firstname_byte(j) = a.savefile_byte(88282 + j + 32 * i)
                    a.man(i).lastname_byte(j) = a.savefile_byte(88291 + j + 32 * i)
                    ' The conversion and the name building sit inside the byte loop, so they run
                    ' again on each of the six passes. Only the pass with j = 5 sees all six
                    ' bytes, and its result is the one that remains.
                    a.man(i).firstname0_byte = _
                        System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, a.man(i).firstname_byte)
                    a.man(i).lastname0_byte = _
                        System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(950), System.Text.Encoding.Unicode, a.man(i).lastname_byte)
                    a.man(i).firstname = System.Text.Encoding.Unicode.GetString(a.man(i).firstname0_byte)
                    a.man(i).lastname = System.Text.Encoding.Unicode.GetString(a.man(i).lastname0_byte)
                    If a.language = "chinese-gbk" Then
                        a.man(i).firstname = StrConv(a.man(i).firstname, VbStrConv.SimplifiedChinese, 0)
                        a.man(i).lastname = StrConv(a.man(i).lastname, VbStrConv.SimplifiedChinese, 0)
                    End If
                    ' A null at index 1 or 2 cuts that part of the name there. Any other result,
                    ' including no null (-1) or a null at index 0, keeps the whole string along
                    ' with its nulls. For example, a first name of two characters followed by
                    ' nulls has IndexOf 2 and contributes just those two characters.
                    Select Case a.man(i).firstname.IndexOf(vbNullChar)
                        Case 1, 2
                            Select Case a.man(i).lastname.IndexOf(vbNullChar)
                                Case 1, 2
                                    a.man(i).fullname = _
                                    Strings.Left(a.man(i).firstname, a.man(i).firstname.IndexOf(vbNullChar)) & _
                                    Strings.Left(a.man(i).lastname, a.man(i).lastname.IndexOf(vbNullChar))
                                Case Else
                                    a.man(i).fullname = _
                                    Strings.Left(a.man(i).firstname, a.man(i).firstname.IndexOf(vbNullChar)) & _
                                    a.man(i).lastname
                            End Select
                        Case Else
                            Select Case a.man(i).lastname.IndexOf(vbNullChar)
                                Case 1, 2
                                    a.man(i).fullname = _
                                    a.man(i).firstname & _
                                    Strings.Left(a.man(i).lastname, a.man(i).lastname.IndexOf(vbNullChar))
                                Case Else
                                    a.man(i).fullname = _
                                    a.man(i).firstname & a.man(i).lastname
                            End Select
                    End Select
                    a.man(i).capacity = a.savefile_byte(88298 + 32 * i)
                Next
            Next
            ' The wife link is resolved in a second pass, after all 727 names exist, because a man
            ' can point to a higher index. Only values 0 to 649 are looked up; others, including
            ' 650 to 726, are shown as the number alone. str_wife holds the index and the name
            ' separated by a tab.
            For i = 0 To 726
                v_2 = a.man(i).wife
                If v_2 >= 0 And v_2 <= 649 Then
                    a.man(i).str_wife = a.man(i).wife & vbTab & a.man(a.man(i).wife).fullname
                Else
                    a.man(i).str_wife = a.man(i).wife
                End If
            Next
            ' The leading actor index is two bytes at offsets 32 and 33, resolved with the same
            ' 0-to-649 rule.
            a.general.leadingactor = a.savefile_byte(32) + a.savefile_byte(33) * 256
            v_2 = a.general.leadingactor
            If v_2 >= 0 And v_2 <= 649 Then
                a.general.str_leadingactor = a.general.leadingactor & vbTab & a.man(a.general.leadingactor).fullname
            Else
                a.general.str_leadingactor = a.general.leadingactor
            End If
            ' The date bytes are offsets: a year byte of 22 means 1582, and the month and day
            ' bytes count from zero, so byte 0 means 1. The save step subtracts the same amounts.
            a.general.year = a.savefile_byte(37) + 1560
            a.general.month = a.savefile_byte(38) + 1
            a.general.day = a.savefile_byte(39) + 1
            ' There are 158 city records with a 48-byte stride from 134858. Host, soldier, gun,
            ' horse, cannon and crop are two-byte little-endian values, food and money are four
            ' bytes, and the rest are single bytes. The host is resolved to a name with the
            ' 0-to-649 rule.
            ReDim Me.a.city(157)
            For i = 0 To 157
                a.city(i).host = a.savefile_byte(134858 + 48 * i) + a.savefile_byte(134859 + 48 * i) * 256
                v_2 = a.city(i).host
                If v_2 >= 0 And v_2 <= 649 Then
                    a.city(i).str_host = a.city(i).host & vbTab & a.man(a.city(i).host).fullname
                Else
                    a.city(i).str_host = a.city(i).host
                End If
                a.city(i).soldier = a.savefile_byte(134860 + 48 * i) + a.savefile_byte(134861 + 48 * i) * 256
                a.city(i).morale = a.savefile_byte(134862 + 48 * i)
                a.city(i).training = a.savefile_byte(134863 + 48 * i)
                a.city(i).food = 0
                For j = 0 To 3
                    a.city(i).food = a.city(i).food + _
                    a.savefile_byte(134866 + 48 * i + j) * 256 ^ j
                Next
                For j = 0 To 3
                    a.city(i).money = a.city(i).money + _
                    a.savefile_byte(134870 + 48 * i + j) * 256 ^ j
                Next
                a.city(i).gun = a.savefile_byte(134874 + 48 * i) + a.savefile_byte(134875 + 48 * i) * 256
                a.city(i).horse = a.savefile_byte(134876 + 48 * i) + a.savefile_byte(134877 + 48 * i) * 256
                a.city(i).cannon = a.savefile_byte(134878 + 48 * i) + a.savefile_byte(134879 + 48 * i) * 256
                a.city(i).population = a.savefile_byte(134881 + 48 * i)
                a.city(i).crop = a.savefile_byte(134882 + 48 * i) + a.savefile_byte(134883 + 48 * i) * 256
                a.city(i).crop_uplimit = a.savefile_byte(134884 + 48 * i)
                a.city(i).mine = a.savefile_byte(134885 + 48 * i)
                a.city(i).mine_uplimit = a.savefile_byte(134886 + 48 * i)
                a.city(i).defence = a.savefile_byte(134887 + 48 * i)
                a.city(i).peoplehonor = a.savefile_byte(134888 + 48 * i)
                a.city(i).battle = a.savefile_byte(134890 + 48 * i)
            Next
            '以下为修改使能部分
            a.readtaige = False
            保存存档ToolStripMenuItem.Enabled = True
            全局信息ToolStripMenuItem.Enabled = True
            主角信息ToolStripMenuItem.Enabled = True
            武将信息ToolStripMenuItem.Enabled = True
            城市信息ToolStripMenuItem.Enabled = True
            ListView1.Clear()
            ' Calling the general-view handler directly with Nothing arguments works because it
            ' ignores sender and e. It also sets modifytype, which makes the context menu
            ' available.
            Call 全局信息ToolStripMenuItem_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Encodes every in-memory value back into savefile_byte at the offsets the open step read (the
    ''' overlapping card and skill tables only where they differ from the file as opened), then asks
    ''' where to write. Each target is a Byte, so with default overflow checking a byte field outside
    ''' 0..255, or a 16-bit field above 65535, throws OverflowException before anything is written.
    ''' </summary>
    Private Sub 保存存档ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存存档ToolStripMenuItem.Click
        Dim i, j As Integer
        ' Two-byte values are split into a low byte and then a high byte. For example, leading
        ' actor 300 becomes 300 Mod 256 = 44 at offset 32 and 300 \ 256 = 1 at offset 33.
        a.savefile_byte(32) = a.general.leadingactor Mod 256
        a.savefile_byte(33) = a.general.leadingactor \ 256
        a.savefile_byte(37) = a.general.year - 1560
        a.savefile_byte(38) = a.general.month - 1
        a.savefile_byte(39) = a.general.day - 1
        For i = 0 To 3
            ' This reverses the four-byte decode: integer division by 256^i followed by Mod 256
            ' extracts byte i. For example, 10000 becomes 16, 39, 0, 0.
            a.savefile_byte(320 + i) = a.leadingactor.money \ (256 ^ i) Mod 256
        Next
        For i = 0 To 3
            a.savefile_byte(324 + i) = a.leadingactor.bank \ (256 ^ i) Mod 256
        Next
        a.savefile_byte(549) = a.leadingactor.jiaruli
        For i = 0 To 5
            a.savefile_byte(556 + i) = a.leadingactor.card(i, 0)
        Next
        ' Writes the shop name's byte array, then zero-fills up to 26 bytes. For example, a
        ' 10-byte name fills 744 to 753 and zeroes 754 to 769, so no bytes of a longer old name
        ' remain.
        For i = 0 To a.leadingactor.myshopname_byte.Length - 1
            a.savefile_byte(744 + i) = a.leadingactor.myshopname_byte(i)
        Next
        For i = a.leadingactor.myshopname_byte.Length To 25
            a.savefile_byte(744 + i) = 0
        Next
        ' Resets the leading-actor write state that Timer1_Tick left at 1. All four states are
        ' reset again after the dialog.
        a.writetype.leadingactor = 0
        For i = 0 To 726
            a.savefile_byte(838 + 48 * i) = a.man(i).orders
            a.savefile_byte(839 + 48 * i) = a.man(i).force
            a.savefile_byte(840 + 48 * i) = a.man(i).politics
            a.savefile_byte(841 + 48 * i) = a.man(i).diplomacy
            a.savefile_byte(842 + 48 * i) = a.man(i).charm
            a.savefile_byte(852 + 48 * i) = a.man(i).contribution Mod 256
            a.savefile_byte(853 + 48 * i) = a.man(i).contribution \ 256
            a.savefile_byte(855 + 48 * i) = a.man(i).wage
            a.savefile_byte(858 + 48 * i) = a.man(i).wife Mod 256
            a.savefile_byte(859 + 48 * i) = a.man(i).wife \ 256
            ' The change check compares against savefile_opened_byte, not the current array, so a
            ' table byte is written only if its value differs from what was read at that offset.
            For j = 0 To 1
                If a.man(i).card_lineup(j, 0) <> a.savefile_opened_byte(42432 + j + 7 * i) Then a.savefile_byte(42432 + j + 7 * i) = a.man(i).card_lineup(j, 0)
            Next
            For j = 0 To 4
                If a.man(i).card_fight(j, 0) <> a.savefile_opened_byte(42434 + j + 7 * i) Then a.savefile_byte(42434 + j + 7 * i) = a.man(i).card_fight(j, 0)
            Next
            ' With the man 700 and man 2 overlap, man 2's wrestle bytes are written first in this
            ' loop. If only man 2's byte at 80610 changed, man 700's unchanged skill byte is
            ' skipped and man 2's edit survives.
            For j = 0 To 3
                If a.man(i).skill(j, 0) <> a.savefile_opened_byte(47010 + j + 48 * i) Then a.savefile_byte(47010 + j + 48 * i) = a.man(i).skill(j, 0)
            Next
            For j = 0 To 10
                If a.man(i).card_wrestle(j, 0) <> a.savefile_opened_byte(80582 + j + 11 * i) Then a.savefile_byte(80582 + j + 11 * i) = a.man(i).card_wrestle(j, 0)
            Next
            ' Both name parts are copied and then zero-filled up to six bytes at their record
            ' offsets, the same way as the shop name.
            For j = 0 To a.man(i).firstname_byte.Length - 1
                a.savefile_byte(88282 + j + 32 * i) = a.man(i).firstname_byte(j)
            Next
            For j = a.man(i).firstname_byte.Length To 5
                a.savefile_byte(88282 + j + 32 * i) = 0
            Next
            For j = 0 To a.man(i).lastname_byte.Length - 1
                a.savefile_byte(88291 + j + 32 * i) = a.man(i).lastname_byte(j)
            Next
            For j = a.man(i).lastname_byte.Length To 5
                a.savefile_byte(88291 + j + 32 * i) = 0
            Next
            a.savefile_byte(88298 + 32 * i) = a.man(i).capacity
        Next
        a.writetype.man = 0
        For i = 0 To 157
            a.savefile_byte(134858 + 48 * i) = a.city(i).host Mod 256
            a.savefile_byte(134859 + 48 * i) = a.city(i).host \ 256
            a.savefile_byte(134860 + 48 * i) = a.city(i).soldier Mod 256
            a.savefile_byte(134861 + 48 * i) = a.city(i).soldier \ 256
            a.savefile_byte(134862 + 48 * i) = a.city(i).morale
            a.savefile_byte(134863 + 48 * i) = a.city(i).training
            For j = 0 To 3
                a.savefile_byte(134866 + 48 * i + j) =
                    a.city(i).food \ (256 ^ j) Mod 256
            Next
            For j = 0 To 3
                a.savefile_byte(134870 + 48 * i + j) =
                    a.city(i).money \ (256 ^ j) Mod 256
            Next
            a.savefile_byte(134874 + 48 * i) = a.city(i).gun Mod 256
            a.savefile_byte(134875 + 48 * i) = a.city(i).gun \ 256
            a.savefile_byte(134876 + 48 * i) = a.city(i).horse Mod 256
            a.savefile_byte(134877 + 48 * i) = a.city(i).horse \ 256
            a.savefile_byte(134878 + 48 * i) = a.city(i).cannon Mod 256
            a.savefile_byte(134879 + 48 * i) = a.city(i).cannon \ 256
            a.savefile_byte(134881 + 48 * i) = a.city(i).population
            a.savefile_byte(134882 + 48 * i) = a.city(i).crop Mod 256
            a.savefile_byte(134883 + 48 * i) = a.city(i).crop \ 256
            a.savefile_byte(134884 + 48 * i) = a.city(i).crop_uplimit
            a.savefile_byte(134885 + 48 * i) = a.city(i).mine
            a.savefile_byte(134886 + 48 * i) = a.city(i).mine_uplimit
            a.savefile_byte(134887 + 48 * i) = a.city(i).defence
            a.savefile_byte(134888 + 48 * i) = a.city(i).peoplehonor
            a.savefile_byte(134890 + 48 * i) = a.city(i).battle
        Next
        ' The encoding above has already changed a.savefile_byte in memory. Cancelling this dialog
        ' therefore writes nothing but keeps those bytes, and the write states below are still
        ' reset.
        savefiledialog.FileName = openfiledialog.FileName
        savefiledialog.Filter = "savedat*.tr4|savedat*.tr4|*.tr4|*.tr4|*.*|*.*"
        If savefiledialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' With append False, the chosen file's content is replaced by the whole array.
            My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, a.savefile_byte, False)
        End If
        a.writetype.general = 0
        a.writetype.leadingactor = 0
        a.writetype.man = 0
        a.writetype.city = 0
    End Sub

    ''' <summary>
    ''' Builds a single row whose cells 0 to 3 hold the leading actor's name, the year, the month
    ''' and the day. Timer1_Tick updates these same cells through SelectedItems(0).
    ''' </summary>
    Private Sub 全局信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全局信息ToolStripMenuItem.Click
        a.modifytype = "general"
        ListView1.Clear()
        ListView1.Columns.Add("主角", 100)
        ListView1.Columns.Add("年", 40)
        ListView1.Columns.Add("月", 40)
        ListView1.Columns.Add("日", 40)
        ListView1.Items.Add(a.man(a.general.leadingactor).fullname)
        ListView1.Items(0).SubItems.Add(a.general.year)
        ListView1.Items(0).SubItems.Add(a.general.month)
        ListView1.Items(0).SubItems.Add(a.general.day)
    End Sub

    Private Sub 主角信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 主角信息ToolStripMenuItem.Click
        ' Tag keeps the category that was active before this switch. The dialog is then shown
        ' modelessly while this form is disabled.
        Dialogtaigeman.Tag = a.modifytype
        a.modifytype = "leadingactor"
        Dialogtaigeman.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the list, then adds 727 rows, so each item's index equals its man index and its first
    ''' cell holds that index as text, which the modify handler reads back. Cells 1 to 10 are the
    ''' ones Timer1_Tick rewrites. BeginUpdate and EndUpdate hold off repainting during the bulk
    ''' add.
    ''' </summary>
    Private Sub 武将信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 武将信息ToolStripMenuItem.Click
        Dim i As Integer
        Dim v_2 As UInt32
        a.modifytype = "man"
        ListView1.Clear()
        ListView1.Columns.Add("序号", 40)
        ListView1.Columns.Add("武将", 80)
        ListView1.Columns.Add("统率", 40)
        ListView1.Columns.Add("武力", 40)
        ListView1.Columns.Add("内政", 40)
        ListView1.Columns.Add("外交", 40)
        ListView1.Columns.Add("魅力", 40)
        ListView1.Columns.Add("功勋", 50)
        ListView1.Columns.Add("俸禄", 50)
        ListView1.Columns.Add("身份", 60)
        ListView1.Columns.Add("配偶", 80)
        ListView1.BeginUpdate()
        For i = 0 To 726
            ListView1.Items.Add(i)
            ListView1.Items(i).SubItems.Add(a.man(i).fullname)
            ListView1.Items(i).SubItems.Add(a.man(i).orders)
            ListView1.Items(i).SubItems.Add(a.man(i).force)
            ListView1.Items(i).SubItems.Add(a.man(i).politics)
            ListView1.Items(i).SubItems.Add(a.man(i).diplomacy)
            ListView1.Items(i).SubItems.Add(a.man(i).charm)
            ListView1.Items(i).SubItems.Add(a.man(i).contribution)
            ListView1.Items(i).SubItems.Add(a.man(i).wage)
            ' Codes found in man_capacity show their title; any other code shows the number
            ' itself.
            If a.man_capacity.Contains(a.man(i).capacity) = True Then
                ListView1.Items(i).SubItems.Add(a.man_capacity(a.man(i).capacity).ToString)
            Else
                ListView1.Items(i).SubItems.Add(a.man(i).capacity)
            End If
            v_2 = a.man(i).wife
            If v_2 >= 0 And v_2 <= 649 Then
                ListView1.Items(i).SubItems.Add(a.man(a.man(i).wife).fullname)
            Else
                ListView1.Items(i).SubItems.Add(a.man(i).wife)
            End If
            ListView1.Items(i).SubItems.Add("")
            ListView1.Items(i).SubItems.Add("")
        Next
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Builds 158 rows named from city_name, with the host shown by name for 0 to 649. Cells 2 to
    ''' 18 line up with the indices Timer1_Tick uses for city edits.
    ''' </summary>
    Private Sub 城市信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 城市信息ToolStripMenuItem.Click
        Dim i As Integer
        Dim v_2 As UInt32
        a.modifytype = "city"
        ListView1.Clear()
        ListView1.Columns.Add("序号", 40)
        ListView1.Columns.Add("据点", 100)
        ListView1.Columns.Add("城主", 60)
        ListView1.Columns.Add("士兵", 50)
        ListView1.Columns.Add("士气", 40)
        ListView1.Columns.Add("训练", 40)
        ListView1.Columns.Add("军粮", 60)
        ListView1.Columns.Add("资金", 60)
        ListView1.Columns.Add("洋枪", 50)
        ListView1.Columns.Add("军马", 50)
        ListView1.Columns.Add("大筒", 50)
        ListView1.Columns.Add("人口", 40)
        ListView1.Columns.Add("收成", 50)
        ListView1.Columns.Add("收成上限", 70)
        ListView1.Columns.Add("矿山", 50)
        ListView1.Columns.Add("矿山上限", 70)
        ListView1.Columns.Add("防御", 40)
        ListView1.Columns.Add("民心", 40)
        ListView1.Columns.Add("交战", 40)
        For i = 0 To 157
            ListView1.Items.Add(i)
            ListView1.Items(i).SubItems.Add(a.city_name(i).ToString)
            v_2 = a.city(i).host
            If v_2 >= 0 And v_2 <= 649 Then
                ListView1.Items(i).SubItems.Add(a.man(a.city(i).host).fullname)
            Else
                ListView1.Items(i).SubItems.Add(a.city(i).host)
            End If
            ListView1.Items(i).SubItems.Add(a.city(i).soldier)
            ListView1.Items(i).SubItems.Add(a.city(i).morale)
            ListView1.Items(i).SubItems.Add(a.city(i).training)
            ListView1.Items(i).SubItems.Add(a.city(i).food)
            ListView1.Items(i).SubItems.Add(a.city(i).money)
            ListView1.Items(i).SubItems.Add(a.city(i).gun)
            ListView1.Items(i).SubItems.Add(a.city(i).horse)
            ListView1.Items(i).SubItems.Add(a.city(i).cannon)
            ListView1.Items(i).SubItems.Add(a.city(i).population)
            ListView1.Items(i).SubItems.Add(a.city(i).crop)
            ListView1.Items(i).SubItems.Add(a.city(i).crop_uplimit)
            ListView1.Items(i).SubItems.Add(a.city(i).mine)
            ListView1.Items(i).SubItems.Add(a.city(i).mine_uplimit)
            ListView1.Items(i).SubItems.Add(a.city(i).defence)
            ListView1.Items(i).SubItems.Add(a.city(i).peoplehonor)
            ListView1.Items(i).SubItems.Add(a.city(i).battle)
            ListView1.Items(i).SubItems.Add("")
            ListView1.Items(i).SubItems.Add("")
        Next
    End Sub

    ''' <summary>
    ''' Copies the index cell of each selected row into a.userow, in SelectedItems order.
    ''' Timer1_Tick later pairs userow(j) with SelectedItems(j), so the selection must stay the same
    ''' until the tick runs. Val reads the leading number of the text, so "12" gives 12. Nothing
    ''' happens when no row is selected.
    ''' </summary>
    Private Sub 修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改ToolStripMenuItem.Click
        Dim i As Short
        If ListView1.SelectedItems.Count > 0 Then
            ReDim Me.a.userow(ListView1.SelectedItems.Count - 1)
            Me.a.userow_count = ListView1.SelectedItems.Count
            For i = 0 To Me.a.userow_count - 1
                a.userow(i) = Val(ListView1.SelectedItems(i).SubItems(0).Text)
            Next
            Dialogtaigeman.Show()
            Me.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For each category whose writetype is 2, copies only the fields whose flag in the matching _b
    ''' structure is set, then marks the category 1 so the same edit is not applied twice. The timer
    ''' stops itself at the end, so each enable gives one pass.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i, j, k, l As Integer
        Dim v_2 As UInt32
        If a.writetype.leadingactor = 2 Then
            If a.leadingactor_b.money Then
                a.leadingactor.money = a.modifiedleadingactor.money
            End If
            If a.leadingactor_b.bank Then
                a.leadingactor.bank = a.modifiedleadingactor.bank
            End If
            If a.leadingactor_b.jiaruli Then
                a.leadingactor.jiaruli = a.modifiedleadingactor.jiaruli
            End If
            If a.leadingactor_b.myshopname Then
                a.leadingactor.myshopname = a.modifiedleadingactor.myshopname
                a.leadingactor.myshopname_byte = a.modifiedleadingactor.myshopname_byte
            End If
            ' When a card row's flag is set, all eight bits are taken from the modified copy and
            ' the byte is rebuilt. For example, bits 1, 0, 1 with the rest 0 give 1 + 4 = 5.
            For i = 0 To 5
                If a.leadingactor_b.card(i, 0) Then
                    a.leadingactor.card(i, 0) = 0
                    For j = 1 To 8
                        a.leadingactor.card(i, j) = a.modifiedleadingactor.card(i, j)
                        a.leadingactor.card(i, 0) = a.leadingactor.card(i, 0) + a.leadingactor.card(i, j) * 2 ^ (j - 1)
                    Next
                End If
            Next
            a.writetype.leadingactor = 1
        End If
        If a.writetype.man = 2 Then
            ' Every selected row receives the same modified values: userow(j) picks the record and
            ' SelectedItems(j) picks the list row to refresh.
            For j = 0 To a.userow_count - 1
                If a.man_b.firstname Then
                    a.man(a.userow(j)).firstname = a.modifiedman.firstname
                    a.man(a.userow(j)).firstname_byte = a.modifiedman.firstname_byte
                End If
                If a.man_b.lastname Then
                    a.man(a.userow(j)).lastname = a.modifiedman.lastname
                    a.man(a.userow(j)).lastname_byte = a.modifiedman.lastname_byte
                End If
                ' The full name is rebuilt with the same null rule used when opening, but only
                ' when a name part was replaced.
                If a.man_b.firstname Or a.man_b.lastname Then
                    Select Case a.man(a.userow(j)).firstname.IndexOf(vbNullChar)
                        Case 1, 2
                            Select Case a.man(a.userow(j)).lastname.IndexOf(vbNullChar)
                                Case 1, 2
                                    a.man(a.userow(j)).fullname = _
                                    Strings.Left(a.man(a.userow(j)).firstname, a.man(a.userow(j)).firstname.IndexOf(vbNullChar)) & _
                                    Strings.Left(a.man(a.userow(j)).lastname, a.man(a.userow(j)).lastname.IndexOf(vbNullChar))
                                Case Else
                                    a.man(a.userow(j)).fullname = _
                                    Strings.Left(a.man(a.userow(j)).firstname, a.man(a.userow(j)).firstname.IndexOf(vbNullChar)) & _
                                    a.man(a.userow(j)).lastname
                            End Select
                        Case Else
                            Select Case a.man(a.userow(j)).lastname.IndexOf(vbNullChar)
                                Case 1, 2
                                    a.man(a.userow(j)).fullname = _
                                    a.man(a.userow(j)).firstname & _
                                    Strings.Left(a.man(a.userow(j)).lastname, a.man(a.userow(j)).lastname.IndexOf(vbNullChar))
                                Case Else
                                    a.man(a.userow(j)).fullname = _
                                    a.man(a.userow(j)).firstname & a.man(a.userow(j)).lastname
                            End Select
                    End Select
                    ListView1.SelectedItems(j).SubItems(1).Text = a.man(a.userow(j)).fullname
                End If
                If a.man_b.orders Then
                    ListView1.SelectedItems(j).SubItems(2).Text = a.modifiedman.orders
                    a.man(a.userow(j)).orders = a.modifiedman.orders
                End If
                If a.man_b.force Then
                    ListView1.SelectedItems(j).SubItems(3).Text = a.modifiedman.force
                    a.man(a.userow(j)).force = a.modifiedman.force
                End If
                If a.man_b.politics Then
                    ListView1.SelectedItems(j).SubItems(4).Text = a.modifiedman.politics
                    a.man(a.userow(j)).politics = a.modifiedman.politics
                End If
                If a.man_b.diplomacy Then
                    ListView1.SelectedItems(j).SubItems(5).Text = a.modifiedman.diplomacy
                    a.man(a.userow(j)).diplomacy = a.modifiedman.diplomacy
                End If
                If a.man_b.charm Then
                    ListView1.SelectedItems(j).SubItems(6).Text = a.modifiedman.charm
                    a.man(a.userow(j)).charm = a.modifiedman.charm
                End If
                If a.man_b.contribution Then
                    ListView1.SelectedItems(j).SubItems(7).Text = a.modifiedman.contribution
                    a.man(a.userow(j)).contribution = a.modifiedman.contribution
                End If
                If a.man_b.wage Then
                    ListView1.SelectedItems(j).SubItems(8).Text = a.modifiedman.wage
                    a.man(a.userow(j)).wage = a.modifiedman.wage
                End If
                If a.man_b.capacity Then
                    a.man(a.userow(j)).capacity = a.modifiedman.capacity
                    If a.man_capacity.Contains(a.man(a.userow(j)).capacity) = True Then
                        ListView1.SelectedItems(j).SubItems(9).Text = a.man_capacity(a.man(a.userow(j)).capacity).ToString
                    Else
                        ListView1.SelectedItems(j).SubItems(9).Text = a.man(a.userow(j)).capacity
                    End If
                End If
                If a.man_b.wife Then
                    ' The wife cell shows a name for 0 to 649 and the number otherwise. str_wife
                    ' is copied from the modified record rather than rebuilt here.
                    v_2 = a.modifiedman.wife
                    If v_2 >= 0 And v_2 <= 649 Then
                        ListView1.SelectedItems(j).SubItems(10).Text = a.man(a.modifiedman.wife).fullname
                    Else
                        ListView1.SelectedItems(j).SubItems(10).Text = a.modifiedman.wife
                    End If
                    a.man(a.userow(j)).wife = a.modifiedman.wife
                    a.man(a.userow(j)).str_wife = a.modifiedman.str_wife
                End If
                ' Unlike the leading-actor cards, only flagged sub-fields are replaced, and the
                ' byte is summed from all four, so unflagged parts keep their old value. For
                ' example, parts 3, 2, 1, 0 with part 2 set to 0 give 3 + 0*4 + 1*16 + 0*64 = 19.
                For k = 0 To 3
                    If a.man_b.skill(k, 0) Then
                        a.man(a.userow(j)).skill(k, 0) = 0
                        For l = 1 To 4
                            If a.man_b.skill(k, l) Then a.man(a.userow(j)).skill(k, l) = a.modifiedman.skill(k, l)
                            a.man(a.userow(j)).skill(k, 0) = a.man(a.userow(j)).skill(k, 0) + a.man(a.userow(j)).skill(k, l) * 4 ^ (l - 1)
                        Next
                    End If
                Next
                ' The lineup, fight and wrestle bytes follow the same per-bit rule, with weights
                ' of 2^(l-1).
                For k = 0 To 1
                    If a.man_b.card_lineup(k, 0) Then
                        a.man(a.userow(j)).card_lineup(k, 0) = 0
                        For l = 1 To 8
                            If a.man_b.card_lineup(k, l) Then a.man(a.userow(j)).card_lineup(k, l) = a.modifiedman.card_lineup(k, l)
                            a.man(a.userow(j)).card_lineup(k, 0) = a.man(a.userow(j)).card_lineup(k, 0) + a.man(a.userow(j)).card_lineup(k, l) * 2 ^ (l - 1)
                        Next
                    End If
                Next
                For k = 0 To 4
                    If a.man_b.card_fight(k, 0) Then
                        a.man(a.userow(j)).card_fight(k, 0) = 0
                        For l = 1 To 8
                            If a.man_b.card_fight(k, l) Then a.man(a.userow(j)).card_fight(k, l) = a.modifiedman.card_fight(k, l)
                            a.man(a.userow(j)).card_fight(k, 0) = a.man(a.userow(j)).card_fight(k, 0) + a.man(a.userow(j)).card_fight(k, l) * 2 ^ (l - 1)
                        Next
                    End If
                Next
                For k = 0 To 10
                    If a.man_b.card_wrestle(k, 0) Then
                        a.man(a.userow(j)).card_wrestle(k, 0) = 0
                        For l = 1 To 8
                            If a.man_b.card_wrestle(k, l) Then a.man(a.userow(j)).card_wrestle(k, l) = a.modifiedman.card_wrestle(k, l)
                            a.man(a.userow(j)).card_wrestle(k, 0) = a.man(a.userow(j)).card_wrestle(k, 0) + a.man(a.userow(j)).card_wrestle(k, l) * 2 ^ (l - 1)
                        Next
                    End If
                Next
            Next
            a.writetype.man = 1
        End If
        ' General edits go to SelectedItems(0), the only row the general view creates, so that row
        ' must be selected when the tick runs.
        If a.writetype.general = 2 Then
            If a.general_b.leadingactor Then
                v_2 = a.modifiedgeneral.leadingactor
                If v_2 >= 0 And v_2 <= 649 Then
                    ListView1.SelectedItems(0).SubItems(0).Text = a.man(a.modifiedgeneral.leadingactor).fullname
                Else
                    ListView1.SelectedItems(0).SubItems(0).Text = a.modifiedgeneral.leadingactor
                End If
                a.general.leadingactor = a.modifiedgeneral.leadingactor
                a.general.str_leadingactor = a.modifiedgeneral.str_leadingactor
            End If
            If a.general_b.year Then
                ListView1.SelectedItems(0).SubItems(1).Text = a.modifiedgeneral.year
                a.general.year = a.modifiedgeneral.year
            End If
            If a.general_b.month Then
                ListView1.SelectedItems(0).SubItems(2).Text = a.modifiedgeneral.month
                a.general.month = a.modifiedgeneral.month
            End If
            If a.general_b.day Then
                ListView1.SelectedItems(0).SubItems(3).Text = a.modifiedgeneral.day
                a.general.day = a.modifiedgeneral.day
            End If
            a.writetype.general = 1
        End If
        ' City edits refresh cells 2 to 18 of each selected row, with the host cell following the
        ' 0-to-649 name rule.
        If a.writetype.city = 2 Then
            For j = 0 To a.userow_count - 1
                If a.city_b.host Then
                    v_2 = a.modifiedcity.host
                    If v_2 >= 0 And v_2 <= 649 Then
                        ListView1.SelectedItems(j).SubItems(2).Text = a.man(a.modifiedcity.host).fullname
                    Else
                        ListView1.SelectedItems(j).SubItems(2).Text = a.modifiedcity.host
                    End If
                    a.city(a.userow(j)).host = a.modifiedcity.host
                    a.city(a.userow(j)).str_host = a.modifiedcity.str_host
                End If
                If a.city_b.soldier Then
                    ListView1.SelectedItems(j).SubItems(3).Text = a.modifiedcity.soldier
                    a.city(a.userow(j)).soldier = a.modifiedcity.soldier
                End If
                If a.city_b.morale Then
                    ListView1.SelectedItems(j).SubItems(4).Text = a.modifiedcity.morale
                    a.city(a.userow(j)).morale = a.modifiedcity.morale
                End If
                If a.city_b.training Then
                    ListView1.SelectedItems(j).SubItems(5).Text = a.modifiedcity.training
                    a.city(a.userow(j)).training = a.modifiedcity.training
                End If
                If a.city_b.food Then
                    ListView1.SelectedItems(j).SubItems(6).Text = a.modifiedcity.food
                    a.city(a.userow(j)).food = a.modifiedcity.food
                End If
                If a.city_b.money Then
                    ListView1.SelectedItems(j).SubItems(7).Text = a.modifiedcity.money
                    a.city(a.userow(j)).money = a.modifiedcity.money
                End If
                If a.city_b.gun Then
                    ListView1.SelectedItems(j).SubItems(8).Text = a.modifiedcity.gun
                    a.city(a.userow(j)).gun = a.modifiedcity.gun
                End If
                If a.city_b.horse Then
                    ListView1.SelectedItems(j).SubItems(9).Text = a.modifiedcity.horse
                    a.city(a.userow(j)).horse = a.modifiedcity.horse
                End If
                If a.city_b.cannon Then
                    ListView1.SelectedItems(j).SubItems(10).Text = a.modifiedcity.cannon
                    a.city(a.userow(j)).cannon = a.modifiedcity.cannon
                End If
                If a.city_b.population Then
                    ListView1.SelectedItems(j).SubItems(11).Text = a.modifiedcity.population
                    a.city(a.userow(j)).population = a.modifiedcity.population
                End If
                If a.city_b.crop Then
                    ListView1.SelectedItems(j).SubItems(12).Text = a.modifiedcity.crop
                    a.city(a.userow(j)).crop = a.modifiedcity.crop
                End If
                If a.city_b.crop_uplimit Then
                    ListView1.SelectedItems(j).SubItems(13).Text = a.modifiedcity.crop_uplimit
                    a.city(a.userow(j)).crop_uplimit = a.modifiedcity.crop_uplimit
                End If
                If a.city_b.mine Then
                    ListView1.SelectedItems(j).SubItems(14).Text = a.modifiedcity.mine
                    a.city(a.userow(j)).mine = a.modifiedcity.mine
                End If
                If a.city_b.mine_uplimit Then
                    ListView1.SelectedItems(j).SubItems(15).Text = a.modifiedcity.mine_uplimit
                    a.city(a.userow(j)).mine_uplimit = a.modifiedcity.mine_uplimit
                End If
                If a.city_b.defence Then
                    ListView1.SelectedItems(j).SubItems(16).Text = a.modifiedcity.defence
                    a.city(a.userow(j)).defence = a.modifiedcity.defence
                End If
                If a.city_b.peoplehonor Then
                    ListView1.SelectedItems(j).SubItems(17).Text = a.modifiedcity.peoplehonor
                    a.city(a.userow(j)).peoplehonor = a.modifiedcity.peoplehonor
                End If
                If a.city_b.battle Then
                    ListView1.SelectedItems(j).SubItems(18).Text = a.modifiedcity.battle
                    a.city(a.userow(j)).battle = a.modifiedcity.battle
                End If
            Next
            a.writetype.city = 1
        End If
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' This affects only saves opened afterwards; names already decoded keep their current form.
    ''' </summary>
    Private Sub 简体中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 简体中文ToolStripMenuItem.Click
        繁体中文ToolStripMenuItem.CheckState = CheckState.Unchecked
        a.language = "chinese-gbk"
    End Sub

    ''' <summary>
    ''' Under chinese-big5 the open step skips the simplified conversion, so names stay exactly as
    ''' decoded from code page 950.
    ''' </summary>
    Private Sub 繁体中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 繁体中文ToolStripMenuItem.Click
        简体中文ToolStripMenuItem.CheckState = CheckState.Unchecked
        a.language = "chinese-big5"
    End Sub

    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        ' Process.Start opens the text file with whatever program is associated with its file
        ' type.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\about.txt")
    End Sub

    Private Sub 更新历史ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更新历史ToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\history.txt")
    End Sub

    Private Sub 使用说明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使用说明ToolStripMenuItem.Click
        ' The readme path depends on game_choice, like the resource files read at load.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\readme\KOEI\" & game_choice & "\readme.txt")
    End Sub
End Class
