' Formpes (KONAMI memory editor) driven through its menus against the stand-in game.
Imports System.Text

Public Class PesTests
    Private Shared ReadOnly Property F As bellera.My.MyProject.MyForms
        Get
            Return bellera.My.MyProject.Forms
        End Get
    End Property

    ' pes6 addresses as Formpes.Memory.vb reads them.
    Const NAMES As Integer = &H2000000, ABILITY As Integer = &H3000000
    Const MONEY As Integer = 63761820, MEMBER As Integer = 63762252, WHOLE As Integer = 6878995, MLDATE As Integer = 63584820
    ' pes2008 v1.0: the club block found at BASEPTR, the player records at OLDMAN.
    Const BASEPTR As Integer = &H1000000, OLDMAN As Integer = &H4000000

    ''' <summary>A pes6 game: player 0 "Tester" (attack 70), club 0 "ABC" with money 123456 and
    ''' player 0 in member slot 0 (wage 300), whole training 40, league date bytes &amp;H11 &amp;H10.</summary>
    Private Shared Function Pes6() As GameHost
        Dim g As New GameHost("pes6.exe")
        g.WriteUInt32(18030584, NAMES)
        g.WriteUInt32(17005400, ABILITY)
        g.Write(NAMES + 18848 + 4104, Encoding.Unicode.GetBytes("Tester"))
        g.Write(ABILITY + 74, {70})
        g.WriteUInt32(MONEY, 123456)
        g.Write(MONEY + 26, Encoding.ASCII.GetBytes("ABC"))
        g.Write(MEMBER, {1, 0})
        g.Write(MEMBER + 18, BitConverter.GetBytes(CUShort(300)))
        g.Write(WHOLE, {40})
        g.Write(MLDATE - 1, {&H11, &H10})
        Return g
    End Function

    ''' <summary>A pes2008 v1.0 game: player 0 (id 1) "Star Uno", back name "UNO" at +54.</summary>
    Private Shared Function Pes2008() As GameHost
        Dim g As New GameHost("PES2008.exe")
        g.Write(19082274, {0, 1})
        g.WriteUInt32(BASEPTR + 27516, 50462976)
        g.WriteUInt32(BASEPTR + 27520, 117835012)
        g.WriteUInt32(19209580, OLDMAN)
        g.WriteUInt32(OLDMAN + 4, 1)
        g.Write(OLDMAN + 8, Encoding.UTF8.GetBytes("Star Uno"))
        g.Write(OLDMAN + 54, Encoding.UTF8.GetBytes("UNO"))
        Return g
    End Function

    Private Shared Sub Read(ByVal game As String)
        game_choice = game
        F.Formpes.Show()
        F.Formpes.内存读取ToolStripMenuItem.PerformClick()
        Assert.True(F.Formpes.a.readpes)
    End Sub

    Private Shared Sub Select0(ByVal grid As DataGridView)
        grid.ClearSelection()
        grid.Rows(0).Selected = True
    End Sub

    Private Shared Sub WriteMemory()
        F.Formpes.文件ToolStripMenuItem.PerformClick()
        F.Formpes.内存写入ToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub ReadShowsClubsAndPlayersFromGameMemory()
        Using g = Pes6()
            Ui.Run(Sub()
                       Read("pes6")
                       F.Formpes.文件ToolStripMenuItem.PerformClick()
                       Assert.True(F.Formpes.内存写入ToolStripMenuItem.Enabled)
                       F.Formpes.球队信息ToolStripMenuItem.PerformClick()
                       Assert.Equal("ABC", F.Formpes.DataGridViewpes.Item(2, 0).Value)
                       Assert.Equal(123456UI, F.Formpes.DataGridViewpes.Item(3, 0).Value)
                       F.Formpes.ML能力ToolStripMenuItem.PerformClick()
                       Assert.Equal("Tester", F.formpesman.DataGridViewpesman.Item(1, 0).Value)
                       Assert.Equal(70UI, F.formpesman.DataGridViewpesman.Item(4, 0).Value)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ClubEditIsStagedInTheListAndWrittenBack()
        Using g = Pes6()
            Ui.Run(Sub()
                       Read("pes6")
                       F.Formpes.球队信息ToolStripMenuItem.PerformClick()
                       Select0(F.Formpes.DataGridViewpes)
                       F.Formpes.球队修改ToolStripMenuItem.PerformClick()
                       Assert.Equal("123456", F.Dialogclub.TextBoxmlmoney.Text)
                       F.Dialogclub.TextBoxmlmoney.Text = "999"
                       F.Dialogclub.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() F.Formpes.a.writetype.club = 1))
                       Assert.Equal(999UI, F.Formpes.DataGridViewpes.Item(3, 0).Value)
                       WriteMemory()
                   End Sub)
            Assert.Equal(999UI, g.ReadUInt32(MONEY))
            Assert.Equal(0UI, g.ReadUInt32(MONEY + 1236))
        End Using
    End Sub

    <Fact>
    Public Sub MemberEditIsStagedInTheListAndWrittenBack()
        Using g = Pes6()
            Ui.Run(Sub()
                       Read("pes6")
                       F.Formpes.球队信息ToolStripMenuItem.PerformClick()
                       Select0(F.Formpes.DataGridViewpes)
                       F.Formpes.成员信息ToolStripMenuItem.PerformClick()
                       Assert.Equal("Tester", F.Formpes.DataGridViewpes.Item(1, 0).Value)
                       Assert.Equal(300UI, F.Formpes.DataGridViewpes.Item(7, 0).Value)
                       Select0(F.Formpes.DataGridViewpes)
                       F.Formpes.成员修改ToolStripMenuItem.PerformClick()
                       F.Dialogclub_member.TextBoxwage.Text = "500"
                       F.Dialogclub_member.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() F.Formpes.a.writetype.club_member = 1))
                       Assert.Equal(500UI, F.Formpes.DataGridViewpes.Item(7, 0).Value)
                       WriteMemory()
                   End Sub)
            Assert.Equal(500, BitConverter.ToUInt16(g.Read(MEMBER + 18, 2), 0))
            Assert.Equal(1, BitConverter.ToUInt16(g.Read(MEMBER, 2), 0))
        End Using
    End Sub

    <Fact>
    Public Sub ProcessDialogListsProcessesAndStoresTheChoiceInGameTxt()
        Dim txt = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "res", "KONAMI", "we2007", "game.txt")
        Dim shipped = File.ReadAllBytes(txt)
        Try
            Using g As New GameHost("we-other.exe")
                Ui.Run(Sub()
                           game_choice = "we2007"
                           F.Formpes.Show()
                           F.Formpes.游戏进程ToolStripMenuItem.PerformClick()
                           Assert.Equal("we2007.exe", F.Dialogprocessofgame.ComboBox1.Text)
                           Assert.Contains("we-other.exe", F.Dialogprocessofgame.ComboBox1.Items.Cast(Of String))
                           F.Dialogprocessofgame.ComboBox1.Text = "we-other.exe"
                           F.Dialogprocessofgame.OK_Button.PerformClick()
                       End Sub)
            End Using
            Assert.Equal(New Byte() {&HFF, &HFE}.Concat(Encoding.Unicode.GetBytes("we-other.exe")).ToArray(), File.ReadAllBytes(txt))
        Finally
            File.WriteAllBytes(txt, shipped)
        End Try
    End Sub

    <Fact>
    Public Sub MLAbilityEditedInDialogpesmanIsWrittenBack()
        Using g = Pes6()
            Ui.Run(Sub()
                       Read("pes6")
                       F.Formpes.转到ML能力ToolStripMenuItem.PerformClick()
                       Select0(F.formpesman.DataGridViewpesman)
                       F.formpesman.ML能力修改ToolStripMenuItem.PerformClick()
                       Assert.Equal("70", F.Dialogpesman.TextBoxattack.Text)
                       Assert.False(F.Formpes.a.man_attack_b)
                       F.Dialogpesman.TextBoxattack.Text = "100"
                       F.Dialogpesman.TextBoxmentality.Text = "90"
                       F.Dialogpesman.CheckedListBoxspecialability.SelectedIndex = 0
                       F.Dialogpesman.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() F.Formpes.a.writetype.pesman = 1))
                       Assert.Equal(100UI, F.formpesman.DataGridViewpesman.Item(4, 0).Value)
                       Assert.Equal(90UI, F.formpesman.DataGridViewpesman.Item(28, 0).Value)
                       F.formpesman.Close()
                       WriteMemory()
                   End Sub)
            Assert.Equal(New Byte() {100}, g.Read(ABILITY + 74, 1))
            Assert.Equal(New Byte() {90}, g.Read(ABILITY + 98, 1))
        End Using
    End Sub

    <Fact>
    Public Sub MLAbilityExportedIsImportedIntoTheGame()
        Dim res = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "res", "KONAMI", "pes6", "MLability.res")
        Try
            Using g = Pes6()
                Ui.Run(Sub()
                           Read("pes6")
                           F.Formpes.ML能力ToolStripMenuItem.PerformClick()
                           Select0(F.formpesman.DataGridViewpesman)
                           F.formpesman.导出ML能力ToolStripMenuItem.PerformClick()
                           F.formpesman.Close()
                           Dim record = File.ReadAllBytes(res)
                           Assert.Equal(New Byte() {1, 0, 70}, record.Take(3).ToArray())
                           g.Write(ABILITY + 74, {0})
                           F.Formpes.导入ML能力ToolStripMenuItem.PerformClick()
                       End Sub)
                Assert.Equal(New Byte() {70}, g.Read(ABILITY + 74, 1))
            End Using
        Finally
            File.WriteAllBytes(res, {})
        End Try
    End Sub

    <Fact>
    Public Sub TrainingUsesEachGamesDateAndOtherSettingsAreWrittenBack()
        Using g = Pes6()
            Ui.Run(Sub()
                       Read("pes6")
                       F.Formpes.进入训练ToolStripMenuItem.PerformClick()
                       Assert.Equal(New Byte() {&H25, &H26}, g.Read(MLDATE - 1, 2))
                       F.Formpes.进入训练ToolStripMenuItem.PerformClick()
                       Assert.Equal(New Byte() {&H11, &H10}, g.Read(MLDATE - 1, 2))
                       F.Formpes.其它ToolStripMenuItem.PerformClick()
                       Assert.Equal("40", F.Dialogother.TextBoxwholetraining.Text)
                       F.Dialogother.TextBoxwholetraining.Text = "77"
                       F.Dialogother.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() F.Formpes.a.writetype.rude = 1))
                       WriteMemory()
                   End Sub)
            Assert.Equal(New Byte() {77}, g.Read(WHOLE, 1))
        End Using
    End Sub

    <Fact>
    Public Sub Pes2008PlayerEditKeepsOneBasedCombosAndNewClubMoneyIsSet()
        Using g As New GameHost("PES2008.exe")
            g.Write(19082274, {0, 1})
            g.WriteUInt32(BASEPTR + 27516, 50462976)
            g.WriteUInt32(BASEPTR + 27520, 117835012)
            g.WriteUInt32(19209580, OLDMAN)
            g.WriteUInt32(OLDMAN + 4, 1)
            g.Write(OLDMAN + 8, Encoding.UTF8.GetBytes("Star"))
            g.Write(OLDMAN + 78, {70})
            Ui.Run(Sub()
                       Read("pes2008 v1.0")
                       F.Formpes.ML能力ToolStripMenuItem.PerformClick()
                       Select0(F.formpesman.DataGridViewpesman)
                       F.formpesman.ML能力修改ToolStripMenuItem.PerformClick()
                       Dim d = F.Dialogpesman2008
                       Assert.Equal("70", d.TextBoxattack.Text)
                       d.ButtonML127.PerformClick()
                       Assert.Equal("127", d.TextBoxattack.Text)
                       Assert.Equal(12, d.CheckedListBoxposition.CheckedItems.Count)
                       d.全部取消ToolStripMenuItem.PerformClick()
                       Assert.Equal(0, d.CheckedListBoxposition.CheckedItems.Count)
                       d.TextBoxman.Text = "Nova"
                       d.ComboBoxfitness.SelectedIndex = 7
                       d.ComboBoxwfaccuracy.SelectedIndex = 7
                       d.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() F.Formpes.a.writetype.pesman = 1))
                       F.formpesman.Close()
                       WriteMemory()
                       F.Formpes.ML新建球队初始资金ToolStripMenuItem.PerformClick()
                   End Sub)
            ' fitness 8 and weak-foot accuracy 8 pack to 7 * 8 + 7 in the low six bits.
            Assert.Equal(New Byte() {63}, g.Read(OLDMAN + 105, 1))
            Assert.Equal(New Byte() {127}, g.Read(OLDMAN + 78, 1))
            Assert.Equal(Encoding.UTF8.GetBytes("Nova").Concat({0}).ToArray(), g.Read(OLDMAN + 8, 5))
            Assert.Equal(&HFFFFFFUI, g.ReadUInt32(BASEPTR + &H2385C))
        End Using
    End Sub

    <Fact>
    Public Sub Pes2008ExeStadiumAndBallNamesAreEditedInThePropertyGrid()
        Dim exe = Path.Combine(Path.GetTempPath(), "bellera-" & Guid.NewGuid().ToString("N") & ".exe")
        Try
            ' 60 one-word stadium fields then filler words; 12 one-word ball names then filler.
            Using s As New FileStream(exe, FileMode.Create)
                s.SetLength(10006400)
                For i = 0 To 180
                    s.Position = 10005600 + 4 * i
                    s.Write(If(i < 60, Encoding.ASCII.GetBytes(String.Format("S{0:00}", i)).Concat({0}).ToArray(), {1, 1, 1, 1}), 0, 4)
                Next
                For i = 0 To 52
                    s.Position = 9523608 + 4 * i
                    s.Write(If(i < 12, Encoding.ASCII.GetBytes(String.Format("B{0:00}", i)).Concat({0}).ToArray(), {1, 1, 1, 1}), 0, 4)
                Next
            End Using
            Ui.Run(Sub()
                       game_choice = "pes2008 v1.0"
                       F.Formpes.Show()
                       Ui.ChooseFile(exe)
                       F.Formpes.打开PES2008EXEToolStripMenuItem.PerformClick()
                       Dim shown As Classpes = F.Formpes2008exe.PropertyGrid1.SelectedObject
                       shown.u1_clubhouse_id = Classpes.user1.B
                       Assert.Equal("S04", shown.u1_clubhouse_name.TrimEnd(ChrW(0)))
                       Assert.Equal("S07", shown.u1_clubhouse_city.TrimEnd(ChrW(0)))
                       shown.u1_football_id = Classpes.user2.C
                       Assert.Equal("B02", shown.u1_football_name.TrimEnd(ChrW(0)))
                       shown.u1_clubhouse_name = "T04"
                       shown.u1_football_name = "X"
                       shown.u1_clubhouse_city = "A北"                 ' 4 bytes in a 4-byte field: 北 does not fit whole
                       F.Formpes.保存PES2008EXEToolStripMenuItem.PerformClick()
                   End Sub)
            Dim saved = File.ReadAllBytes(exe)
            Assert.Equal("T04", Encoding.ASCII.GetString(saved, 10005600 + 16, 3))
            Assert.Equal(New Byte() {CByte(AscW("X")), 0, 0}, saved.Skip(9523608 + 8).Take(3).ToArray())
            Assert.Equal(New Byte() {CByte(AscW("A")), 0, 0}, saved.Skip(10005600 + 28).Take(3).ToArray())
        Finally
            File.Delete(exe)
        End Try
    End Sub

    <Fact>
    Public Sub LanguageSwitchesMenusAndHelpFilesShip()
        Ui.Run(Sub()
                   game_choice = "pes6"
                   F.Formpes.Show()
                   F.Formpes.EnglishToolStripMenuItem.PerformClick()
                   Assert.Equal("Read From Memory", F.Formpes.内存读取ToolStripMenuItem.Text)
                   F.Formpes.ChineseToolStripMenuItem.PerformClick()
                   Assert.Equal("内存读取", F.Formpes.内存读取ToolStripMenuItem.Text)
                   F.Formpes.语言选择ToolStripMenuItem.PerformClick()
                   Assert.True(F.Formpes.ChineseToolStripMenuItem.Checked)
               End Sub)
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        For Each game In {"pes6", "we2007", "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"}
            Assert.True(File.Exists(Path.Combine(root, "readme", "KONAMI", game, "readme.txt")), game)
        Next
        Assert.True(File.Exists(Path.Combine(root, "about.txt")) AndAlso File.Exists(Path.Combine(root, "history.txt")))
    End Sub

    <Fact>
    Public Sub ClosingTheEditorShowsTheMenuAgain()
        Using g = Pes6()
            Ui.Run(Sub()
                       Read("pes6")
                       F.Formpes.Close()
                       Assert.True(F.SplashScreen1.Visible)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub MLAbilityValueEditKeepsThePositionFlag()
        Using g = Pes6()
            g.Write(ABILITY + 75, {&HBC})
            Ui.Run(Sub()
                       Read("pes6")
                       F.Formpes.ML能力ToolStripMenuItem.PerformClick()
                       Select0(F.formpesman.DataGridViewpesman)
                       F.formpesman.ML能力修改ToolStripMenuItem.PerformClick()
                       Assert.True(F.Dialogpesman.CheckedListBoxposition.GetItemChecked(1))
                       F.Dialogpesman.TextBoxdefence.Text = "65"
                       F.Dialogpesman.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() F.Formpes.a.writetype.pesman = 1))
                       F.formpesman.Close()
                       WriteMemory()
                   End Sub)
            Assert.Equal(New Byte() {&HC1}, g.Read(ABILITY + 75, 1))
        End Using
    End Sub

    ' The flagged defence byte is the pes2008 case of the test above.
    <Fact>
    Public Sub Pes2008WeakFootFrequencyEditAndFlaggedValueEditAreWritten()
        Using g = Pes2008()
            g.Write(OLDMAN + 79, {&HBC})
            g.Write(OLDMAN + 104, {145})
            Ui.Run(Sub()
                       Read("pes2008 v1.0")
                       F.Formpes.ML能力ToolStripMenuItem.PerformClick()
                       Select0(F.formpesman.DataGridViewpesman)
                       F.formpesman.ML能力修改ToolStripMenuItem.PerformClick()
                       F.Dialogpesman2008.TextBoxdefence.Text = "65"
                       F.Dialogpesman2008.ComboBoxwffrequency.SelectedIndex = 4
                       F.Dialogpesman2008.ComboBoxconsistancy.SelectedIndex = 0
                       F.Dialogpesman2008.OK_Button.PerformClick()
                       Assert.True(Ui.WaitFor(Function() F.Formpes.a.writetype.pesman = 1))
                       Assert.Equal(5UI, F.formpesman.DataGridViewpesman.Item(32, 0).Value)
                       F.formpesman.Close()
                       WriteMemory()
                   End Sub)
            Assert.Equal(New Byte() {&HC1}, g.Read(OLDMAN + 79, 1))
            Assert.Equal(New Byte() {33}, g.Read(OLDMAN + 104, 1))
        End Using
    End Sub

    <Fact>
    Public Sub Pes2008NameEndsAtItsFirstZero()
        Using g = Pes2008()
            Ui.Run(Sub()
                       Read("pes2008 v1.0")
                       F.Formpes.ML能力ToolStripMenuItem.PerformClick()
                       Assert.Equal("Star Uno", F.formpesman.DataGridViewpesman.Item(1, 0).Value)
                       Select0(F.formpesman.DataGridViewpesman)
                       F.formpesman.ML能力修改ToolStripMenuItem.PerformClick()
                       Assert.Equal("Star Uno", F.Dialogpesman2008.TextBoxman.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ReadOfAProcessNameNothingRunsFindsNoGame()
        Dim txt = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "res", "KONAMI", "pes6", "game.txt")
        Dim shipped = File.ReadAllBytes(txt)
        Try
            Using g = Pes6()
                Ui.Run(Sub()
                           Read("pes6")
                           F.Formpes.游戏进程ToolStripMenuItem.PerformClick()
                           F.Dialogprocessofgame.ComboBox1.Text = "nothing-runs.exe"
                           F.Dialogprocessofgame.OK_Button.PerformClick()
                           F.Formpes.内存读取ToolStripMenuItem.PerformClick()
                           Assert.False(F.Formpes.a.readpes)
                       End Sub)
            End Using
        Finally
            File.WriteAllBytes(txt, shipped)
        End Try
    End Sub
End Class
