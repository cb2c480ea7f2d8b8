''' <summary>
''' Save editor (game_choice "pes2008 save"). It opens a save file in the EDIT layout that
''' Formpes2009 reads: 6659 players of 216 bytes from offset 288, 258 teams of 576 bytes from
''' 1568432 with their rosters from 1438848, 323 second team names of 156 bytes from 1717110, and a
''' CRC32 at 264 over the bytes from 256 on. Only the fields its lists and dialogs show are decoded
''' and written back; every other byte of the file is kept as read.
''' </summary>
Public Class Formpes2008save
    Public a As New Classpessave
    Public a_man As New classpes2008save_man
    Public a_teamname As New classpes2008save_teamname
    Private openfiledialog As New System.Windows.Forms.OpenFileDialog
    Private savefiledialog As New System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' The team-name row being edited in PropertyGrid1, so Timer1 updates that row even if the
    ''' selection moved since 队名修改.
    ''' </summary>
    Private teamname_item As ListViewItem

    Private Sub Formpes2008save_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim lines() As String
        Me.Text = game_choice
        a.language = "Chinese"
        ' One line per country code, "Chinese<Tab>English"; codes past the file stay Nothing.
        ReDim a.nameofcountry_cn(255)
        ReDim a.nameofcountry_en(255)
        lines = IO.File.ReadAllLines(My.Application.Info.DirectoryPath & "\res\KONAMI\" & game_choice & "\nation.txt", System.Text.Encoding.UTF8)
        For i = 0 To lines.Length - 1
            a.nameofcountry_cn(i) = lines(i).Split(vbTab)(0)
            a.nameofcountry_en(i) = lines(i).Split(vbTab)(1)
        Next
    End Sub

    Private Sub Formpes2008save_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SplashScreen1.Show()
    End Sub

    Private Function get_str(ByVal offset As Integer, ByVal length As Integer) As String
        ' Like Formpes2009, the zero padding of the field stays in the string.
        Return System.Text.Encoding.UTF8.GetString(a.savefile_byte, offset, length)
    End Function

    Private Sub put_str(ByVal s As String, ByVal offset As Integer, ByVal length As Integer)
        ' Writes s as UTF-8 into the field and zero-fills the rest of it.
        Dim b() As Byte = System.Text.Encoding.UTF8.GetBytes(s)
        Dim k As Integer
        For k = 0 To length - 1
            If k < b.Length Then a.savefile_byte(offset + k) = b(k) Else a.savefile_byte(offset + k) = 0
        Next
    End Sub

    Private Sub 打开ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开ToolStripMenuItem.Click
        Dim i, i1, p As Integer
        openfiledialog.Filter = "*.bin|*.bin|*.*|*.*"
        If openfiledialog.ShowDialog <> DialogResult.OK Then Exit Sub
        My.Computer.FileSystem.CopyFile(openfiledialog.FileName, openfiledialog.FileName + ".bak", True)
        a.savefile_byte = My.Computer.FileSystem.ReadAllBytes(openfiledialog.FileName)
        ReDim a.man(6658)
        ' Player id to record index.
        ReDim a.id(2097152)
        For i = 0 To 6658
            p = i * 216
            With a.man(i)
                .id = BitConverter.ToUInt32(a.savefile_byte, 288 + p)
                a.id(.id) = i
                ' The name runs 46 bytes, to the back name at 384 (Classpessave's
                ' ADDR_PES2009MAN_NAME and _BACKNAME).
                .name = get_str(338 + p, 46)
                .backname = get_str(384 + p, 16)
                ' Bytes 406 to 431: the rating in the low seven bits, a position or skill flag in
                ' the top bit.
                .attack = a.savefile_byte(406 + p) Mod 128
                .gk = a.savefile_byte(406 + p) \ 128
                .defence = a.savefile_byte(407 + p) Mod 128
                .cwp = a.savefile_byte(407 + p) \ 128
                .balance = a.savefile_byte(408 + p) Mod 128
                .cb = a.savefile_byte(408 + p) \ 128
                .stamina = a.savefile_byte(409 + p) Mod 128
                .sb = a.savefile_byte(409 + p) \ 128
                .topspeed = a.savefile_byte(410 + p) Mod 128
                .dmf = a.savefile_byte(410 + p) \ 128
                .acceleration = a.savefile_byte(411 + p) Mod 128
                .wb = a.savefile_byte(411 + p) \ 128
                .response = a.savefile_byte(412 + p) Mod 128
                .cmf = a.savefile_byte(412 + p) \ 128
                .agility = a.savefile_byte(413 + p) Mod 128
                .smf = a.savefile_byte(413 + p) \ 128
                .dribble_accuracy = a.savefile_byte(414 + p) Mod 128
                .amf = a.savefile_byte(414 + p) \ 128
                .dribble_speed = a.savefile_byte(415 + p) Mod 128
                .wf = a.savefile_byte(415 + p) \ 128
                .short_pass_accuracy = a.savefile_byte(416 + p) Mod 128
                .ss = a.savefile_byte(416 + p) \ 128
                .short_pass_speed = a.savefile_byte(417 + p) Mod 128
                .cf = a.savefile_byte(417 + p) \ 128
                .long_pass_accuracy = a.savefile_byte(418 + p) Mod 128
                .Penalties = a.savefile_byte(418 + p) \ 128
                .long_pass_speed = a.savefile_byte(419 + p) Mod 128
                .Centre = a.savefile_byte(419 + p) \ 128
                .shot_accuracy = a.savefile_byte(420 + p) Mod 128
                .Dribbling = a.savefile_byte(420 + p) \ 128
                .shot_power = a.savefile_byte(421 + p) Mod 128
                .Tacticaldribbling = a.savefile_byte(421 + p) \ 128
                .shot_technique = a.savefile_byte(422 + p) Mod 128
                .Positioning = a.savefile_byte(422 + p) \ 128
                .free_kick_accuracy = a.savefile_byte(423 + p) Mod 128
                .Reaction = a.savefile_byte(423 + p) \ 128
                .curling = a.savefile_byte(424 + p) Mod 128
                .Playmaking = a.savefile_byte(424 + p) \ 128
                .header = a.savefile_byte(425 + p) Mod 128
                .Passing = a.savefile_byte(425 + p) \ 128
                .jump = a.savefile_byte(426 + p) Mod 128
                .Scoring = a.savefile_byte(426 + p) \ 128
                .team_work_ability = a.savefile_byte(427 + p) Mod 128
                .Scoring1_1 = a.savefile_byte(427 + p) \ 128
                .technique = a.savefile_byte(428 + p) Mod 128
                .Post_Player = a.savefile_byte(428 + p) \ 128
                .aggression = a.savefile_byte(429 + p) Mod 128
                .Lines = a.savefile_byte(429 + p) \ 128
                .mentality = a.savefile_byte(430 + p) Mod 128
                .Middle_Shooting = a.savefile_byte(430 + p) \ 128
                .goal_keeping_skill = a.savefile_byte(431 + p) Mod 128
                .Side = a.savefile_byte(431 + p) \ 128
                ' Bits 3-5 and 6-7 of 432, bits 0-2 and 3-5 of 433, each value stored less one.
                .weak_foot_frequency = (a.savefile_byte(432 + p) Mod 64) \ 8 + 1
                .consistancy = a.savefile_byte(432 + p) \ 64 + 1
                .fitness = a.savefile_byte(433 + p) Mod 8 + 1
                .weak_foot_accuracy = (a.savefile_byte(433 + p) Mod 64) \ 8 + 1
                ' One special ability per bit of 434, from bit 0 up; Long Throw is the top bit of
                ' 436.
                .Touch_Pass = a.savefile_byte(434 + p) Mod 2
                .Outside = a.savefile_byte(434 + p) \ 2 Mod 2
                .Marking = a.savefile_byte(434 + p) \ 4 Mod 2
                .Sliding_Tackle = a.savefile_byte(434 + p) \ 8 Mod 2
                .Covering = a.savefile_byte(434 + p) \ 16 Mod 2
                .D_Line_Control = a.savefile_byte(434 + p) \ 32 Mod 2
                .Penalty_Stopper = a.savefile_byte(434 + p) \ 64 Mod 2
                .Stopper1_1 = a.savefile_byte(434 + p) \ 128
                .Long_Throw = a.savefile_byte(436 + p) \ 128
                .grow = a.savefile_byte(438 + p)
                .height = a.savefile_byte(444 + p) Mod 64 + 148
                .country = BitConverter.ToUInt16(a.savefile_byte, 500 + p)
                .age = a.savefile_byte(502 + p) Mod 32 + 15
            End With
        Next
        ' Names and rosters exist for teams 0 to 257 only; the second name table has all 323.
        ReDim a.team(322)
        For i = 0 To 257
            With a.team(i)
                .id = BitConverter.ToUInt16(a.savefile_byte, 1568432 + i * 576)
                .name = get_str(1568504 + i * 576, 64)
                .abbreviate = get_str(1568574 + i * 576, 3)
                ReDim .member_id(31)
                For i1 = 0 To 31
                    .member_id(i1) = BitConverter.ToUInt32(a.savefile_byte, 1438848 + i * 128 + i1 * 4)
                Next
            End With
        Next
        For i = 0 To 322
            a.team(i).name0 = get_str(1717110 + i * 156, 64)
        Next

        ListView1.Clear()
        Select Case a.language
            Case "Chinese"
                ListView1.Columns.Add("序号", 40)
                ListView1.Columns.Add("ID", 50)
                ListView1.Columns.Add("球队", 150)
            Case "English"
                ListView1.Columns.Add("No", 40)
                ListView1.Columns.Add("ID", 50)
                ListView1.Columns.Add("Team", 150)
        End Select
        For i = 0 To 257
            ListView1.Items.Add(New ListViewItem(New String() {i, a.team(i).id, a.team(i).name}))
        Next
        保存ToolStripMenuItem.Enabled = True
        修改ToolStripMenuItem.Enabled = True
        Call 显示全体球员ToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub 保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem.Click
        Dim i, p As Integer
        For i = 0 To 6658
            p = i * 216
            With a.man(i)
                put_str(.name, 338 + p, 46)
                put_str(.backname, 384 + p, 16)
                a.savefile_byte(406 + p) = .attack Mod 128 + .gk * 128
                a.savefile_byte(407 + p) = .defence Mod 128 + .cwp * 128
                a.savefile_byte(408 + p) = .balance Mod 128 + .cb * 128
                a.savefile_byte(409 + p) = .stamina Mod 128 + .sb * 128
                a.savefile_byte(410 + p) = .topspeed Mod 128 + .dmf * 128
                a.savefile_byte(411 + p) = .acceleration Mod 128 + .wb * 128
                a.savefile_byte(412 + p) = .response Mod 128 + .cmf * 128
                a.savefile_byte(413 + p) = .agility Mod 128 + .smf * 128
                a.savefile_byte(414 + p) = .dribble_accuracy Mod 128 + .amf * 128
                a.savefile_byte(415 + p) = .dribble_speed Mod 128 + .wf * 128
                a.savefile_byte(416 + p) = .short_pass_accuracy Mod 128 + .ss * 128
                a.savefile_byte(417 + p) = .short_pass_speed Mod 128 + .cf * 128
                a.savefile_byte(418 + p) = .long_pass_accuracy Mod 128 + .Penalties * 128
                a.savefile_byte(419 + p) = .long_pass_speed Mod 128 + .Centre * 128
                a.savefile_byte(420 + p) = .shot_accuracy Mod 128 + .Dribbling * 128
                a.savefile_byte(421 + p) = .shot_power Mod 128 + .Tacticaldribbling * 128
                a.savefile_byte(422 + p) = .shot_technique Mod 128 + .Positioning * 128
                a.savefile_byte(423 + p) = .free_kick_accuracy Mod 128 + .Reaction * 128
                a.savefile_byte(424 + p) = .curling Mod 128 + .Playmaking * 128
                a.savefile_byte(425 + p) = .header Mod 128 + .Passing * 128
                a.savefile_byte(426 + p) = .jump Mod 128 + .Scoring * 128
                a.savefile_byte(427 + p) = .team_work_ability Mod 128 + .Scoring1_1 * 128
                a.savefile_byte(428 + p) = .technique Mod 128 + .Post_Player * 128
                a.savefile_byte(429 + p) = .aggression Mod 128 + .Lines * 128
                a.savefile_byte(430 + p) = .mentality Mod 128 + .Middle_Shooting * 128
                a.savefile_byte(431 + p) = .goal_keeping_skill Mod 128 + .Side * 128
                ' The bits these fields do not use keep what the file had.
                a.savefile_byte(432 + p) = a.savefile_byte(432 + p) Mod 8 + (.weak_foot_frequency - 1) * 8 + (.consistancy - 1) * 64
                a.savefile_byte(433 + p) = (a.savefile_byte(433 + p) \ 64) * 64 + (.weak_foot_accuracy - 1) * 8 + .fitness - 1
                a.savefile_byte(434 + p) = .Touch_Pass + .Outside * 2 + .Marking * 4 + .Sliding_Tackle * 8 + .Covering * 16 + .D_Line_Control * 32 + .Penalty_Stopper * 64 + .Stopper1_1 * 128
                a.savefile_byte(436 + p) = a.savefile_byte(436 + p) Mod 128 + .Long_Throw * 128
                a.savefile_byte(438 + p) = .grow
                a.savefile_byte(444 + p) = (a.savefile_byte(444 + p) \ 64) * 64 + .height - 148
                a.savefile_byte(500 + p) = .country Mod 256
                a.savefile_byte(501 + p) = .country \ 256
                a.savefile_byte(502 + p) = (a.savefile_byte(502 + p) \ 32) * 32 + .age - 15
            End With
        Next
        ' name1 has no place in this layout, so it is not written.
        For i = 0 To 257
            put_str(a.team(i).name, 1568504 + i * 576, 64)
            put_str(a.team(i).abbreviate, 1568574 + i * 576, 3)
        Next
        For i = 0 To 322
            put_str(a.team(i).name0, 1717110 + i * 156, 64)
        Next
        ' The CRC32 covers the file from byte 256 on, with its own slot at 264 zeroed, and is
        ' stored there low byte first.
        For i = 264 To 267
            a.savefile_byte(i) = 0
        Next
        Dim data As IO.Stream = New IO.MemoryStream(a.savefile_byte, 256, a.savefile_byte.Length - 256)
        crc32_int = CRC32.GetCrc32(data)
        BitConverter.GetBytes(crc32_int).CopyTo(a.savefile_byte, 264)

        savefiledialog.FileName = openfiledialog.FileName
        savefiledialog.Filter = "*.bin|*.bin"
        If savefiledialog.ShowDialog = DialogResult.OK Then
            My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, a.savefile_byte, False)
        End If
    End Sub

    ''' <summary>
    ''' One player row: row number, the 36 columns Dialogsearch_save searches, then two empty
    ''' subitems (the search marks the one at Columns.Count + 1).
    ''' </summary>
    Private Function man_row(ByVal row As Integer, ByVal i As Integer) As String()
        Dim nation As String
        With a.man(i)
            If a.language = "Chinese" Then nation = a.nameofcountry_cn(.country) Else nation = a.nameofcountry_en(.country)
            Return New String() {row, .name, .id, .attack, .defence, .balance, .stamina, .topspeed, .acceleration, .response, .agility, _
                .dribble_accuracy, .dribble_speed, .short_pass_accuracy, .short_pass_speed, .long_pass_accuracy, .long_pass_speed, _
                .shot_accuracy, .shot_power, .shot_technique, .free_kick_accuracy, .curling, .header, .jump, .team_work_ability, _
                .technique, .aggression, .mentality, .goal_keeping_skill, .fitness, .weak_foot_accuracy, .weak_foot_frequency, _
                .consistancy, .grow, .height, nation, .age, "", ""}
        End With
    End Function

    Private Function team_row(ByVal i As Integer) As String()
        Return New String() {i, a.team(i).name, a.team(i).name0, a.team(i).name1, a.team(i).abbreviate, "", ""}
    End Function

    Private Sub man_columns()
        Dim h As String
        ListView2.Clear()
        If a.language = "Chinese" Then
            h = "序号,球员,ID,攻击,防守,平衡,体力,极限速度,启动速度,反应,敏捷,带球精度,带球速度,短传精度,短传速度,长传精度,长传速度,射门精度,射门力量,射门技巧,任意球精度,弧度,头球,弹跳,配合,技术,侵略,心理素质,门将,适应能力,非惯用脚精度,非惯用脚频度,受伤耐性,成长曲线,身高,国籍,年龄"
        Else
            h = "No,Players,ID,Attack,Defence,Balance,Stamina,Top Speed,Acceleration,Response,Agility,Dribble Accuracy,Dribble Speed,Short Pass Accuracy,Short Pass Speed,Long Pass Accuracy,Long Pass Speed,Shot Accuracy,Shot Power,Shot Technique,Free Kick Accuracy,Curling,Header,Jump,Team Work Ability,Technique,Aggression,Mentality,Goal Keeping Skill,Fitness,WF-accuracy,WF-frequency,Consistancy,Grow,Height,Nation,Age"
        End If
        For Each c As String In h.Split(","c)
            ListView2.Columns.Add(c, 80)
        Next
    End Sub

    Private Sub 显示全体球员ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示全体球员ToolStripMenuItem.Click
        Dim i As Integer
        a.modifytype = "all players"
        man_columns()
        ListView2.BeginUpdate()
        For i = 0 To 6658
            ListView2.Items.Add(New ListViewItem(man_row(i, i)))
        Next
        ListView2.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lists the 32 roster slots of the team selected in ListView1.
    ''' </summary>
    Private Sub 显示球队成员ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示球队成员ToolStripMenuItem.Click
        Dim i1 As Integer
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        ReDim a.userow(0)
        a.userow(0) = Val(ListView1.SelectedItems(0).Text)
        a.modifytype = "team_member"
        man_columns()
        For i1 = 0 To 31
            ListView2.Items.Add(New ListViewItem(man_row(i1, a.id(a.team(a.userow(0)).member_id(i1)))))
        Next
    End Sub

    Private Sub 显示球队名ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示球队名ToolStripMenuItem.Click
        Dim i1 As Integer
        a.modifytype = "teamname"
        ListView2.Clear()
        Select Case a.language
            Case "Chinese"
                ListView2.Columns.Add("序号", 40)
                ListView2.Columns.Add("球队", 150)
                ListView2.Columns.Add("队名0", 150)
                ListView2.Columns.Add("队名1", 150)
                ListView2.Columns.Add("缩写", 60)
            Case "English"
                ListView2.Columns.Add("No", 40)
                ListView2.Columns.Add("Team", 150)
                ListView2.Columns.Add("Nameofteam0", 150)
                ListView2.Columns.Add("Nameofteam1", 150)
                ListView2.Columns.Add("Abbreviate", 60)
        End Select
        For i1 = 0 To 322
            ListView2.Items.Add(New ListViewItem(team_row(i1)))
        Next
    End Sub

    Private Sub ListView2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown
        Select Case a.modifytype
            Case "all players", "team_member"
                ListView2.ContextMenuStrip = ContextMenuStripplayer
            Case "teamname"
                ListView2.ContextMenuStrip = ContextMenuStripteamname
        End Select
    End Sub

    Private Sub 修改球员ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改球员ToolStripMenuItem.Click
        Dim i1 As Integer
        If ListView2.SelectedItems.Count > 0 Then
            ReDim a.userow2(ListView2.SelectedItems.Count - 1)
            For i1 = 0 To ListView2.SelectedItems.Count - 1
                ' Column 2 holds the player id, mapped through a.id to the record index.
                a.userow2(i1) = a.id(Val(ListView2.SelectedItems(i1).SubItems(2).Text))
            Next
            a.userow2_count = ListView2.SelectedItems.Count
            ' The dialog enables this form again when it closes.
            Dialogpes2008save_players_ability.Show()
            Me.Enabled = False
        End If
    End Sub

    Private Sub 队名修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 队名修改ToolStripMenuItem.Click
        If ListView2.SelectedItems.Count > 0 Then
            ReDim a.userow1(0)
            a.userow1(0) = Val(ListView2.SelectedItems(0).Text)
            teamname_item = ListView2.SelectedItems(0)
            a.modifiedteam = a.team(a.userow1(0))
            PropertyGrid1.SelectedObject = a_teamname
            ' The grid may already hold a_teamname; this reads the new team's values.
            PropertyGrid1.Refresh()
        End If
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        a.savetype.teamname = 2
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Applies the staged edits: each player field whose saveman_b flag is set goes from
    ''' modifiedman to every selected record and row, and a team-name edit goes from modifiedteam
    ''' to its team and row.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim j, k As Integer
        Dim s() As String
        If a.savetype.players_ability = 2 Then
            For j = 0 To a.userow2.Length - 1
                With a.man(a.userow2(j))
                    If a.saveman_b.man_name_b Then .name = a.modifiedman.name
                    If a.saveman_b.man_backname_b Then .backname = a.modifiedman.backname
                    If a.saveman_b.man_attack_b Then .attack = a.modifiedman.attack
                    If a.saveman_b.man_defence_b Then .defence = a.modifiedman.defence
                    If a.saveman_b.man_balance_b Then .balance = a.modifiedman.balance
                    If a.saveman_b.man_stamina_b Then .stamina = a.modifiedman.stamina
                    If a.saveman_b.man_topspeed_b Then .topspeed = a.modifiedman.topspeed
                    If a.saveman_b.man_acceleration_b Then .acceleration = a.modifiedman.acceleration
                    If a.saveman_b.man_response_b Then .response = a.modifiedman.response
                    If a.saveman_b.man_agility_b Then .agility = a.modifiedman.agility
                    If a.saveman_b.man_dribble_accuracy_b Then .dribble_accuracy = a.modifiedman.dribble_accuracy
                    If a.saveman_b.man_dribble_speed_b Then .dribble_speed = a.modifiedman.dribble_speed
                    If a.saveman_b.man_short_pass_accuracy_b Then .short_pass_accuracy = a.modifiedman.short_pass_accuracy
                    If a.saveman_b.man_short_pass_speed_b Then .short_pass_speed = a.modifiedman.short_pass_speed
                    If a.saveman_b.man_long_pass_accuracy_b Then .long_pass_accuracy = a.modifiedman.long_pass_accuracy
                    If a.saveman_b.man_long_pass_speed_b Then .long_pass_speed = a.modifiedman.long_pass_speed
                    If a.saveman_b.man_shot_accuracy_b Then .shot_accuracy = a.modifiedman.shot_accuracy
                    If a.saveman_b.man_shot_power_b Then .shot_power = a.modifiedman.shot_power
                    If a.saveman_b.man_shot_technique_b Then .shot_technique = a.modifiedman.shot_technique
                    If a.saveman_b.man_free_kick_accuracy_b Then .free_kick_accuracy = a.modifiedman.free_kick_accuracy
                    If a.saveman_b.man_curling_b Then .curling = a.modifiedman.curling
                    If a.saveman_b.man_header_b Then .header = a.modifiedman.header
                    If a.saveman_b.man_jump_b Then .jump = a.modifiedman.jump
                    If a.saveman_b.man_team_work_ability_b Then .team_work_ability = a.modifiedman.team_work_ability
                    If a.saveman_b.man_technique_b Then .technique = a.modifiedman.technique
                    If a.saveman_b.man_aggression_b Then .aggression = a.modifiedman.aggression
                    If a.saveman_b.man_mentality_b Then .mentality = a.modifiedman.mentality
                    If a.saveman_b.man_goal_keeping_skill_b Then .goal_keeping_skill = a.modifiedman.goal_keeping_skill
                    If a.saveman_b.man_fitness_b Then .fitness = a.modifiedman.fitness
                    If a.saveman_b.man_weak_foot_accuracy_b Then .weak_foot_accuracy = a.modifiedman.weak_foot_accuracy
                    If a.saveman_b.man_weak_foot_frequency_b Then .weak_foot_frequency = a.modifiedman.weak_foot_frequency
                    If a.saveman_b.man_consistancy_b Then .consistancy = a.modifiedman.consistancy
                    If a.saveman_b.man_grow_b Then .grow = a.modifiedman.grow
                    If a.saveman_b.man_height_b Then .height = a.modifiedman.height
                    If a.saveman_b.man_country_b Then .country = a.modifiedman.country
                    If a.saveman_b.man_age_b Then .age = a.modifiedman.age
                    If a.saveman_b.man_gk_b Then .gk = a.modifiedman.gk
                    If a.saveman_b.man_cwp_b Then .cwp = a.modifiedman.cwp
                    If a.saveman_b.man_cb_b Then .cb = a.modifiedman.cb
                    If a.saveman_b.man_sb_b Then .sb = a.modifiedman.sb
                    If a.saveman_b.man_dmf_b Then .dmf = a.modifiedman.dmf
                    If a.saveman_b.man_wb_b Then .wb = a.modifiedman.wb
                    If a.saveman_b.man_cmf_b Then .cmf = a.modifiedman.cmf
                    If a.saveman_b.man_smf_b Then .smf = a.modifiedman.smf
                    If a.saveman_b.man_amf_b Then .amf = a.modifiedman.amf
                    If a.saveman_b.man_wf_b Then .wf = a.modifiedman.wf
                    If a.saveman_b.man_ss_b Then .ss = a.modifiedman.ss
                    If a.saveman_b.man_cf_b Then .cf = a.modifiedman.cf
                    If a.saveman_b.man_Dribbling_b Then .Dribbling = a.modifiedman.Dribbling
                    If a.saveman_b.man_Tacticaldribbling_b Then .Tacticaldribbling = a.modifiedman.Tacticaldribbling
                    If a.saveman_b.man_Positioning_b Then .Positioning = a.modifiedman.Positioning
                    If a.saveman_b.man_Reaction_b Then .Reaction = a.modifiedman.Reaction
                    If a.saveman_b.man_Playmaking_b Then .Playmaking = a.modifiedman.Playmaking
                    If a.saveman_b.man_Passing_b Then .Passing = a.modifiedman.Passing
                    If a.saveman_b.man_Scoring_b Then .Scoring = a.modifiedman.Scoring
                    If a.saveman_b.man_1_1_Scoring_b Then .Scoring1_1 = a.modifiedman.Scoring1_1
                    If a.saveman_b.man_Post_Player_b Then .Post_Player = a.modifiedman.Post_Player
                    If a.saveman_b.man_Lines_b Then .Lines = a.modifiedman.Lines
                    If a.saveman_b.man_Middle_Shooting_b Then .Middle_Shooting = a.modifiedman.Middle_Shooting
                    If a.saveman_b.man_Side_b Then .Side = a.modifiedman.Side
                    If a.saveman_b.man_Centre_b Then .Centre = a.modifiedman.Centre
                    If a.saveman_b.man_Penalties_b Then .Penalties = a.modifiedman.Penalties
                    If a.saveman_b.man_1_Touch_Pass_b Then .Touch_Pass = a.modifiedman.Touch_Pass
                    If a.saveman_b.man_Outside_b Then .Outside = a.modifiedman.Outside
                    If a.saveman_b.man_Marking_b Then .Marking = a.modifiedman.Marking
                    If a.saveman_b.man_Sliding_Tackle_b Then .Sliding_Tackle = a.modifiedman.Sliding_Tackle
                    If a.saveman_b.man_Covering_b Then .Covering = a.modifiedman.Covering
                    If a.saveman_b.man_D_Line_Control_b Then .D_Line_Control = a.modifiedman.D_Line_Control
                    If a.saveman_b.man_Penalty_Stopper_b Then .Penalty_Stopper = a.modifiedman.Penalty_Stopper
                    If a.saveman_b.man_1_On_1_Stopper_b Then .Stopper1_1 = a.modifiedman.Stopper1_1
                    If a.saveman_b.man_Long_Throw_b Then .Long_Throw = a.modifiedman.Long_Throw
                End With
                ' userow2 was filled from SelectedItems in the same order, and the form stayed
                ' disabled while the dialog was open.
                s = man_row(0, a.userow2(j))
                For k = 1 To 36
                    ListView2.SelectedItems(j).SubItems(k).Text = s(k)
                Next
            Next
            a.savetype.players_ability = 0
        End If
        If a.savetype.teamname = 2 Then
            With a.team(a.userow1(0))
                .name = a.modifiedteam.name
                .name0 = a.modifiedteam.name0
                .name1 = a.modifiedteam.name1
                .abbreviate = a.modifiedteam.abbreviate
            End With
            s = team_row(a.userow1(0))
            For k = 1 To 4
                teamname_item.SubItems(k).Text = s(k)
            Next
            a.savetype.teamname = 0
        End If
        Timer1.Enabled = False
    End Sub

    Private Sub 搜索ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 搜索ToolStripMenuItem.Click
        Dialogsearch_save.Show()
    End Sub

    Private Sub 语言选择ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 语言选择ToolStripMenuItem.Click
        ChineseToolStripMenuItem.Checked = (a.language = "Chinese")
        EnglishToolStripMenuItem.Checked = (a.language <> "Chinese")
    End Sub

    Private Sub ChineseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChineseToolStripMenuItem.Click
        a.language = "Chinese"
        文件ToolStripMenuItem.Text = "文件"
        打开ToolStripMenuItem.Text = "打开"
        保存ToolStripMenuItem.Text = "保存"
        修改ToolStripMenuItem.Text = "修改"
        显示全体球员ToolStripMenuItem.Text = "显示全体球员"
        显示球队成员ToolStripMenuItem.Text = "显示球队成员"
        显示球队名ToolStripMenuItem.Text = "显示球队名"
        搜索ToolStripMenuItem.Text = "搜索"
        语言选择ToolStripMenuItem.Text = "语言选择"
        ChineseToolStripMenuItem.Text = "简体中文"
        EnglishToolStripMenuItem.Text = "英文English"
        帮助ToolStripMenuItem.Text = "帮助"
        关于ToolStripMenuItem.Text = "关于"
        使用说明ToolStripMenuItem.Text = "使用说明"
        更新历史ToolStripMenuItem.Text = "更新历史"
        修改球员ToolStripMenuItem.Text = "修改球员"
        队名修改ToolStripMenuItem.Text = "队名修改"
    End Sub

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        a.language = "English"
        文件ToolStripMenuItem.Text = "File"
        打开ToolStripMenuItem.Text = "Open"
        保存ToolStripMenuItem.Text = "Save"
        修改ToolStripMenuItem.Text = "Edit"
        显示全体球员ToolStripMenuItem.Text = "All Players"
        显示球队成员ToolStripMenuItem.Text = "Team Players"
        显示球队名ToolStripMenuItem.Text = "Name Of The Teams"
        搜索ToolStripMenuItem.Text = "Search"
        语言选择ToolStripMenuItem.Text = "Language"
        ChineseToolStripMenuItem.Text = "Chinese"
        EnglishToolStripMenuItem.Text = "English"
        帮助ToolStripMenuItem.Text = "Help"
        关于ToolStripMenuItem.Text = "About"
        使用说明ToolStripMenuItem.Text = "Read Me"
        更新历史ToolStripMenuItem.Text = "History"
        修改球员ToolStripMenuItem.Text = "Edit Players"
        队名修改ToolStripMenuItem.Text = "Edit The Name"
    End Sub

    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\about.txt")
    End Sub

    Private Sub 使用说明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使用说明ToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\readme\KONAMI\" & game_choice & "\readme.txt")
    End Sub

    Private Sub 更新历史ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更新历史ToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\history.txt")
    End Sub
End Class
