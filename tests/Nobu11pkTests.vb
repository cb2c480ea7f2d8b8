' Tests of the Formnobu11pk editor (game_choice "nobu11pk"), driven through its own menus.
Imports System.ComponentModel
Imports System.Reflection

Public Class Nobu11pkTests
    ' Start addresses of the nobu11pk edition (Formnobu11pk.MemoryRead.vb).
    Const GENERAL As Long = 21607056, NATION As Long = 8846428, CITY As Long = 8898828, CITY1 As Long = 9153874
    Const MAN As Long = 8483184, TREASURE As Long = 9063628, TITLE As Long = 9130688, RANK As Long = 21603456
    Const BYNAME As Long = 21607138, BUILDING As Long = 21601324
    Private ReadOnly c As New Classnobu11pk
    ''' <summary>
    ''' The stand-in game's process name: not game.txt's, so that no other nobu11pk.exe running on
    ''' the machine is found instead. The editor is pointed at it as 游戏进程 would.
    ''' </summary>
    Private Shared ReadOnly GAME As String = "nbk" & New Random().Next(100000, 999999) & ".exe"
    ''' <summary>The program's default form instances (of the UI thread).</summary>
    Private Shared ReadOnly Property Forms As Global.bellera.My.MyProject.MyForms
        Get
            Return Global.bellera.My.MyProject.Forms
        End Get
    End Property

    Private Sub Put1(ByVal g As GameHost, ByVal addr As Long, ByVal v As UInteger)
        g.Write(addr, {CByte(v And &HFF)})
    End Sub
    Private Sub Put2(ByVal g As GameHost, ByVal addr As Long, ByVal v As UInteger)
        g.Write(addr, {CByte(v And &HFF), CByte((v >> 8) And &HFF)})
    End Sub
    Private Function Get2(ByVal g As GameHost, ByVal addr As Long) As UInteger
        Dim b = g.Read(addr, 2)
        Return b(0) + b(1) * 256UI
    End Function

    ''' <summary>Officer i: encoded ability bytes and an ASCII name, as the game keeps them.</summary>
    Private Sub PutMan(ByVal g As GameHost, ByVal i As Integer, ByVal first As String, ByVal last As String)
        Dim r As Long = MAN + 180 * i
        For j = 0 To 7
            Put1(g, r + 4 + j, c.true2false_1byte_man(If(j < first.Length, AscW(first(j)), 0)))
            Put1(g, r + 30 + j, c.true2false_1byte_man(If(j < last.Length, AscW(last(j)), 0)))
        Next
    End Sub

    ''' <summary>Opens the editor and reads the stand-in game.</summary>
    Private Function Open() As Formnobu11pk
        game_choice = "nobu11pk"
        Forms.Formnobu11pk.Show()
        Forms.Formnobu11pk.a.process_of_game = GAME
        Forms.Formnobu11pk.内存读取ToolStripMenuItem.PerformClick()
        Assert.True(Forms.Formnobu11pk.a.readnobu, String.Join("|", Ui.Messages))
        Return Forms.Formnobu11pk
    End Function

    ''' <summary>Sets a row of a property grid as a user would, with the grid's change event.</summary>
    Friend Shared Sub SetGrid(ByVal grid As PropertyGrid, ByVal label As String, ByVal value As Object)
        Dim p = TypeDescriptor.GetProperties(grid.SelectedObject).Cast(Of PropertyDescriptor).First(Function(d) d.DisplayName = label)
        Dim old = p.GetValue(grid.SelectedObject)
        p.SetValue(grid.SelectedObject, value)
        GetType(PropertyGrid).GetMethod("OnPropertyValueChanged", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New PropertyValueChangedEventArgs(New Row(label), old)})
    End Sub
    Private Class Row
        Inherits GridItem
        Private ReadOnly text As String
        Sub New(ByVal t As String)
            text = t
        End Sub
        Public Overrides ReadOnly Property Label As String
            Get
                Return text
            End Get
        End Property
        Public Overrides ReadOnly Property GridItems As GridItemCollection
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides ReadOnly Property GridItemType As GridItemType
            Get
                Return GridItemType.Property
            End Get
        End Property
        Public Overrides ReadOnly Property Parent As GridItem
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides ReadOnly Property PropertyDescriptor As PropertyDescriptor
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides ReadOnly Property Value As Object
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides Function [Select]() As Boolean
            Return False
        End Function
    End Class

    <Fact>
    Public Sub LoadReadsGameTxtAndNameTablesAndCloseShowsTheStartMenu()
        Ui.Run(Sub()
                   game_choice = "nobu11pk"
                   Forms.Formnobu11pk.Show()
                   Assert.Equal("nobu11pk", Forms.Formnobu11pk.Text)
                   Assert.Equal("nobu11pk.exe", Forms.Formnobu11pk.a.process_of_game)
                   Assert.Equal("chinese-gbk", Forms.Formnobu11pk.a.language)
                   Assert.Equal("室町御所", Forms.Formnobu11pk.a.cityname(0))
                   ' 使用说明 opens this file beside the program.
                   Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "readme", "KOEI", "nobu11pk", "readme.txt")))
                   ' Closing the editor brings the start menu back.
                   Forms.Formnobu11pk.Close()
                   Assert.True(Forms.SplashScreen1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadShowsTheListsAndGeneralEditIsWritten()
        Using g As New GameHost(GAME)
            Put2(g, GENERAL, c.true2false_2byte_nowyear(1560))
            PutMan(g, 0, "Oda", "Nob")
            Put1(g, MAN + 58, c.true2false_1byte_man(88))            ' politics
            Put1(g, MAN + 56, c.true2false_1byte_man(3))             ' background
            Put1(g, MAN + 57, c.true2false_1byte_man(2))             ' belief
            Put1(g, MAN + 84, c.true2false_1byte_man(1))             ' number of skills
            Put2(g, MAN + 88, c.true2false_2byte_birthyear(321))     ' portrait
            Put2(g, NATION + 6, c.true2false_2byte_birthyear(577))   ' clan 77's head is officer 577
            Put2(g, NATION + 432, c.true2false_2byte_birthyear(278)) ' its castle is city 278
            Put2(g, MAN + 180 + 118, c.true2false_2byte_birthyear(77)) ' officer 578's old clan: 77
            g.Write(CITY + 1648 * 1 + 8, BitConverter.GetBytes(c.true2false_4byte_money(4321)))
            Ui.Run(Sub()
                       Dim f = Open()
                       f.全局信息ToolStripMenuItem.PerformClick()
                       Assert.Equal("1560", f.ListView1.Items(0).Text)
                       f.武将信息ToolStripMenuItem.PerformClick()
                       Assert.Equal(2016, f.ListView1.Items.Count)
                       Dim m = f.ListView1.Items(0)
                       Assert.Equal("577", m.Text)
                       Assert.Equal("Oda", m.SubItems(2).Text.TrimEnd(ChrW(0)))
                       Assert.Equal("88", m.SubItems(6).Text)
                       Assert.Equal("3", m.SubItems(4).Text)
                       Assert.Equal("2", m.SubItems(5).Text)
                       Assert.Equal("1", m.SubItems(20).Text)
                       Assert.Equal("321", m.SubItems(21).Text)
                       Assert.Equal("OdaNob", f.ListView1.Items(1).SubItems(34).Text)
                       f.势力信息ToolStripMenuItem.PerformClick()
                       Assert.Equal("OdaNob", f.ListView1.Items(0).SubItems(2).Text)
                       Assert.Equal("观音寺城", f.ListView1.Items(0).SubItems(12).Text)
                       f.城市信息ToolStripMenuItem.PerformClick()
                       Assert.Equal("观音寺城", f.ListView1.Items(1).SubItems(1).Text)
                       Assert.Equal("4321", f.ListView1.Items(1).SubItems(5).Text)

                       ' 全局修改: the year, staged by the dialog and applied by Timer1, then written.
                       f.全局信息ToolStripMenuItem.PerformClick()
                       f.ListView1.Items(0).Selected = True
                       f.全局修改ToolStripMenuItem.PerformClick()
                       Forms.Dialognobu11pk_general.TextBoxnowyear.Text = "-1"      ' no UInteger: the box keeps the year
                       Forms.Dialognobu11pk_general.TextBoxnowyear.Text = "1575"
                       Forms.Dialognobu11pk_general.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() f.a.writetype.general = 1))
                       Assert.Equal("1575", f.ListView1.Items(0).Text)
                       f.内存写入ToolStripMenuItem.PerformClick()
                   End Sub)
            Assert.Equal(c.true2false_2byte_nowyear(1575), Get2(g, GENERAL))
        End Using
    End Sub

    Private Function Get1(ByVal g As GameHost, ByVal addr As Long) As UInteger
        Return g.Read(addr, 1)(0)
    End Function
    ''' <summary>An ASCII name of n bytes, each byte through the table's one-byte codec.</summary>
    Private Sub PutName(ByVal g As GameHost, ByVal addr As Long, ByVal text As String, ByVal n As Integer, ByVal codec As Func(Of UInteger, UInteger))
        For j = 0 To n - 1
            Put1(g, addr + j, codec(If(j < text.Length, AscW(text(j)), 0)))
        Next
    End Sub

    <Fact>
    Public Sub ProcessPickerSavesGameTxtAsUtf16()
        Dim txt = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "res", "KOEI", "nobu11pk", "game.txt")
        Dim keep = File.ReadAllBytes(txt)
        Try
            Using g As New GameHost(GAME)
                Ui.Run(Sub()
                        game_choice = "nobu11pk"
                        Dim f = Forms.Formnobu11pk
                        f.Show()
                        f.游戏进程ToolStripMenuItem.PerformClick()
                        Dim d = Forms.Dialognobu11pk_progress
                        Assert.False(f.Enabled)
                        Assert.Contains(GAME, d.ComboBox1.Items.Cast(Of Object).Select(Function(x) CStr(x)))
                        d.ComboBox1.Text = "other.exe"
                        d.OK_Button.PerformClick()
                        Assert.True(f.Enabled)
                        Assert.Equal("other.exe", f.a.process_of_game)
                    End Sub)
            End Using
            Dim b = File.ReadAllBytes(txt)
            Assert.Equal(New Byte() {&HFF, &HFE}, b.Take(2).ToArray())
            Assert.Equal("other.exe", File.ReadAllText(txt))
        Finally
            File.WriteAllBytes(txt, keep)
        End Try
    End Sub

    <Fact>
    Public Sub NewOfficerFileOpensListsAndSaves()
        Dim src = Path.Combine(Path.GetTempPath(), "nobu11pk-" & Guid.NewGuid().ToString("N") & ".11Q")
        Dim dst = src & ".out.11Q"
        Dim b(268861) As Byte
        Const R As Integer = 283 ' record 1
        b(&H20 + R) = 1
        b(&H40 + R) = AscW("A"c) : b(&H41 + R) = AscW("b"c)
        b(&H5A + R) = AscW("C"c) : b(&H5B + R) = AscW("d"c)
        b(&H118 + R) = 77
        b(&H10A + R) = &H1E : b(&H10B + R) = 6
        b(&H11F + R) = &HB2
        b(&H126 + R) = 9
        File.WriteAllBytes(src, b)
        Try
            Ui.Run(Sub()
                    game_choice = "nobu11pk"
                    Dim f = Forms.Formnobu11pk
                    f.Show()
                    File.WriteAllBytes(dst, b.Take(268861).ToArray())           ' one byte short
                    Ui.ChooseFile(dst)
                    f.打开新武将存档ToolStripMenuItem.PerformClick()
                    Assert.False(f.保存新武将存档ToolStripMenuItem.Enabled)
                    Ui.ChooseFile(src)
                    f.打开新武将存档ToolStripMenuItem.PerformClick()
                    Assert.Equal(950, f.ListView1.Items.Count)
                    Dim row = f.ListView1.Items(1)
                    Assert.Equal("AbCd", row.SubItems(1).Text)
                    Assert.Equal("登场", row.SubItems(2).Text)
                    Assert.Equal("77", row.SubItems(3).Text)
                    Assert.Equal("1566", row.SubItems(8).Text)
                    Assert.Equal("观音寺城", row.SubItems(17).Text)
                    Assert.Equal("9", row.SubItems(18).Text)
                    Assert.True(f.保存新武将存档ToolStripMenuItem.Enabled)
                    Ui.ChooseFile(dst)
                    f.保存新武将存档ToolStripMenuItem.PerformClick()
                End Sub)
            Assert.Equal(b, File.ReadAllBytes(dst))
        Finally
            File.Delete(src)
            File.Delete(dst)
        End Try
    End Sub

    <Fact>
    Public Sub NewOfficerEditIsSaved()
        Dim src = Path.Combine(Path.GetTempPath(), "nobu11pk-" & Guid.NewGuid().ToString("N") & ".11Q")
        Dim b(268861) As Byte
        b(&H5A + 283) = AscW("C"c) : b(&H5B + 283) = AscW("d"c)
        b(&H11F + 283) = &HB2                                     ' record 1's city: 178
        File.WriteAllBytes(src, b)
        Try
            Ui.Run(Sub()
                       game_choice = "nobu11pk"
                       Dim f = Forms.Formnobu11pk
                       f.Show()
                       Ui.ChooseFile(src)
                       f.打开新武将存档ToolStripMenuItem.PerformClick()
                       f.ListView1.Items(1).Selected = True
                       f.新武将修改ToolStripMenuItem.PerformClick()
                       SetGrid(Forms.Dialognobu11pk_save_newmen.PropertyGrid1, "04 名", "Xy")
                       SetGrid(Forms.Dialognobu11pk_save_newmen.PropertyGrid1, "12 政治", 90UI)
                       Forms.Dialognobu11pk_save_newmen.ComboBoxbelongtocity.SelectedIndex = 100 ' no city: 65535
                       Forms.Dialognobu11pk_save_newmen.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() f.a.writetype.save_newmen = 1))
                       Assert.True(f.Enabled)
                       Assert.Equal("XyCd", f.ListView1.Items(1).SubItems(1).Text)
                       Assert.Equal("90", f.ListView1.Items(1).SubItems(3).Text)
                       Assert.Equal("", f.ListView1.Items(1).SubItems(17).Text)
                       Ui.ChooseFile(src)
                       f.保存新武将存档ToolStripMenuItem.PerformClick()
                   End Sub)
            Dim saved = File.ReadAllBytes(src)
            b(&H40 + 283) = AscW("X"c) : b(&H41 + 283) = AscW("y"c)
            b(&H118 + 283) = 90
            b(&H11F + 283) = &HFF : b(&H120 + 283) = &HFF
            Assert.Equal(b, saved)
        Finally
            File.Delete(src)
        End Try
    End Sub

    <Fact>
    Public Sub OtherListsShowTheirRecordsSortAndSelectAll()
        Using g As New GameHost(GAME)
            PutMan(g, 0, "Oda", "Nob")
            PutName(g, TREASURE + 4, "Sword", 12, AddressOf c.true2false_1byte_treasure)
            Put1(g, TREASURE + 54, c.true2false_1byte_treasure(5))
            Put1(g, TREASURE + 100 + 54, c.true2false_1byte_treasure(2))
            Put2(g, TREASURE + 60, c.true2false_2byte_treasure(577))
            PutName(g, TITLE + 2, "Lord", 14, AddressOf c.true2false_1byte_officialtitle)
            PutName(g, RANK + 2, "Kanrei", 12, AddressOf c.true2false_1byte_militaryrank)
            PutName(g, BYNAME + 17, "Tiger", 16, AddressOf c.true2false_1byte_byname)
            PutName(g, BUILDING + 4, "Keep", 10, AddressOf c.true2false_1byte_building)
            Ui.Run(Sub()
                    Dim f = Open()
                    f.家宝信息ToolStripMenuItem.PerformClick()
                    Assert.Equal(630, f.ListView1.Items.Count)
                    Assert.Equal("Sword", f.ListView1.Items(0).SubItems(1).Text.TrimEnd(ChrW(0)))
                    Assert.Equal("OdaNob", f.ListView1.Items(0).SubItems(7).Text)
                    Raise(f.ListView1, "OnColumnClick", New ColumnClickEventArgs(2))
                    Assert.Equal("2", f.ListView1.Items(0).Text)
                    Assert.Equal("1", f.ListView1.Items(1).Text)
                    f.全选ToolStripMenuItem.PerformClick()
                    Assert.Equal(630, f.ListView1.SelectedItems.Count)
                    f.官位信息ToolStripMenuItem.PerformClick()
                    Assert.Equal("Lord", f.ListView1.Items(0).SubItems(1).Text.TrimEnd(ChrW(0)))
                    f.役职信息ToolStripMenuItem.PerformClick()
                    Assert.Equal("Kanrei", f.ListView1.Items(0).SubItems(1).Text.TrimEnd(ChrW(0)))
                    f.异名信息ToolStripMenuItem.PerformClick()
                    Assert.Equal("Tiger", f.ListView1.Items(1).SubItems(1).Text.TrimEnd(ChrW(0)))
                    f.建筑信息ToolStripMenuItem.PerformClick()
                    Assert.Equal("Keep", f.ListView1.Items(0).SubItems(1).Text.TrimEnd(ChrW(0)))
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub LanguageMenuSetsAndTicksTheLanguage()
        Ui.Run(Sub()
                game_choice = "nobu11pk"
                Dim f = Forms.Formnobu11pk
                f.Show()
                f.繁体中文BIG5ToolStripMenuItem.PerformClick()
                Assert.Equal("chinese-big5", f.a.language)
                f.简体中文GBKToolStripMenuItem.PerformClick()
                Assert.Equal("chinese-gbk", f.a.language)
                f.a.language = "chinese-big5"
                Raise(f.语言选择ToolStripMenuItem, "OnMouseEnter", EventArgs.Empty)
                Assert.True(f.繁体中文BIG5ToolStripMenuItem.Checked)
                Assert.False(f.简体中文GBKToolStripMenuItem.Checked)
            End Sub)
    End Sub


    ''' <summary>Runs a right-click edit: Timer1 applies it, then 内存写入 writes it.</summary>
    Private Sub Apply(ByVal f As Formnobu11pk, ByVal ok As Button, ByVal done As Func(Of Boolean))
        ok.PerformClick()
        Assert.True(Ui.WaitFor(done))
        Assert.True(f.Enabled)
        f.内存写入ToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub ClanEditShowsMarriageAndWritesTheHead()
        Using g As New GameHost(GAME)
            PutMan(g, 1, "Ima", "Yos")
            Put1(g, NATION + 11 + 4 * 1, 5)                         ' clan 77's marriage entry for clan 78
            Ui.Run(Sub()
                    Dim f = Open()
                    f.势力信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(0).Selected = True
                    f.势力修改ToolStripMenuItem.PerformClick()
                    Dim d = Forms.Dialognobu11pk_nation
                    d.TabControl1.SelectedTab = CType(d.ListView1.Parent, TabPage)
                    d.ListView1.SelectedItems.Clear()
                    Raise(d.ListView1, "OnColumnClick", New ColumnClickEventArgs(4))    ' sorted by marriage, clan 78 leaves row 1
                    d.ListView1.Items.Cast(Of ListViewItem).First(Function(r) r.Text = "78").Selected = True
                    Assert.Equal("5", d.TextBoxmarriage.Text)
                    d.ComboBoxhost.SelectedIndex = 1                      ' officer 578
                    Apply(f, d.OK_Button, Function() f.a.writetype.nation = 1)
                    Assert.Equal("ImaYos", f.ListView1.Items(0).SubItems(2).Text)
                    Assert.Equal(c.true2false_2byte_birthyear(578), Get2(g, NATION + 6))
                    ' A new read drops an unwritten edit: the clans are not written over the game's later change.
                    f.势力修改ToolStripMenuItem.PerformClick()
                    Forms.Dialognobu11pk_nation.OK_Button.PerformClick()
                    Assert.True(Ui.WaitFor(Function() f.a.writetype.nation = 1))
                    f.内存读取ToolStripMenuItem.PerformClick()
                    Put2(g, NATION + 6, c.true2false_2byte_birthyear(579))
                    f.内存写入ToolStripMenuItem.PerformClick()
                End Sub)
            Assert.Equal(c.true2false_2byte_birthyear(579), Get2(g, NATION + 6))
            Assert.Equal(5UI, Get1(g, NATION + 11 + 4 * 1))
        End Using
    End Sub

    <Fact>
    Public Sub CityEditWritesMoneyAndRenamesTheCityInTheList()
        Using g As New GameHost(GAME)
            Ui.Run(Sub()
                    Dim f = Open()
                    f.城市信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(2).Selected = True
                    f.城市修改ToolStripMenuItem.PerformClick()
                    SetGrid(Forms.Dialognobu11pk_city.PropertyGrid1, "00 钱", 999UI)
                    SetGrid(Forms.Dialognobu11pk_city.PropertyGrid1, "00 城名", "Edo")
                    Apply(f, Forms.Dialognobu11pk_city.OK_Button, Function() f.a.writetype.city = 1)
                    Assert.Equal("999", f.ListView1.Items(2).SubItems(5).Text)
                    Assert.Equal("Edo", f.ListView1.Items(2).SubItems(1).Text)
                    f.ListView1.SelectedItems.Clear()
                    f.城市修改ToolStripMenuItem.PerformClick()
                    Assert.True(f.Enabled)                              ' no city selected: no dialog on the last selection
                End Sub)
            Assert.Equal(c.true2false_4byte_money(999), g.ReadUInt32(CITY + 1648 * 2 + 8))
        End Using
    End Sub

    <Fact>
    Public Sub OfficerEditWritesJusticeBeliefPortraitAndShowsTheOldClan()
        Using g As New GameHost(GAME)
            PutMan(g, 0, "Oda", "Nob")
            Put2(g, NATION + 6, c.true2false_2byte_birthyear(577))
            Ui.Run(Sub()
                    Dim f = Open()
                    f.武将信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(3).Selected = True
                    f.武将修改ToolStripMenuItem.PerformClick()
                    Dim d = Forms.Dialognobu11pk_man
                    SetGrid(d.PropertyGrid1, "14 情义", 9UI)
                    SetGrid(d.PropertyGrid1, "04 信仰", 2UI)
                    SetGrid(d.PropertyGrid1, "17 头像代号", 500UI)
                    d.ComboBoxgangupnation.SelectedIndex = 0              ' clan 77
                    d.ComboBoxbelongtonation.SelectedIndex = 1            ' clan 78, whose head is no officer
                    Apply(f, d.OK_Button, Function() f.a.writetype.man = 1)
                    Dim row = f.ListView1.Items(3)
                    Assert.Equal("9", row.SubItems(16).Text)
                    Assert.Equal("OdaNob", row.SubItems(34).Text)
                    Assert.Equal("", row.SubItems(30).Text)
                End Sub)
            Dim r As Long = MAN + 180 * 3
            Assert.Equal(c.true2false_1byte_man(9), Get1(g, r + 67))
            Assert.Equal(c.true2false_1byte_man(2), Get1(g, r + 57))
            Assert.Equal(c.true2false_2byte_birthyear(500), Get2(g, r + 88))
            Assert.Equal(c.true2false_2byte_birthyear(77), Get2(g, r + 118))
        End Using
    End Sub

    <Fact>
    Public Sub HeirloomEditWritesNameKindAndHolder()
        Using g As New GameHost(GAME)
            PutMan(g, 0, "Oda", "Nob")
            Ui.Run(Sub()
                    Dim f = Open()
                    f.家宝信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(4).Selected = True
                    f.家宝修改ToolStripMenuItem.PerformClick()
                    Dim d = Forms.Dialognobu11pk_treasure
                    SetGrid(d.PropertyGrid1, "00 种类", 7UI)
                    SetGrid(d.PropertyGrid1, "01 家宝", "Sword")
                    d.ComboBoxhold.SelectedIndex = 100                    ' officer 577
                    Apply(f, d.OK_Button, Function() f.a.writetype.treasure = 1)
                    Assert.Equal("7", f.ListView1.Items(4).SubItems(2).Text)
                    Assert.Equal("OdaNob", f.ListView1.Items(4).SubItems(7).Text)
                End Sub)
            Assert.Equal(c.true2false_1byte_treasure(7), Get1(g, TREASURE + 400 + 54))
            Assert.Equal(c.true2false_2byte_treasure(577), Get2(g, TREASURE + 400 + 60))
            Assert.Equal(c.true2false_1byte_treasure(0), Get1(g, TREASURE + 400 + 4 + 5))  ' the pad after "Sword"
        End Using
    End Sub

    <Fact>
    Public Sub TitleRankAndNicknameEditsAreWritten()
        Using g As New GameHost(GAME)
            Ui.Run(Sub()
                    Dim f = Open()
                    f.官位信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(1).Selected = True
                    f.官位修改ToolStripMenuItem.PerformClick()
                    SetGrid(Forms.Dialognobu11pk_officialtitle.PropertyGrid1, "01 官位", "ABCDEFGHIJKLM")
                    Apply(f, Forms.Dialognobu11pk_officialtitle.OK_Button, Function() f.a.writetype.officialtitle = 1)
                    f.役职信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(2).Selected = True
                    f.役职修改ToolStripMenuItem.PerformClick()
                    SetGrid(Forms.Dialognobu11pk_militaryrank.PropertyGrid1, "00 等级", 3UI)
                    Apply(f, Forms.Dialognobu11pk_militaryrank.OK_Button, Function() f.a.writetype.militaryrank = 1)
                    Assert.Equal("3", f.ListView1.Items(2).SubItems(2).Text)
                    f.异名信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(3).Selected = True
                    f.异名修改ToolStripMenuItem.PerformClick()
                    Forms.Dialognobu11pk_byname.TextBoxbyname.Text = "Fox"
                    Apply(f, Forms.Dialognobu11pk_byname.OK_Button, Function() f.a.writetype.byname = 1)
                    Assert.Equal("Fox", f.ListView1.Items(3).SubItems(1).Text)
                End Sub)
            ' All 14 bytes of the title name: the 13th letter lands at byte 12.
            Assert.Equal(c.true2false_1byte_officialtitle(AscW("M"c)), Get1(g, TITLE + 56 + 2 + 12))
            Assert.Equal(c.true2false_1byte_officialtitle(0), Get1(g, TITLE + 56 + 2 + 13))  ' the pad
            Assert.Equal(c.true2false_1byte_militaryrank(3), Get1(g, RANK + 48 * 2 + 38))
            Assert.Equal(c.true2false_1byte_byname(AscW("F"c)), Get1(g, BYNAME + 17 * 3))
        End Using
    End Sub

    <Fact>
    Public Sub BuildingEditWritesSolidity()
        Using g As New GameHost(GAME)
            Ui.Run(Sub()
                    Dim f = Open()
                    f.建筑信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(5).Selected = True
                    f.建筑修改ToolStripMenuItem.PerformClick()
                    SetGrid(Forms.Dialognobu11pk_building.PropertyGrid1, "02 耐久", 50UI)
                    Apply(f, Forms.Dialognobu11pk_building.OK_Button, Function() f.a.writetype.building = 1)
                    Assert.Equal("50", f.ListView1.Items(5).SubItems(3).Text)
                End Sub)
            Assert.Equal(c.true2false_1byte_building(50), Get1(g, BUILDING + 28 * 5 + 22))
        End Using
    End Sub

    <Fact>
    Public Sub OtherMenuSkillsMoraleCityCommandsAndPatchWindow()
        Const ALLTEJI As Long = MAN + 135, MORALE As Long = 22061176
        Using g As New GameHost(GAME)
            Put1(g, CITY + 28, c.true2false_1byte_command(5))
            Ui.Run(Sub()
                    game_choice = "nobu11pk"
                    Forms.Formnobu11pk.Show()
                    Dim f = Forms.Formnobu11pk
                    Raise(f.其他ToolStripMenuItem, "OnMouseEnter", EventArgs.Empty)
                    Assert.False(f.内存补丁ToolStripMenuItem.Enabled)
                    Open()
                    Raise(f.其他ToolStripMenuItem, "OnMouseEnter", EventArgs.Empty)
                    Assert.True(f.城市指令不减ToolStripMenuItem.Enabled)
                    Assert.True(f.内存补丁ToolStripMenuItem.Enabled)
                    f.武将信息ToolStripMenuItem.PerformClick()
                    f.ListView1.Items(1).Selected = True
                    f.全特技ToolStripMenuItem.PerformClick()
                    f.攻方最大ToolStripMenuItem.PerformClick()
                    f.守方最大ToolStripMenuItem.PerformClick()
                    f.Timercommand.Interval = 50
                    ' F3 (hotkey 2) only flips the check; the timer, running since the read, tests it.
                    Dim f3 = Message.Create(f.Handle, &H312, New IntPtr(2), New IntPtr(&H720000))
                    f.GetType().GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f3})
                    Assert.True(f.城市指令不减ToolStripMenuItem.Checked)
                    Put1(g, CITY + 28, c.true2false_1byte_command(2))
                    Assert.True(Ui.WaitFor(Function() Get1(g, CITY + 28) = c.true2false_1byte_command(5)))
                    Put1(g, CITY + 28, c.true2false_1byte_command(8))
                    Assert.True(Ui.WaitFor(Function() f.a.city(0).command = 8))
                    f.内存补丁ToolStripMenuItem.PerformClick()
                    Assert.Contains(Application.OpenForms.Cast(Of Form), Function(x) x.Name = "Formnobu11pk_patch" AndAlso x.Visible)
                End Sub)
            Assert.Equal(New Byte() {&HFF, &HFF, 7, 0}, g.Read(ALLTEJI + 180, 4))
            Assert.Equal(100UI, g.ReadUInt32(MORALE))
            Assert.Equal(100UI, g.ReadUInt32(MORALE + 4))
        End Using
    End Sub

End Class
