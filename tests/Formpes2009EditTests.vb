Imports System.Text

Public Class Formpes2009EditTests
    Private Const S As Long = &H20000000

    Private Shared ReadOnly Property F As Formpes2009
        Get
            Return Global.bellera.My.MyProject.Forms.Formpes2009
        End Get
    End Property

    <Fact>
    Public Sub Bl_player_club_and_member_edits_reach_the_game()
        Using g As New GameHost("PES2009.exe")
            g.Write(S + 16752, {0, 1, 2, 3, 4, 5, 6, 7})
            g.WriteUInt32(S - 3498992 + 1232, 12345)
            g.Write(S - 2359296 + 1400, Encoding.Unicode.GetBytes("Hero"))
            g.Write(S + 16428 + 78, {200})                    ' attack 72 + GK
            g.Write(S - 3498992 + 1232 + 133, {43})           ' club 1, slot 0: compact 10 above bits 3
            Ui.Run(Sub()
                       game_choice = "pes2009"
                       F.Show()
                       F.内存读取ToolStripMenuItem.PerformClick()
                       F.ML球队信息ToolStripMenuItem.PerformClick()
                       F.ListView1.Items(1).Selected = True
                       F.球队修改ToolStripMenuItem.PerformClick()
                       Dim d = Global.bellera.My.MyProject.Forms.Dialogpes2009mlclub
                       F.a_mlclub.u_mlclub_mlmoney = "999"
                       F.a.mlclub_b.mlmoney_b = True
                       d.OK_Button.PerformClick()
                       Ui.WaitFor(Function() F.a.writetype.mlclub = 1)
                       Assert.Equal("999", F.ListView1.Items(1).SubItems(2).Text)
                       F.成员修改ToolStripMenuItem.PerformClick()
                       F.ListView2.Items(2).Selected = True
                       F.ML球员修改ToolStripMenuItem.PerformClick()
                       F.a_mlclubplayer.u_mlclub_Wage = 500
                       F.a.mlclub_b.wage_b = True
                       Global.bellera.My.MyProject.Forms.Dialogpes2009mlclubplayer.OK_Button.PerformClick()
                       Ui.WaitFor(Function() F.a.writetype.mlclubplayer = 1)
                       Assert.Equal("500", F.ListView2.Items(2).SubItems(8).Text)
                       F.BL信息ToolStripMenuItem.PerformClick()
                       F.a_blman.u_man_attack = 80
                       F.a.blman_b.man_attack_b = True
                       F.a_blman.u_man_name = "Neo"
                       F.a.blman_b.man_name_b = True
                       Global.bellera.My.MyProject.Forms.Dialogpes2009blman.OK_Button.PerformClick()
                       Ui.WaitFor(Function() F.a.writetype.blman = 1)
                       F.内存写入ToolStripMenuItem.PerformClick()
                       Assert.Equal(0, F.a.writetype.mlclub)
                   End Sub)
            Assert.Equal(999UI, g.ReadUInt32(S - 3498992 + 1232))
            Assert.Equal(0UI, g.ReadUInt32(S - 3498992))
            Assert.Equal(208, CInt(g.Read(S + 16428 + 78, 1)(0)))
            Assert.Equal("Neo" & New String(ChrW(0), 13), Encoding.Unicode.GetString(g.Read(S - 2359296 + 1400, 32)))
            Assert.Equal(500UI, g.ReadUInt32(S - 3498992 + 1232 + 2 * 32 + 136))
            Assert.Equal(43, CInt(g.Read(S - 3498992 + 1232 + 133, 1)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub Edit_player_change_is_saved()
        Dim dir = Path.Combine(Path.GetTempPath(), "bellera-pes2009e-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim b(1767420) As Byte
        BitConverter.GetBytes(1234UI).CopyTo(b, 288 + 3 * 216)
        Encoding.UTF8.GetBytes("Alpha").CopyTo(b, 338 + 3 * 216)
        b(406 + 3 * 216) = 200
        b(432 + 3 * 216) = &H5A                              ' weak-foot frequency 4
        b(433 + 3 * 216) = &H5A                              ' weak-foot accuracy 4
        BitConverter.GetBytes(5US).CopyTo(b, 1568432 + 2 * 576)
        BitConverter.GetBytes(1234UI).CopyTo(b, 1438848 + 2 * 128)
        Dim inf = Path.Combine(dir, "PES2009_EDIT01.bin")
        File.WriteAllBytes(inf, b)
        Ui.Run(Sub()
                   game_choice = "pes2009"
                   F.Show()
                   Formpes2009Tests.Choose(inf)
                   F.打开edit存档ToolStripMenuItem.PerformClick()
                   F.ListView1.Items(2).Selected = True
                   F.成员修改ToolStripMenuItem1.PerformClick()
                   Assert.Equal({"4", "4"}, {F.ListView2.Items(0).SubItems(30).Text, F.ListView2.Items(0).SubItems(31).Text})
                   F.ListView2.Items(0).Selected = True
                   F.修改球员ToolStripMenuItem.PerformClick()
                   F.a.modifiedman.attack = 80
                   F.a.saveman_b.man_attack_b = True
                   Global.bellera.My.MyProject.Forms.Dialogpes2009saveplayer.OK_Button.PerformClick()
                   Ui.WaitFor(Function() F.a.savetype.players_ability = 1)
                   Assert.Equal("80", F.ListView2.Items(0).SubItems(3).Text)
                   Formpes2009Tests.Choose(Path.Combine(dir, "out.bin"))
                   F.保存edit存档ToolStripMenuItem.PerformClick()
               End Sub)
        Dim o = File.ReadAllBytes(Path.Combine(dir, "out.bin"))
        Assert.Equal(208, CInt(o(406 + 3 * 216)))
        Assert.Equal({&H5A, &H5A}, {CInt(o(432 + 3 * 216)), CInt(o(433 + 3 * 216))})
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)
    End Sub
    <Fact>
    Public Sub Pes2010_player_edit_is_packed_into_its_record()
        Dim dir = Path.Combine(Path.GetTempPath(), "bellera-pes2009e-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim b(3163600) As Byte
        BitConverter.GetBytes(321UI).CopyTo(b, 416)
        b(416 + 118) = 200                                   ' attack 72 + GK
        b(416 + 135) = 128 + 50                              ' free kick 50, card 21
        Dim inf = Path.Combine(dir, "PES2010_EDIT.bin")
        File.WriteAllBytes(inf, b)
        Ui.Run(Sub()
                   game_choice = "pes2010"
                   F.Show()
                   Formpes2009Tests.Choose(inf)
                   F.打开edit存档ToolStripMenuItem.PerformClick()
                   F.显示全体球员ToolStripMenuItem.PerformClick()
                   F.ListView2.Focus()
                   F.ListView2.Items(0).Selected = True
                   F.Edit1aToolStripMenuItem.PerformClick()
                   F.a_2010man.u_man_attack = 80
                   F.a.man_b.man_attack_b = True
                   Global.bellera.My.MyProject.Forms.Dialogpes2010.OK_Button.PerformClick()
                   Ui.WaitFor(Function() F.a.writetype.alleditman = 1)
                   Assert.Equal(208UI, F.a.man(0).lp(118))
                   Assert.Equal("80", F.ListView2.Items(0).SubItems(3).Text)
                   F.ListView2.Items(1).Selected = True
                   F.Edit2aToolStripMenuItem.PerformClick()                 ' 技能卡 on players 0 and 1
                   Global.bellera.My.MyProject.Forms.Dialogpes2010_card.OK_Button.PerformClick()
                   Ui.WaitFor(Function() F.a.writetype.alleditman = 1)
                   Assert.Equal("0", F.ListView2.Items(1).SubItems(3).Text)
                   Formpes2009Tests.Choose(Path.Combine(dir, "out.bin"))
                   F.保存edit存档ToolStripMenuItem.PerformClick()
               End Sub)
        Dim o = File.ReadAllBytes(Path.Combine(dir, "out.bin"))
        Assert.Equal(208, CInt(o(416 + 118)))
        Assert.Equal(178, CInt(o(416 + 135)))
        Array.ForEach(Directory.GetFiles(dir), AddressOf File.Delete)
    End Sub
End Class
