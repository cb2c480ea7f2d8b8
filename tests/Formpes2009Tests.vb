Imports System.Text

Public Class Formpes2009Tests
    ' pes2009 memory: the block with the 00..07 signature at +16752 is startaddr_bl (S); the player
    ' table starts where a dword at P+44 holds P+32.
    Private Const S As Long = &H20000000
    Private Const P As Long = &H9000000

    Private Shared ReadOnly Property Formpes2009 As Formpes2009
        Get
            Return Global.bellera.My.MyProject.Forms.Formpes2009
        End Get
    End Property

    Private Shared ReadOnly Property Dialogprocessofpes2009 As Dialogprocessofpes2009
        Get
            Return Global.bellera.My.MyProject.Forms.Dialogprocessofpes2009
        End Get
    End Property

    ''' <summary>CRC-32 of b from start on, its own slot (start+8..start+11) taken as zero.</summary>
    Private Shared Function Crc(ByVal b As Byte(), ByVal start As Integer) As UInteger
        Dim c As UInteger = &HFFFFFFFFUI
        For i = start To b.Length - 1
            c = c Xor If(i >= start + 8 AndAlso i < start + 12, 0UI, CUInt(b(i)))
            For k = 1 To 8
                c = If((c And 1UI) <> 0, (c >> 1) Xor &HEDB88320UI, c >> 1)
            Next
        Next
        Return Not c
    End Function

    ''' <summary>pes2010 saves: both CRCs match the saved file, the one at 264 (from 256 on)
    ''' covering the one at 392 (from 384 on).</summary>
    Private Shared Sub AssertCrcs2010(ByVal o As Byte())
        Assert.Equal(Crc(o, 384), BitConverter.ToUInt32(o, 392))
        Assert.Equal(Crc(o, 256), BitConverter.ToUInt32(o, 264))
    End Sub

    ''' <summary>Ui.ChooseFile for the form's file dialogs, which open in the file's folder; Mono's
    ''' would open in the last folder any program used (often /tmp, crowded by the other tests) and
    ''' list it first.</summary>
    Friend Shared Sub Choose(ByVal file As String)
        For Each name In {"openfiledialog", "savefiledialog"}
            CType(GetType(Formpes2009).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Formpes2009), FileDialog).InitialDirectory = Path.GetDirectoryName(file)
        Next
        Ui.ChooseFile(file)
    End Sub

    Private Shared ReadOnly Property Dialogpes2009search_save As Dialogpes2009search_save
        Get
            Return Global.bellera.My.MyProject.Forms.Dialogpes2009search_save
        End Get
    End Property

    ''' <summary>A PES2009_EDIT01.bin: player 3 is id 1234 "Alpha" with attack 72, team 2 is
    ''' "Team B" with Alpha in its first roster slot.</summary>
    Private Shared Function Edit2009(ByVal dir As String) As String
        Dim b(1767420) As Byte
        BitConverter.GetBytes(1234UI).CopyTo(b, 288 + 3 * 216)
        Encoding.UTF8.GetBytes("Alpha").CopyTo(b, 338 + 3 * 216)
        b(406 + 3 * 216) = 200
        BitConverter.GetBytes(5US).CopyTo(b, 1568432 + 2 * 576)
        Encoding.UTF8.GetBytes("Team B").CopyTo(b, 1568504 + 2 * 576)
        BitConverter.GetBytes(1234UI).CopyTo(b, 1438848 + 2 * 128)
        Dim f = Path.Combine(dir, "PES2009_EDIT01.bin")
        File.WriteAllBytes(f, b)
        Return f
    End Function

    Private Shared Function TempDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "bellera-pes2009-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>A PES2010_EDIT.bin: player 0 is id 321 "Beta" (220-byte records from 416).</summary>
    Private Shared Function Edit2010(ByVal dir As String) As String
        Dim b(3163600) As Byte
        BitConverter.GetBytes(321UI).CopyTo(b, 416)
        Encoding.UTF8.GetBytes("Beta").CopyTo(b, 416 + 50)
        Dim f = Path.Combine(dir, "PES2010_EDIT.bin")
        File.WriteAllBytes(f, b)
        Return f
    End Function

    <Fact>
    Public Sub Load_sets_language_process_name_and_nations()
        Ui.Run(Sub()
                   game_choice = "pes2010"
                   Formpes2009.Show()
                   Assert.Equal("Chinese", Formpes2009.a.language)
                   Assert.Equal("PES2010.exe", Formpes2009.a.process_of_game)
                   Assert.Equal(132, Formpes2009.a.nation.Length)
                   Assert.Equal("Brazil", Formpes2009.a.nation(Formpes2009.a.nationid(58)).name_en)
                   Assert.Equal("巴西", Formpes2009.a.nation(Formpes2009.a.nationid(58)).name_cn)
               End Sub)
    End Sub

    <Fact>
    Public Sub Memory_read_gives_bl_player_clubs_and_members()
        Using g As New GameHost("PES2009.exe")
            g.Write(S + 16752, {0, 1, 2, 3, 4, 5, 6, 7})
            g.Write(S - 2359296 + 1400, Encoding.Unicode.GetBytes("Hero"))
            g.Write(S + 16428 + 86, {200, 10})           ' dribble accuracy 72 + AMF, dribble speed 10
            g.Write(S + 16676 + 576, Encoding.UTF8.GetBytes("Club A"))
            g.WriteUInt32(S - 3498992 + 1232, 12345)     ' club 1 money
            g.Write(S - 3498992 + 1232 + 108, {77, 0})   ' club 1, slot 0: player id 77
            g.WriteUInt32(P + 44, CUInt(P + 32))
            g.WriteUInt32(P + 32 + 24 + 216 * 5, 77)
            g.Write(P + 32 + 74 + 216 * 5, Encoding.UTF8.GetBytes("Zed"))
            Ui.Run(Sub()
                       game_choice = "pes2009"
                       Formpes2009.Show()
                       Formpes2009.内存读取ToolStripMenuItem.PerformClick()
                       Dim bl = Formpes2009.a.blman
                       Assert.Equal("Hero", bl.name.TrimEnd(ChrW(0)))
                       Assert.Equal(72UI, bl.dribble_accuracy)
                       Assert.Equal(1UI, bl.amf)
                       Assert.Equal(0UI, bl.wf)
                       Formpes2009.ML球队信息ToolStripMenuItem.PerformClick()
                       Assert.Equal(192, Formpes2009.ListView1.Items.Count)
                       Assert.Equal("Club A", Formpes2009.ListView1.Items(1).SubItems(1).Text.TrimEnd(ChrW(0)))
                       Assert.Equal("12345", Formpes2009.ListView1.Items(1).SubItems(2).Text)
                       Formpes2009.ListView1.Items(1).Selected = True
                       Formpes2009.成员修改ToolStripMenuItem.PerformClick()
                       Assert.Equal("77", Formpes2009.ListView2.Items(0).SubItems(1).Text)
                       Assert.Equal("Zed", Formpes2009.ListView2.Items(0).SubItems(2).Text.TrimEnd(ChrW(0)))
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Game_process_dialog_lists_processes_and_saves_game_txt()
        Dim gameTxt = Path.Combine(Path.GetDirectoryName(GetType(Formpes2009).Assembly.Location), "res", "KONAMI", "pes2009", "game.txt")
        Dim original = File.ReadAllBytes(gameTxt)
        Try
            Using g As New GameHost("PES2009b.exe")
                Ui.Run(Sub()
                           game_choice = "pes2009"
                           Formpes2009.Show()
                           Formpes2009.游戏进程ToolStripMenuItem.PerformClick()
                           Assert.Contains("PES2009b.exe", Dialogprocessofpes2009.ComboBox1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                           Dialogprocessofpes2009.ComboBox1.Text = "PES2009b.exe"
                           Dialogprocessofpes2009.OK_Button.PerformClick()
                           Assert.Equal("PES2009b.exe", Formpes2009.a.process_of_game)
                       End Sub)
            End Using
            Assert.Equal(New Byte() {&HFF, &HFE}.Concat(Encoding.Unicode.GetBytes("PES2009b.exe")), File.ReadAllBytes(gameTxt))
        Finally
            File.WriteAllBytes(gameTxt, original)
        End Try
    End Sub

    <Fact>
    Public Sub Edit_saves_open_and_save_with_their_crcs()
        Dim dir = TempDir()
        Dim in09 = Edit2009(dir)
        Dim in10 = Edit2010(dir)
        Ui.Run(Sub()
                   game_choice = "pes2009"
                   Formpes2009.Show()
                   Choose(in09)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Assert.Equal("Team B", Formpes2009.ListView1.Items(2).SubItems(2).Text.TrimEnd(ChrW(0)))
                   Assert.Equal(72UI, Formpes2009.a.man(3).attack)
                   Choose(Path.Combine(dir, "out09.bin"))
                   Formpes2009.保存edit存档ToolStripMenuItem.PerformClick()
               End Sub)
        Ui.Run(Sub()
                   game_choice = "pes2010"
                   Formpes2009.Show()
                   Choose(in10)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Assert.Equal("Beta", Formpes2009.a.man(0).name.TrimEnd(ChrW(0)))
                   Choose(Path.Combine(dir, "out10.bin"))
                   Formpes2009.保存edit存档ToolStripMenuItem.PerformClick()
               End Sub)
        Dim o = File.ReadAllBytes(Path.Combine(dir, "out09.bin"))
        Assert.Equal(1234UI, BitConverter.ToUInt32(o, 288 + 3 * 216))
        Assert.Equal(200, CInt(o(406 + 3 * 216)))
        Assert.Equal(Crc(o, 256), BitConverter.ToUInt32(o, 264))
        o = File.ReadAllBytes(Path.Combine(dir, "out10.bin"))
        AssertCrcs2010(o)
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub Bl_and_ml_saves_open_list_and_save()
        Dim dir = TempDir()
        Dim in10 = Edit2010(dir)
        Dim bl(4459000) As Byte
        Encoding.Unicode.GetBytes("Hero").CopyTo(bl, 1468056)
        Encoding.UTF8.GetBytes("Club C").CopyTo(bl, 3850238 + 1896 * 3)
        File.WriteAllBytes(Path.Combine(dir, "PES2010_BL01.bin"), bl)
        Dim ml(3431500) As Byte
        BitConverter.GetBytes(7US).CopyTo(ml, 355744 + 1896 * 2)
        Encoding.UTF8.GetBytes("ML Two").CopyTo(ml, 355746 + 1896 * 2)
        BitConverter.GetBytes(321UI).CopyTo(ml, 734944 + 296 * 8159)      ' the last member
        BitConverter.GetBytes(7US).CopyTo(ml, 734944 + 296 * 8159 + 4)
        File.WriteAllBytes(Path.Combine(dir, "PES2010_ML01.bin"), ml)
        Ui.Run(Sub()
                   game_choice = "pes2010"
                   Formpes2009.Show()
                   Choose(in10)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Choose(Path.Combine(dir, "PES2010_BL01.bin"))
                   Formpes2009.打开BL存档ToolStripMenuItem.PerformClick()
                   Assert.Equal("Hero", Formpes2009.a.blman.name.TrimEnd(ChrW(0)))
                   Assert.Equal("Club C", Formpes2009.ListView1.Items(3).SubItems(1).Text.TrimEnd(ChrW(0)))
                   Choose(Path.Combine(dir, "outbl.bin"))
                   Formpes2009.保存BL存档ToolStripMenuItem.PerformClick()
                   Choose(Path.Combine(dir, "PES2010_ML01.bin"))
                   Formpes2009.打开ML存档ToolStripMenuItem.PerformClick()
                   Assert.Equal("ML Two", Formpes2009.ListView1.Items(2).SubItems(2).Text.TrimEnd(ChrW(0)))
                   Formpes2009.ListView1.Items(2).Selected = True
                   Formpes2009.Edit1ToolStripMenuItem.PerformClick()
                   Assert.Equal(1, Formpes2009.ListView2.Items.Count)
                   Assert.Equal("Beta", Formpes2009.ListView2.Items(0).SubItems(1).Text.TrimEnd(ChrW(0)))
                   Choose(Path.Combine(dir, "outml.bin"))
                   Formpes2009.保存ML存档ToolStripMenuItem.PerformClick()
               End Sub)
        Dim o = File.ReadAllBytes(Path.Combine(dir, "outbl.bin"))
        Assert.Equal("Hero", Encoding.Unicode.GetString(o, 1468056, 8))
        AssertCrcs2010(o)
        o = File.ReadAllBytes(Path.Combine(dir, "outml.bin"))
        Assert.Equal(Crc(o, 384), BitConverter.ToUInt32(o, 392))
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub Export_and_import_carry_the_whole_player_block()
        Dim dir = TempDir()
        Dim in10 = Edit2010(dir)
        Dim b = File.ReadAllBytes(in10)
        b(416 + 1794760) = &H5A                          ' last byte of the last player
        File.WriteAllBytes(in10, b)
        Ui.Run(Sub()
                   game_choice = "pes2010"
                   Formpes2009.Show()
                   Choose(in10)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Choose(Path.Combine(dir, "all.bin"))
                   Formpes2009.导出全体球员ToolStripMenuItem.PerformClick()
                   Dim block = File.ReadAllBytes(Path.Combine(dir, "all.bin"))
                   Assert.Equal(1794761, block.Length)
                   Assert.Equal(&H5A, CInt(block(1794760)))
                   File.WriteAllBytes(Path.Combine(dir, "short.bin"), block.Take(1000).ToArray())
                   Choose(Path.Combine(dir, "short.bin"))
                   Formpes2009.导入全体球员ToolStripMenuItem.PerformClick()     ' too short: not imported
                   Encoding.UTF8.GetBytes("Omega").CopyTo(block, 50)
                   File.WriteAllBytes(Path.Combine(dir, "all2.bin"), block)
                   Choose(Path.Combine(dir, "all2.bin"))
                   Formpes2009.导入全体球员ToolStripMenuItem.PerformClick()
                   Assert.Equal("Omega", Formpes2009.a.man(0).name.TrimEnd(ChrW(0)))
                   Assert.Equal(&H5A, CInt(Formpes2009.a.savefile2_byte(416 + 1794760)))
               End Sub)
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub Lists_sort_select_all_and_search()
        Dim dir = TempDir()
        Dim in09 = Edit2009(dir)
        Ui.Run(Sub()
                   game_choice = "pes2009"
                   Formpes2009.Show()
                   Choose(in09)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Dim lv1 = Formpes2009.ListView1, lv2 = Formpes2009.ListView2
                   lv1.Items(2).Selected = True
                   Formpes2009.成员修改ToolStripMenuItem1.PerformClick()
                   Assert.Equal(32, lv2.Items.Count)
                   Assert.Equal("Alpha", lv2.Items(0).SubItems(1).Text.TrimEnd(ChrW(0)))
                   Formpes2009.显示球队名ToolStripMenuItem.PerformClick()
                   Assert.Equal(323, lv2.Items.Count)
                   Assert.Equal("Team B", lv2.Items(2).SubItems(1).Text.TrimEnd(ChrW(0)))
                   Formpes2009.显示全体球员ToolStripMenuItem.PerformClick()
                   Assert.Equal(6659, lv2.Items.Count)
                   Raise(lv2, "OnColumnClick", New ColumnClickEventArgs(3))     ' attack, rising
                   Assert.Equal("72", lv2.Items(6658).SubItems(3).Text)
                   Raise(lv2, "OnColumnClick", New ColumnClickEventArgs(3))     ' then falling
                   Assert.Equal("72", lv2.Items(0).SubItems(3).Text)
                   Raise(lv2, "OnColumnClick", New ColumnClickEventArgs(0))     ' row numbers, rising by value
                   Assert.Equal({"0", "1", "2"}, {lv2.Items(0).Text, lv2.Items(1).Text, lv2.Items(2).Text})
                   lv2.Focus()
                   Formpes2009.全选ToolStripMenuItem.PerformClick()
                   Assert.Equal(6659, lv2.SelectedItems.Count)
                   Formpes2009.搜索ToolStripMenuItem.PerformClick()
                   Dialogpes2009search_save.ComboBoxarea.SelectedIndex = 0
                   Dialogpes2009search_save.TextBox1.Text = "Alpha"
                   Dialogpes2009search_save.OK_Button.PerformClick()
                   Dim alpha = lv2.SelectedItems.Cast(Of ListViewItem).Single()
                   Assert.Equal("Alpha", alpha.SubItems(1).Text.TrimEnd(ChrW(0)))
                   Formpes2009.修改球员ToolStripMenuItem.PerformClick()           ' the search moved Alpha's row
                   Formpes2009.a.modifiedman.attack = 90
                   Formpes2009.a.saveman_b.man_attack_b = True
                   Global.bellera.My.MyProject.Forms.Dialogpes2009saveplayer.OK_Button.PerformClick()
                   Ui.WaitFor(Function() Formpes2009.a.savetype.players_ability = 1)
                   Assert.Equal("90", alpha.SubItems(3).Text)
                   Raise(lv2, "OnColumnClick", New ColumnClickEventArgs(1))     ' a sort, then the list filled again
                   Formpes2009.显示球队名ToolStripMenuItem.PerformClick()
                   Assert.Equal(323, lv2.Items.Count)
               End Sub)
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub Copy_and_paste_move_pes2010_records_at_220_bytes()
        Dim dir = TempDir()
        Dim in10 = Edit2010(dir)
        Dim b = File.ReadAllBytes(in10)
        BitConverter.GetBytes(400UI).CopyTo(b, 416 + 220)          ' player 1, the target
        BitConverter.GetBytes(500UI).CopyTo(b, 416 + 440)          ' player 2, the source
        Encoding.UTF8.GetBytes("Gamma").CopyTo(b, 416 + 440 + 50)
        File.WriteAllBytes(in10, b)
        Ui.Run(Sub()
                   game_choice = "pes2010"
                   Formpes2009.Show()
                   Choose(in10)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Formpes2009.显示全体球员ToolStripMenuItem.PerformClick()
                   Dim lv2 = Formpes2009.ListView2
                   lv2.Focus()
                   lv2.Items(2).Selected = True
                   Raise(Formpes2009.编辑ToolStripMenuItem, "OnMouseEnter", EventArgs.Empty)
                   Formpes2009.复制ToolStripMenuItem.PerformClick()
                   lv2.Items(2).Selected = False
                   lv2.Items(1).Selected = True
                   Formpes2009.粘贴ToolStripMenuItem.PerformClick()
                   Dim f = Formpes2009.a.savefile2_byte
                   Assert.Equal("Gamma", Encoding.UTF8.GetString(f, 416 + 220 + 50, 5))
                   Assert.Equal(400UI, BitConverter.ToUInt32(f, 416 + 220))
                   Assert.Equal("Gamma", lv2.Items(1).SubItems(1).Text.TrimEnd(ChrW(0)))
                   Formpes2009.Edit1aToolStripMenuItem.PerformClick()           ' then Delta's attack is edited and the file saved
                   Formpes2009.a_2010man.u_man_attack = 80
                   Formpes2009.a.man_b.man_attack_b = True
                   Global.bellera.My.MyProject.Forms.Dialogpes2010.OK_Button.PerformClick()
                   Ui.WaitFor(Function() Formpes2009.a.writetype.alleditman = 1)
                   Choose(Path.Combine(dir, "out.bin"))
                   Formpes2009.保存edit存档ToolStripMenuItem.PerformClick()
               End Sub)
        Dim o = File.ReadAllBytes(Path.Combine(dir, "out.bin"))
        Assert.Equal(400UI, BitConverter.ToUInt32(o, 416 + 220))
        Assert.Equal(0, CInt(o(416 + 440 + 118)))                        ' Gamma's attack
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub Pes2009_copy_and_paste_a_player()
        Dim dir = TempDir()
        Dim in09 = Edit2009(dir)
        Dim b = File.ReadAllBytes(in09)
        BitConverter.GetBytes(99UI).CopyTo(b, 288 + 5 * 216)       ' player 5, the target
        File.WriteAllBytes(in09, b)
        Ui.Run(Sub()
                   game_choice = "pes2009"
                   Formpes2009.Show()
                   Choose(in09)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Formpes2009.显示全体球员ToolStripMenuItem.PerformClick()
                   Dim lv2 = Formpes2009.ListView2
                   lv2.Items(3).Selected = True
                   Raise(Formpes2009.编辑ToolStripMenuItem, "OnMouseEnter", EventArgs.Empty)
                   Formpes2009.复制ToolStripMenuItem.PerformClick()
                   lv2.Items(3).Selected = False
                   lv2.Items(5).Selected = True
                   Formpes2009.粘贴ToolStripMenuItem.PerformClick()
                   Assert.Equal("Alpha", Formpes2009.a.man(5).name.TrimEnd(ChrW(0)))
                   Assert.Equal(99UI, Formpes2009.a.man(5).id)
               End Sub)
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub Team_name_edit_shows_in_the_list()
        Dim dir = TempDir()
        Dim in09 = Edit2009(dir)
        Ui.Run(Sub()
                   game_choice = "pes2009"
                   Formpes2009.Show()
                   Choose(in09)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Formpes2009.显示球队名ToolStripMenuItem.PerformClick()
                   Formpes2009.ListView2.Items(2).Selected = True
                   Formpes2009.队名修改ToolStripMenuItem.PerformClick()
                   Formpes2009.a_teamname.u_teamname_team = "Team Z"
                   Formpes2009.a.team_b.name_b = True
                   Global.bellera.My.MyProject.Forms.Dialogpes2009teamname.OK_Button.PerformClick()
                   Ui.WaitFor(Function() Formpes2009.a.savetype.teamname = 1)
                   Assert.Equal("Team Z", Formpes2009.ListView2.Items(2).SubItems(1).Text)
                   Formpes2009.ListView2.SelectedItems.Clear()
                   Formpes2009.队名修改ToolStripMenuItem.PerformClick()
                   Assert.True(Formpes2009.Enabled)   ' no team selected: no dialog on the last selection
               End Sub)
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub Group_increase_returns_the_list_to_its_plain_mode()
        Dim dir = TempDir()
        Dim in10 = Edit2010(dir)
        Ui.Run(Sub()
                   game_choice = "pes2010"
                   Formpes2009.Show()
                   Choose(in10)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Formpes2009.显示全体球员ToolStripMenuItem.PerformClick()
                   Formpes2009.ListView2.Items(0).Selected = True
                   Formpes2009.Edit3aToolStripMenuItem.PerformClick()            ' 集体加数
                   Formpes2009.a_man_add.u_man_attack = 5
                   Global.bellera.My.MyProject.Forms.Dialogpes2010.OK_Button.PerformClick()
                   Ui.WaitFor(Function() Formpes2009.a.writetype.alleditman_add = 1)
                   Raise(Formpes2009.编辑ToolStripMenuItem, "OnMouseEnter", EventArgs.Empty)
                   Assert.True(Formpes2009.复制ToolStripMenuItem.Enabled)
               End Sub)
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub Ml_member_edit_after_a_sort_shows_in_the_members_row()
        Dim dir = TempDir()
        Dim in10 = Edit2010(dir)
        Dim ml(3431500) As Byte
        BitConverter.GetBytes(321UI).CopyTo(ml, 734944 + 296 * 8159)      ' the last member is Beta
        File.WriteAllBytes(Path.Combine(dir, "PES2010_ML01.bin"), ml)
        Ui.Run(Sub()
                   game_choice = "pes2010"
                   Formpes2009.Show()
                   Choose(in10)
                   Formpes2009.打开edit存档ToolStripMenuItem.PerformClick()
                   Choose(Path.Combine(dir, "PES2010_ML01.bin"))
                   Formpes2009.打开ML存档ToolStripMenuItem.PerformClick()
                   Formpes2009.显示全体球员ToolStripMenuItem1.PerformClick()
                   Dim lv2 = Formpes2009.ListView2
                   Raise(lv2, "OnColumnClick", New ColumnClickEventArgs(1))     ' 球员, rising
                   Raise(lv2, "OnColumnClick", New ColumnClickEventArgs(1))     ' then falling
                   Dim beta = lv2.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(1).Text.TrimEnd(ChrW(0)) = "Beta")
                   Dim other = lv2.Items(8159)
                   Assert.NotSame(beta, other)
                   beta.Selected = True
                   Formpes2009.Edit1aToolStripMenuItem.PerformClick()
                   Formpes2009.a_pes2010mlteammenber.u_mlteamplayer_loyalty = 77
                   Formpes2009.a.pes2010mlteam_menber_b.loyalty = True
                   Global.bellera.My.MyProject.Forms.Dialogpes2010.OK_Button.PerformClick()
                   Ui.WaitFor(Function() Formpes2009.a.writetype.pes2010mlteammenber = 1)
                   Assert.Equal({"77", "0"}, {beta.SubItems(9).Text, other.SubItems(9).Text})
                   Assert.Equal("", other.SubItems(1).Text.TrimEnd(ChrW(0)))
               End Sub)
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)  ' the folder stays: Mono's file dialog opens in the last one used
    End Sub

    <Fact>
    Public Sub English_menu_switches_the_language()
        Ui.Run(Sub()
                   game_choice = "pes2009"
                   Formpes2009.Show()
                   Formpes2009.EnglishToolStripMenuItem.PerformClick()
                   Assert.Equal("English", Formpes2009.a.language)
                   Assert.Equal("File", Formpes2009.文件ToolStripMenuItem.Text)
                   Formpes2009.ChineseToolStripMenuItem.PerformClick()
                   Assert.Equal("Chinese", Formpes2009.a.language)
               End Sub)
    End Sub
End Class
