' Formpes2008save (game_choice "pes2008 save"): open, views, player and team-name edits, search, save.
Public Class Formpes2008saveTests
    Private Shared ReadOnly Property Form As bellera.Formpes2008save
        Get
            Return bellera.My.MyProject.Forms.Formpes2008save
        End Get
    End Property
    Private Shared ReadOnly Property Dialog As bellera.Dialogpes2008save_players_ability
        Get
            Return bellera.My.MyProject.Forms.Dialogpes2008save_players_ability
        End Get
    End Property

    ' An EDIT-layout file (the last field read, team name0 322, ends at 1767497).
    Private Shared Function MakeSave() As String
        Dim b(1767497) As Byte
        Put(b, 288, BitConverter.GetBytes(1001UI)) : Put(b, 338, "ALPHA") : Put(b, 384, "ALF")
        b(406) = 128 + 82 : b(407) = 70                       ' attack 82 + GK, defence 70
        b(432) = &HCB                                          ' 3 | frequency 2 | consistancy 4
        b(433) = &HC0 + 4 * 8 + 5                              ' 3 | accuracy 5 | fitness 6
        b(436) = 5 : b(438) = 7 : b(444) = 64 + 30 : b(500) = 13 : b(502) = 32 + 10
        Put(b, 288 + 5 * 216, BitConverter.GetBytes(1006UI)) : Put(b, 338 + 5 * 216, "BETA")
        b(406 + 5 * 216) = 60 : b(407 + 5 * 216) = 65 : b(500 + 5 * 216) = 2
        b(1568432) = 7 : Put(b, 1568504, "TEAM A") : Put(b, 1568574, "TMA") : Put(b, 1717110, "TEAM A0")
        Put(b, 1438848, BitConverter.GetBytes(1001UI)) : Put(b, 1438852, BitConverter.GetBytes(1006UI))
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "edit" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".bin")
        IO.File.WriteAllBytes(path, b)
        Return path
    End Function

    Private Shared Sub Put(ByVal b As Byte(), ByVal at As Integer, ByVal v As Object)
        If TypeOf v Is String Then v = Text.Encoding.UTF8.GetBytes(CStr(v))
        CType(v, Byte()).CopyTo(b, at)
    End Sub

    Private Shared Sub Open(ByVal path As String)
        game_choice = "pes2008 save"
        Form.Show()
        Ui.ChooseFile(path)
        Form.打开ToolStripMenuItem.PerformClick()
    End Sub

    Private Shared Function Row(ByVal i As Integer) As String()
        Return Form.ListView2.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.TrimEnd(ChrW(0))).ToArray()
    End Function

    Private Shared Sub SelectRows(ByVal ParamArray rows As Integer())
        Form.ListView2.SelectedItems.Clear()
        For Each r In rows
            Form.ListView2.Items(r).Selected = True
        Next
    End Sub

    ' Right-click 修改球员 on the selected rows, edit the dialog, OK, and let Timer1 apply it.
    Private Shared Sub EditPlayers(ByVal edits As Action)
        Form.修改球员ToolStripMenuItem.PerformClick()
        Assert.False(Form.Enabled)
        edits()
        Dialog.OK_Button.PerformClick()
        Assert.True(Ui.WaitFor(Function() Not Form.Timer1.Enabled))
        Assert.True(Form.Enabled)
    End Sub

    <Fact>
    Public Sub Open_DecodesPlayersAndTeamsAndListsThem()
        Dim path = MakeSave()
        Ui.Run(Sub()
                   Open(path)
                   Assert.Equal(IO.File.ReadAllBytes(path), IO.File.ReadAllBytes(path & ".bak"))
                   Assert.Equal("all players", Form.a.modifytype)
                   Assert.Equal(6659, Form.ListView2.Items.Count)
                   Assert.Equal(Form.ListView2.Columns.Count + 2, Row(0).Length)
                   Dim r = Row(0)
                   Assert.Equal({"0", "ALPHA", "1001", "82", "70"}, r.Take(5))
                   Assert.Equal({"6", "5", "2", "4", "7", "178", "以色列", "25"}, r.Skip(29).Take(8))
                   Assert.Equal(1UI, Form.a.man(0).gk)
                   Assert.Equal({"5", "BETA", "1006", "60", "65"}, Row(5).Take(5))
                   Assert.Equal({"0", "7", "TEAM A"}, Form.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.TrimEnd(ChrW(0))))
                   Assert.True(Form.保存ToolStripMenuItem.Enabled)
               End Sub)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak")
    End Sub

    <Fact>
    Public Sub Views_TeamMembersAndTeamNames_InEitherLanguage()
        Dim path = MakeSave()
        Ui.Run(Sub()
                   Open(path)
                   Form.ListView1.Items(0).Selected = True
                   Form.显示球队成员ToolStripMenuItem.PerformClick()
                   Assert.Equal("team_member", Form.a.modifytype)
                   Assert.Equal(32, Form.ListView2.Items.Count)
                   Assert.Equal({"0", "ALPHA", "1001"}, Row(0).Take(3))
                   Assert.Equal({"1", "BETA", "1006"}, Row(1).Take(3))
                   Form.EnglishToolStripMenuItem.PerformClick()
                   Assert.Equal("English", Form.a.language)
                   Assert.Equal("Edit", Form.修改ToolStripMenuItem.Text)
                   Form.显示球队名ToolStripMenuItem.PerformClick()
                   Assert.Equal("teamname", Form.a.modifytype)
                   Assert.Equal("Team", Form.ListView2.Columns(1).Text)
                   Assert.Equal(323, Form.ListView2.Items.Count)
                   Assert.Equal({"0", "TEAM A", "TEAM A0", "", "TMA", "", ""}, Row(0))
                   Form.显示全体球员ToolStripMenuItem.PerformClick()
                   Assert.Equal("Israel", Row(0)(35))
                   Form.ChineseToolStripMenuItem.PerformClick()
                   Assert.Equal("修改", Form.修改ToolStripMenuItem.Text)
               End Sub)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak")
    End Sub

    <Fact>
    Public Sub EditPlayers_AppliesOnlyChangedFieldsToEverySelectedRecordAndRow()
        Dim path = MakeSave()
        Ui.Run(Sub()
                   Open(path)
                   SelectRows(0, 5)
                   EditPlayers(Sub()
                                   Assert.Equal("ALPHA", Form.a.modifiedman.name.TrimEnd(ChrW(0)))
                                   SetRow(Dialog.PropertyGrid1, "02 攻击(attack)", 90UI)
                                   Dialog.ComboBoxcountry.SelectedIndex = 3
                               End Sub)
                   Assert.Equal(90UI, Form.a.man(5).attack)
                   Assert.Equal(65UI, Form.a.man(5).defence)
                   Assert.Equal("BETA", Form.a.man(5).name.TrimEnd(ChrW(0)))
                   Assert.Equal({"5", "BETA", "1006", "90", "65"}, Row(5).Take(5))
                   Assert.Equal("克罗地亚", Row(5)(35))
                   Assert.Equal({"90", "70"}, Row(0).Skip(3).Take(2))
                   Assert.Equal(3UI, Form.a.man(0).country)
                   Assert.Equal(0, Form.a.savetype.players_ability)
               End Sub)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak")
    End Sub

    <Fact>
    Public Sub TeamName_EditedInTheGridIsAppliedByTimer1()
        Dim path = MakeSave()
        Ui.Run(Sub()
                   Open(path)
                   Form.显示球队名ToolStripMenuItem.PerformClick()
                   SelectRows(0)
                   Form.队名修改ToolStripMenuItem.PerformClick()
                   SetRow(Form.PropertyGrid1, "02 队名1(nameofteam1)", "SECOND")
                   Assert.True(Ui.WaitFor(Function() Not Form.Timer1.Enabled))
                   Assert.Equal("SECOND", Form.a.team(0).name1)
                   Assert.Equal({"0", "TEAM A", "TEAM A0", "SECOND", "TMA"}, Row(0).Take(5))
               End Sub)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak")
    End Sub

    <Fact>
    Public Sub Search_SelectsMatchingRows()
        Dim path = MakeSave()
        Ui.Run(Sub()
                   Open(path)
                   Form.搜索ToolStripMenuItem.PerformClick()
                   Dim d = bellera.My.MyProject.Forms.Dialogsearch_save
                   d.ComboBoxarea.SelectedIndex = 2                       ' attack
                   d.ComboBoxstyle.SelectedIndex = 1
                   d.TextBox1.Text = "60" : d.TextBox2.Text = "90"
                   d.OK_Button.PerformClick()
                   Assert.Equal({"0", "5"}, Form.ListView2.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
                   d.ComboBoxarea.SelectedIndex = 0                       ' name
                   d.TextBox1.Text = "BE"
                   d.OK_Button.PerformClick()
                   Assert.Equal({"5"}, Form.ListView2.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text))
               End Sub)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak")
    End Sub

    ' The three flags named apart from their fields (1-1 Scoring, 1-Touch Pass, 1-On-1 Stopper)
    ' land in their own bits; packed bytes keep the bits the editor does not use.
    <Fact>
    Public Sub Save_WritesEditsKeepsOtherBitsSetsCrc_AndClosingShowsTheMenu()
        Dim path = MakeSave()
        Dim saved = path & ".out"
        Ui.Run(Sub()
                   Open(path)
                   SelectRows(0)
                   EditPlayers(Sub()
                                   SetRow(Dialog.PropertyGrid1, "07 擅长单刀(1-1 Scoring)", bellera.classpes2008save_man.user1.YES)
                                   SetRow(Dialog.PropertyGrid1, "14 一脚传球(1-Touch Pass)", bellera.classpes2008save_man.user1.YES)
                                   SetRow(Dialog.PropertyGrid1, "21 化解单刀(1-On-1 Stopper)", bellera.classpes2008save_man.user1.YES)
                                   SetRow(Dialog.PropertyGrid1, "00 环境适应(fitness)", 8UI)
                                   SetRow(Dialog.PropertyGrid1, "29 身高(height)", 190UI)
                                   SetRow(Dialog.PropertyGrid1, "00 球员名(Name)", "OMEGA")
                               End Sub)
                   Form.显示球队名ToolStripMenuItem.PerformClick()
                   SelectRows(0)
                   Form.队名修改ToolStripMenuItem.PerformClick()
                   SetRow(Form.PropertyGrid1, "00 球队(team)", "NEW")
                   Assert.True(Ui.WaitFor(Function() Not Form.Timer1.Enabled))
                   Ui.ChooseFile(saved)
                   Form.保存ToolStripMenuItem.PerformClick()
                   Form.Close()
                   Assert.True(bellera.My.MyProject.Forms.SplashScreen1.Visible)
               End Sub)
        Dim before = IO.File.ReadAllBytes(path), after = IO.File.ReadAllBytes(saved)
        Dim expect = CType(before.Clone(), Byte())
        expect(427) = 128                                  ' 1-1 Scoring: top bit of team work
        expect(434) = 1 + 128                              ' 1-Touch Pass bit 0, 1-On-1 Stopper bit 7
        expect(433) = &HC0 + 4 * 8 + 7                     ' fitness 8
        expect(444) = 64 + 42                              ' height 190
        Array.Clear(expect, 338, 5) : Put(expect, 338, "OMEGA")
        Array.Clear(expect, 1568504, 6) : Put(expect, 1568504, "NEW")
        Dim crcData = CType(after.Clone(), Byte())
        Array.Clear(crcData, 264, 4)
        Put(expect, 264, BitConverter.GetBytes(Crc(crcData.Skip(256).ToArray())))
        Assert.Equal(expect, after)
        IO.File.Delete(path) : IO.File.Delete(path & ".bak") : IO.File.Delete(saved)
    End Sub

    Private Shared Function Crc(ByVal data As Byte()) As UInteger
        Dim c As UInteger = &HFFFFFFFFUI
        For Each x In data
            c = c Xor x
            For k = 1 To 8
                c = If((c And 1UI) = 1UI, (c >> 1) Xor &HEDB88320UI, c >> 1)
            Next
        Next
        Return Not c
    End Function
End Class
