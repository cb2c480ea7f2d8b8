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
End Class
