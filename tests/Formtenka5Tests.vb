' Formtenka5 (game_choice "tenka5", vertion "1"): memory read and write on the stand-in game,
' process dialog, the six lists and their edit dialogs, language and help.
Public Class Formtenka5Tests
    ' Base addresses of vertion "1" (Formtenka5's 内存读取).
    Const GENERAL = &H70512E, MAN = &H7CB910, CITY = &H6D23C0, NATION = &H72DA18, MANGROUP = &H7A6750, COUNTRY = &H6AAC70

    Private Shared ReadOnly Property Form As bellera.Formtenka5
        Get
            Return bellera.My.MyProject.Forms.Formtenka5
        End Get
    End Property

    ' The process name the editor looks for, as shipped in res\SystemSoft Alpha\tenka5\game.txt.
    Private Shared ReadOnly Property GameTxt As String
        Get
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "res", "SystemSoft Alpha", "tenka5", "game.txt")
        End Get
    End Property

    Private Shared Function Jis(ByVal s As String) As Byte()
        Return Text.Encoding.GetEncoding(932).GetBytes(s)
    End Function

    ' A game image with a few known records in every table.
    Private Shared Function StartGame(Optional ByVal name As String = Nothing) As GameHost
        Dim g As New GameHost(If(name, IO.File.ReadAllText(GameTxt)))
        g.Write(GENERAL, {3, 0}) : g.Write(GENERAL + 636026, {&H18, 6}) : g.Write(GENERAL + 636030, {5})
        Dim m = MAN + 204 * 5
        g.Write(m + 12, Jis("織田")) : g.Write(m + 21, Jis("信長"))
        g.Write(m + 31, {3}) : g.Write(m + 32, {2, 0}) : g.Write(m + 36, {7, 0}) : g.Write(m + 38, {&HFF, &HFF})
        g.Write(m + 53, {95}) : g.Write(m + 71, {60}) : g.Write(m + 72, {50}) : g.Write(m + 80, {&H10, &H27})
        Dim n = NATION + 4248 * 3
        g.Write(n + 1, Jis("織田家")) : g.Write(n + 12, {5, 0}) : g.Write(n + 20, BitConverter.GetBytes(12345UI)) : g.Write(n + 3971, {9})
        g.Write(MANGROUP + 144 * 2 + 3, Jis("蜂須賀")) : g.Write(MANGROUP + 144 * 2 + 34, {3, 0})
        Dim c = CITY + 276 * 7
        g.Write(c + 2, Jis("清洲")) : g.Write(c + 11, {4}) : g.Write(c + 22, {3}) : g.Write(c + 26, {5, 0})
        g.Write(c + 54, {2}) : g.Write(c + 108, {&HE8, 3}) : g.Write(c + 110, {&HD2, 4})
        g.Write(COUNTRY + 58 * 4 + 1, Jis("尾張")) : g.Write(COUNTRY + 58 * 4 + 29, {80}) : g.Write(COUNTRY + 58 * 4 + 30, {3})
        Return g
    End Function

    Private Shared Sub Read()
        game_choice = "tenka5" : vertion = "1"
        Form.Show()
        Form.内存读取ToolStripMenuItem.PerformClick()
        Assert.True(Form.a.readtenka5)
    End Sub

    Private Shared Function Row(ByVal i As Integer) As String()
        Return Form.ListViewtenka5.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.TrimEnd(ChrW(0))).ToArray()
    End Function

    Private Shared Sub SelectRows(ByVal ParamArray rows As Integer())
        Form.ListViewtenka5.SelectedItems.Clear()
        For Each r In rows
            Form.ListViewtenka5.Items(r).Selected = True
        Next
    End Sub

    ' Right-click edit on the selected rows, change the dialog, OK, and let Timertenka5 apply it.
    Private Shared Sub Edit(ByVal menu As ToolStripMenuItem, ByVal dialog As Func(Of Form), ByVal edits As Action(Of Form))
        menu.PerformClick()
        Assert.False(Form.Enabled)
        Dim d = dialog()
        edits(d)
        CType(d.Controls.Find("OK_Button", True)(0), Button).PerformClick()
        Assert.True(Ui.WaitFor(Function() Not Form.Timertenka5.Enabled))
        Assert.True(Form.Enabled)
    End Sub

    ' Sets a row of the dialog's grid as the user does.
    Private Shared Sub SetRow(ByVal d As Form, ByVal label As String, ByVal value As Object)
        Ui.SetRow(CType(d.Controls.Find("PropertyGrid1", True)(0), PropertyGrid), label, value)
    End Sub

    ' The stand-in game named as game.txt says is found through the WMI stand-in
    ' and read through the kernel32 stand-in at the addresses 内存读取 uses. Old age comes from +72
    ' (not the lifespan's +71) and the maximum of farmer-soldiers from +110. GBK mode (the default)
    ' shows the names in simplified characters.
    <Fact>
    Public Sub MemoryRead_FindsTheGameAndReadsEveryTable()
        Using g = StartGame()
            Ui.Run(Sub()
                       Read()
                       Assert.Equal({3UI, 1560UI, 5UI}, {Form.a.general.controlnation, Form.a.general.nowyear, Form.a.general.nowmonth})
                       Assert.Equal({3000, 102, 1000, 600, 65}, {Form.a.man.Length, Form.a.nation.Length, Form.a.mangroup.Length, Form.a.city.Length, Form.a.country.Length})
                       Assert.Equal("织田信长", Form.a.man(5).fullname)
                       Assert.Equal({95UI, 60UI, 50UI, 10000UI}, {Form.a.man(5).force, Form.a.man(5).dieage, Form.a.man(5).oldage, Form.a.man(5).maxquantityofsoldiers})
                       Assert.Equal({5UI, 12345UI, 9UI}, {Form.a.nation(3).host, Form.a.nation(3).money, Form.a.nation(3).cp})
                       Assert.Equal({80UI, 3UI}, {Form.a.country(4).soldierquality, Form.a.country(4).belongtonation})
                       Form.武将信息ToolStripMenuItem.PerformClick()
                       Assert.Equal(3000, Form.ListViewtenka5.Items.Count)
                       Assert.Equal({"5", "织田", "信长", "织田家", "蜂须贺", "0", "0", "清洲", ""}, Row(5).Take(9))
                       Assert.Equal({"95", "0", "0", "0", "0", "0", "0", "60", "50", "0", "10000", "", ""}, Row(5).Skip(11))
                       Form.城市信息ToolStripMenuItem.PerformClick()
                       Assert.Equal({"7", "清洲", "尾張", "0", "0", "0", "织田家", "", "织田信长"}, Row(7).Take(9))
                       Assert.Equal({"2", "0", "0", "0", "1000", "1234"}, Row(7).Skip(16).Take(6))
                   End Sub)
        End Using
    End Sub

    ' Each edit dialog's OK lets Timertenka5 apply the change to the selected row and mark the table
    ' (writetype 1); 内存写入 writes every marked table back into the game. Old age goes to +72 and
    ' the maximum of farmer-soldiers to +110; 水域 and the list's "no country" (255) can be chosen.
    ' A name typed in simplified characters (GBK mode) is stored in traditional ones.
    <Fact>
    Public Sub EditsInEveryDialog_AreWrittenBackByMemoryWrite()
        Using g = StartGame()
            Ui.Run(Sub()
                       Read()
                       Form.全局信息ToolStripMenuItem.PerformClick()
                       Edit(Form.全局修改ToolStripMenuItem, Function() bellera.My.MyProject.Forms.Dialogtenka5general,
                            Sub(d) bellera.My.MyProject.Forms.Dialogtenka5general.TextBoxnowyear.Text = "1570")
                       Assert.Equal({"1570", "5", "织田家"}, Row(0).Take(3))
                       Form.武将信息ToolStripMenuItem.PerformClick()
                       SelectRows(5)
                       Edit(Form.武将修改ToolStripMenuItem, Function() bellera.My.MyProject.Forms.Dialogtenka5man,
                            Sub(d)
                                SetRow(d, "05 武", 99UI)
                                SetRow(d, "12 衰老年龄", 55UI)
                            End Sub)
                       Assert.Equal({"99", "0"}, Row(5).Skip(11).Take(2))
                       Assert.Equal({"60", "55"}, Row(5).Skip(18).Take(2))
                       Form.势力信息ToolStripMenuItem.PerformClick()
                       SelectRows(3)
                       Edit(Form.势力修改ToolStripMenuItem, Function() bellera.My.MyProject.Forms.Dialogtenka5nation, Sub(d) SetRow(d, "02 资金", 54321UI))
                       Assert.Equal("54321", Row(3)(7))
                       Form.豪族信息ToolStripMenuItem.PerformClick()
                       SelectRows(2)
                       Edit(Form.豪族修改ToolStripMenuItem, Function() bellera.My.MyProject.Forms.Dialogtenka5mangroup, Sub(d) SetRow(d, "00 地位", 4UI))
                       Assert.Equal({"2", "4", "蜂须贺"}, Row(2).Take(3))
                       Form.城市信息ToolStripMenuItem.PerformClick()
                       SelectRows(7)
                       Edit(Form.城市修改ToolStripMenuItem, Function() bellera.My.MyProject.Forms.Dialogtenka5city,
                            Sub(d)
                                Assert.Equal("2", bellera.My.MyProject.Forms.Dialogtenka5city.ComboBoxsea.Text)
                                bellera.My.MyProject.Forms.Dialogtenka5city.ComboBoxsea.SelectedIndex = 3
                                bellera.My.MyProject.Forms.Dialogtenka5city.ComboBoxbelongtocountry.SelectedIndex = 65
                                SetRow(d, "15 最大农兵", 2000UI)
                            End Sub)
                       Assert.Equal({"7", "清洲", ""}, Row(7).Take(3))
                       Assert.Equal({"3", "0", "0", "0", "1000", "2000"}, Row(7).Skip(16).Take(6))
                       Form.国信息ToolStripMenuItem.PerformClick()
                       SelectRows(4)
                       Edit(Form.国修改ToolStripMenuItem, Function() bellera.My.MyProject.Forms.Dialogtenka5country,
                            Sub(d)
                                SetRow(d, "00 兵质", 90UI)
                                SetRow(d, "01 国名", "美浓")
                            End Sub)
                       Assert.Equal({"4", "美浓", "织田家", "90"}, Row(4).Take(4))
                       Form.内存写入ToolStripMenuItem.PerformClick()
                       Assert.False(Form.a.readtenka5)
                   End Sub)
            Assert.Equal({&H22, 6}, g.Read(GENERAL + 636026, 2))
            Dim m = MAN + 204 * 5
            Assert.Equal(Jis("織田").Concat({0, 0, 0, 0}), g.Read(m + 12, 8))
            Assert.Equal({99, 60, 55}, {g.Read(m + 53, 1)(0), g.Read(m + 71, 1)(0), g.Read(m + 72, 1)(0)})
            Assert.Equal(54321UI, g.ReadUInt32(NATION + 4248 * 3 + 20))
            Assert.Equal(4, g.Read(MANGROUP + 144 * 2 + 2, 1)(0))
            Dim c = CITY + 276 * 7
            Assert.Equal({255, 0}, {g.Read(c + 11, 1)(0), g.Read(c + 12, 1)(0)})
            Assert.Equal({3, 0}, g.Read(c + 54, 2))
            Assert.Equal({&HE8, 3, &HD0, 7}, g.Read(c + 108, 4))
            Assert.Equal(Jis("美濃").Concat({0, 0, 90, 3}), g.Read(COUNTRY + 58 * 4 + 1, 6).Concat(g.Read(COUNTRY + 58 * 4 + 29, 2)))
        End Using
    End Sub

    ' Numeric columns sort by value (zero-padded copies), each click turning the order; 全选 then a
    ' nation edit reaches every row. Closing the editor shows the start menu again. Each list shows
    ' in seconds.
    <Fact>
    Public Sub Lists_SortNumericColumnsSelectAllAndEditEverySelectedRow()
        Using g = StartGame()
            g.WriteUInt32(NATION + 4248 * 10 + 20, 900) : g.WriteUInt32(NATION + 4248 * 11 + 20, 100000)
            Ui.Run(Sub()
                       Read()
                       For Each v In {Tuple.Create(Form.全局信息ToolStripMenuItem, "general", 3, 1), Tuple.Create(Form.武将信息ToolStripMenuItem, "man", 22, 3000),
                                      Tuple.Create(Form.豪族信息ToolStripMenuItem, "mangroup", 6, 1000), Tuple.Create(Form.城市信息ToolStripMenuItem, "city", 22, 600),
                                      Tuple.Create(Form.国信息ToolStripMenuItem, "country", 4, 65), Tuple.Create(Form.势力信息ToolStripMenuItem, "nation", 10, 102)}
                           Dim shown = Stopwatch.StartNew()
                           v.Item1.PerformClick()
                           Assert.InRange(shown.ElapsedMilliseconds, 0, 10000)
                           Assert.Equal({v.Item2, CStr(v.Item3), CStr(v.Item4)}, {Form.a.modifytype, CStr(Form.ListViewtenka5.Columns.Count), CStr(Form.ListViewtenka5.Items.Count)})
                       Next
                       Raise(Form.ListViewtenka5, "OnColumnClick", New ColumnClickEventArgs(7))
                       Assert.Equal({"10", "3", "11"}, Enumerable.Range(99, 3).Select(Function(i) Row(i)(0)))
                       Raise(Form.ListViewtenka5, "OnColumnClick", New ColumnClickEventArgs(7))
                       Assert.Equal({"11", "3", "10"}, Enumerable.Range(0, 3).Select(Function(i) Row(i)(0)))
                       Form.全选ToolStripMenuItem.PerformClick()
                       Assert.Equal(102, Form.ListViewtenka5.SelectedItems.Count)
                       Edit(Form.势力修改ToolStripMenuItem, Function() bellera.My.MyProject.Forms.Dialogtenka5nation, Sub(d) SetRow(d, "04 CP", 7UI))
                       Assert.All(Enumerable.Range(0, 102), Sub(i) Assert.Equal("7", Row(i)(9)))
                       Assert.All(Form.a.nation, Sub(n) Assert.Equal(7UI, n.cp))
                       Assert.Equal(12345UI, Form.a.nation(3).money)
                       Form.Close()
                       Assert.True(bellera.My.MyProject.Forms.SplashScreen1.Visible)
                   End Sub)
        End Using
    End Sub

    ' 控制大名 255, the last entry 全局修改 offers, shows without a nation name when 全局修改 opens again
    ' and in 全局信息; so does 全局信息 opened before any read.
    <Fact>
    Public Sub GeneralEdit_ControlNation255_ShowsWithoutNationName()
        Using g = StartGame()
            Ui.Run(Sub()
                       game_choice = "tenka5" : vertion = "1"
                       Form.Show()
                       Form.全局信息ToolStripMenuItem.PerformClick()
                       Assert.Equal({"0", "0", ""}, Row(0).Take(3))
                       Read()
                       Form.全局信息ToolStripMenuItem.PerformClick()
                       Edit(Form.全局修改ToolStripMenuItem, Function() bellera.My.MyProject.Forms.Dialogtenka5general,
                            Sub(d) bellera.My.MyProject.Forms.Dialogtenka5general.ComboBoxcontrolnation.SelectedIndex = 102)
                       Form.全局修改ToolStripMenuItem.PerformClick()
                       Assert.Equal("255", bellera.My.MyProject.Forms.Dialogtenka5general.ComboBoxcontrolnation.Text)
                       bellera.My.MyProject.Forms.Dialogtenka5general.Cancel_Button.PerformClick()
                       Form.全局信息ToolStripMenuItem.PerformClick()
                       Assert.Equal({"1560", "5", ""}, Row(0).Take(3))
                   End Sub)
        End Using
    End Sub

    ' 游戏进程 lists the running processes; OK stores the choice in game.txt (UTF-16) and in a, and
    ' the next read finds the game under that name. 内存写入 is offered only after a read.
    <Fact>
    Public Sub GameProcess_ListsProcessesAndOkSavesGameTxt()
        Dim shipped = IO.File.ReadAllBytes(GameTxt)
        Try
            Using g = StartGame("tenka5other")
                Ui.Run(Sub()
                           game_choice = "tenka5" : vertion = "1"
                           Form.Show()
                           Raise(Form.文件ToolStripMenuItem, "OnMouseEnter", EventArgs.Empty)
                           Assert.False(Form.内存写入ToolStripMenuItem.Enabled)
                           Form.游戏进程ToolStripMenuItem.PerformClick()
                           Assert.False(Form.Enabled)
                           Dim d = bellera.My.MyProject.Forms.Dialogprocess_tenka5
                           Assert.Equal("tenka5.exe", d.ComboBox1.Text)
                           Assert.Contains("tenka5other", d.ComboBox1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                           d.ComboBox1.Text = "tenka5other"
                           d.OK_Button.PerformClick()
                           Assert.True(Form.Enabled)
                           Assert.Equal("tenka5other", Form.a.process_of_game)
                           Form.内存读取ToolStripMenuItem.PerformClick()
                           Assert.Equal(1560UI, Form.a.general.nowyear)
                           Raise(Form.文件ToolStripMenuItem, "OnMouseEnter", EventArgs.Empty)
                           Assert.True(Form.内存写入ToolStripMenuItem.Enabled)
                       End Sub)
            End Using
            Assert.Equal(New Byte() {&HFF, &HFE}.Concat(Text.Encoding.Unicode.GetBytes("tenka5other")), IO.File.ReadAllBytes(GameTxt))
        Finally
            IO.File.WriteAllBytes(GameTxt, shipped)
        End Try
    End Sub

    ' 语言选择 shows the current choice checked; each choice sets a.language for the next read.
    ' The help texts 帮助 opens ship beside the program.
    <Fact>
    Public Sub Language_ChecksFollowTheChoice_AndHelpTextsShip()
        Ui.Run(Sub()
                   game_choice = "tenka5"
                   Form.Show()
                   Form.语言选择ToolStripMenuItem.PerformClick()
                   Assert.Equal({True, False}, {Form.简体中文GBKToolStripMenuItem.Checked, Form.繁体中文BIG5ToolStripMenuItem.Checked})
                   Form.繁体中文BIG5ToolStripMenuItem.PerformClick()
                   Assert.Equal("chinese-big5", Form.a.language)
                   Form.简体中文GBKToolStripMenuItem.Checked = True
                   Form.语言选择ToolStripMenuItem.PerformClick()
                   Assert.Equal({False, True}, {Form.简体中文GBKToolStripMenuItem.Checked, Form.繁体中文BIG5ToolStripMenuItem.Checked})
                   Form.简体中文GBKToolStripMenuItem.PerformClick()
                   Assert.Equal("chinese-gbk", Form.a.language)
               End Sub)
        For Each f In {"about.txt", "history.txt", IO.Path.Combine("readme", "SystemSoft Alpha", "tenka5", "readme.txt")}
            Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f)), f)
        Next
    End Sub
End Class
