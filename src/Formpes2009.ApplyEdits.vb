Imports System.Text
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies what a dialog staged (its writetype/savetype member at 2): the flagged fields of the
    ''' modified* record go into the selected records, whose raw bytes are then encoded again for
    ''' 内存写入 and the save code. The member is then set to 1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i, j As Integer
        Timer1.Enabled = False
        If a.writetype.blman = 2 Then
            If game_choice = "pes2010" Then
                copy_man(a.blman, a.modifiedman, a.blman_b)
                encode2010(a.blman)
            Else
                copy_man(a.blman, a.modifiedblman, a.blman_b)
            End If
            If a.blman_b.man_name_b Then a.blman.name_byte = Encoding.Unicode.GetBytes(a.blman.name)
            If a.blman_b.man_backname_b Then a.blman.backname_byte = Encoding.ASCII.GetBytes(a.blman.backname)
            a.writetype.blman = 1
        End If
        If a.writetype.rude = 2 Then
            If a.rude_b.wholetraining_b Then a.rude.wholetraining = a.modifiedrude.wholetraining
            If a.rude_b.singletraining_b Then a.rude.singletraining = a.modifiedrude.singletraining
            If a.rude_b.mldate1_b Then a.rude.mldate1 = a.modifiedrude.mldate1
            If a.rude_b.mldate2_b Then a.rude.mldate2 = a.modifiedrude.mldate2
            If a.rude_b.ml_frequency_b Then a.rude.ml_frequency = a.modifiedrude.ml_frequency
            If a.rude_b.myteamname_b Then a.rude.myteamname = a.modifiedrude.myteamname
            a.rude.ml_frequency1 = a.rude.ml_frequency1 - a.rude.ml_frequency1 Mod 8 + a.rude.ml_frequency
            If a.rude_b.myteamname_b Then a.rude.myteamname_byte = Encoding.UTF8.GetBytes(a.rude.myteamname)
            a.writetype.rude = 1
        End If
        If a.writetype.mlclub = 2 Then
            For i = 0 To a.userow.Length - 1
                If a.mlclub_b.mlmoney_b Then a.mlclub(a.userow(i)).mlmoney = a.modifiedmlclub.mlmoney
                If a.mlclub_b.transfer_b Then a.mlclub(a.userow(i)).transfer = a.modifiedmlclub.transfer
                Dim row As ListViewItem = row_of(ListView1, a.userow(i))
                If row IsNot Nothing Then row.SubItems(2).Text = a.mlclub(a.userow(i)).mlmoney : row.SubItems(3).Text = a.mlclub(a.userow(i)).transfer
            Next
            a.writetype.mlclub = 1
        End If
        If a.writetype.mlclubplayer = 2 Or a.writetype.blclubplayer = 2 Then
            For i = 0 To a.userow.Length - 1
                For j = 0 To a.userow1.Length - 1
                    With a.mlclub(a.userow(i))
                        If a.mlclub_b.id_b Then .id(a.userow1(j)) = a.modifiedmlclub.id(0)
                        If a.mlclub_b.number_b Then .number(a.userow1(j)) = a.modifiedmlclub.number(0)
                        If a.mlclub_b.state_b Then .state(a.userow1(j)) = a.modifiedmlclub.state(0)
                        If a.mlclub_b.physicalforce_b Then .physicalforce(a.userow1(j)) = a.modifiedmlclub.physicalforce(0)
                        If a.mlclub_b.tire_b Then .tire(a.userow1(j)) = a.modifiedmlclub.tire(0)
                        If a.mlclub_b.compact_b Then .compact(a.userow1(j)) = a.modifiedmlclub.compact(0)
                        If a.mlclub_b.wage_b Then .wage(a.userow1(j)) = a.modifiedmlclub.wage(0)
                        If a.mlclub_b.id_b Then .id0(a.userow1(j)) = .id(a.userow1(j)) Mod 65536 : .id1(a.userow1(j)) = .id(a.userow1(j)) \ 65536
                    End With
                Next
            Next
            For Each r As Integer In a.userow1
                Dim row As ListViewItem = row_of(ListView2, r)
                If row Is Nothing Then Continue For
                With a.mlclub(a.userow(0))
                    row.SubItems(1).Text = .id(r)
                    row.SubItems(2).Text = If(a.writetype.blclubplayer = 2, If(a.player_name.Contains(.id(r)), a.player_name(.id(r)), ""), a.mlman(a.id(.id(r))).name)
                    row.SubItems(3).Text = .number(r)
                    row.SubItems(4).Text = If(a.writetype.blclubplayer = 2, .state(r), .state(r) Mod 16)
                    row.SubItems(5).Text = .physicalforce(r)
                    row.SubItems(6).Text = .tire(r)
                    row.SubItems(7).Text = .compact(r)
                    row.SubItems(8).Text = .wage(r)
                End With
            Next
            If a.writetype.mlclubplayer = 2 Then a.writetype.mlclubplayer = 1
            If a.writetype.blclubplayer = 2 Then a.writetype.blclubplayer = 1
        End If
        If a.writetype.alleditman = 2 Or a.writetype.alleditman_add = 2 Then
            For Each p As Integer In a.userow3
                If a.writetype.alleditman = 2 Then copy_man(a.man(p), a.modifiedman, a.man_b)
                If a.man_b.man_name_b Then a.man(p).name_byte = Encoding.UTF8.GetBytes(a.man(p).name)
                If a.man_b.man_backname_b Then a.man(p).backname_byte = Encoding.UTF8.GetBytes(a.man(p).backname)
                For k As Integer = 0 To 44
                    a.man(p).lp(50 + k) = If(k < a.man(p).name_byte.Length, a.man(p).name_byte(k), 0)
                Next
                For k As Integer = 0 To 15
                    a.man(p).lp(96 + k) = If(k < a.man(p).backname_byte.Length, a.man(p).backname_byte(k), 0)
                Next
                encode2010(a.man(p))
            Next
            For i = 0 To a.userow1.Length - 1
                show_man(a.userow1(i), a.man(a.userow3(0, i)))
            Next
            If a.writetype.alleditman_add = 2 Then a.modifytype = Replace(a.modifytype, " +", "")
            a.writetype.alleditman = If(a.writetype.alleditman = 2, 1, a.writetype.alleditman)
            a.writetype.teameditman = If(a.writetype.teameditman = 2, 1, a.writetype.teameditman)
            a.writetype.nationeditman = If(a.writetype.nationeditman = 2, 1, a.writetype.nationeditman)
            a.writetype.alleditman_add = If(a.writetype.alleditman_add = 2, 1, a.writetype.alleditman_add)
            a.writetype.teameditman_add = If(a.writetype.teameditman_add = 2, 1, a.writetype.teameditman_add)
            a.writetype.nationeditman_add = If(a.writetype.nationeditman_add = 2, 1, a.writetype.nationeditman_add)
        End If
        If a.writetype.pes2010mlteammenber = 2 Then
            For Each p As Integer In a.userow3
                With a.pes2010mlteam_menber(p)
                    If a.pes2010mlteam_menber_b.menber_id Then .menber_id = a.modifiedpes2010mlteam_menber.menber_id
                    If a.pes2010mlteam_menber_b.number Then .number = a.modifiedpes2010mlteam_menber.number
                    If a.pes2010mlteam_menber_b.condition Then .condition = a.modifiedpes2010mlteam_menber.condition
                    If a.pes2010mlteam_menber_b.stamina Then .stamina = a.modifiedpes2010mlteam_menber.stamina
                    If a.pes2010mlteam_menber_b.fatigue Then .fatigue = a.modifiedpes2010mlteam_menber.fatigue
                    If a.pes2010mlteam_menber_b.salary Then .salary = a.modifiedpes2010mlteam_menber.salary
                    If a.pes2010mlteam_menber_b.loyalty Then .loyalty = a.modifiedpes2010mlteam_menber.loyalty
                    If a.pes2010mlteam_menber_b.unhappy Then .unhappy = a.modifiedpes2010mlteam_menber.unhappy
                    For k As Integer = 0 To 3
                        .lp(k) = (.menber_id >> (8 * k)) And 255
                        .lp(284 + k) = (.salary >> (8 * k)) And 255
                    Next
                    .lp(8) = .number : .lp(16) = .condition : .lp(20) = .stamina : .lp(21) = .fatigue
                    .lp(288) = .loyalty Mod 256 : .lp(289) = .loyalty \ 256 : .lp(294) = .unhappy
                End With
            Next
            For i = 0 To a.userow1.Length - 1
                Dim row As ListViewItem = row_of(ListView2, a.userow1(i))
                If row Is Nothing Then Continue For
                With a.pes2010mlteam_menber(a.userow3(0, i))
                    If a.modifytype = "all ml players" Then row.SubItems(1).Text = If(a.mlman_number.ContainsKey(.menber_id), a.pes2010mlman(Val(a.mlman_number(.menber_id).ToString)).name, "") : row.SubItems(2).Text = .menber_id
                    row.SubItems(4).Text = .number
                    row.SubItems(5).Text = .condition
                    row.SubItems(6).Text = .stamina
                    row.SubItems(7).Text = .fatigue
                    row.SubItems(8).Text = .salary
                    row.SubItems(9).Text = .loyalty
                    row.SubItems(10).Text = .unhappy
                End With
            Next
            a.writetype.pes2010mlteammenber = 1
        End If
        If a.writetype.pes2010mlteam = 2 Then
            For Each p As Integer In a.userow0
                With a.pes2010mlteam(p)
                    If a.pes2010mlteam_b.fans(0) Then .fans(0) = a.modifiedpes2010mlteam.fans(0)
                    If a.pes2010mlteam_b.fans(1) Then .fans(1) = a.modifiedpes2010mlteam.fans(1)
                    If a.pes2010mlteam_b.name Then .name = a.modifiedpes2010mlteam.name : .name_byte = Encoding.UTF8.GetBytes(.name)
                    Dim row As ListViewItem = row_of(ListView1, p)
                    If row IsNot Nothing Then row.SubItems(2).Text = .name
                End With
            Next
            a.writetype.pes2010mlteam = 1
        End If
        If a.savetype.players_ability = 2 Then
            For i = 0 To a.userow2.Length - 1
                copy_man(a.man(a.userow2(i)), a.modifiedman, a.saveman_b)
                If a.saveman_b.man_name_b Then a.man(a.userow2(i)).name_byte = Encoding.UTF8.GetBytes(a.man(a.userow2(i)).name)
                If a.saveman_b.man_backname_b Then a.man(a.userow2(i)).backname_byte = Encoding.UTF8.GetBytes(a.man(a.userow2(i)).backname)
                show_man(a.userow1(i), a.man(a.userow2(i)))
            Next
            a.savetype.players_ability = 1
        End If
        If a.savetype.teamname = 2 Then
            For i = 0 To a.userow1.Length - 1
                With a.team(a.userow1(i))
                    If a.team_b.name_b Then .name = a.modifiedteam.name : .name_byte = Encoding.UTF8.GetBytes(.name)
                    If a.team_b.name0_b Then .name0 = a.modifiedteam.name0 : .name0_byte = Encoding.UTF8.GetBytes(.name0)
                    If a.team_b.abbreviate_b Then .abbreviate = a.modifiedteam.abbreviate : .abbreviate_byte = Encoding.ASCII.GetBytes(.abbreviate.PadRight(3, Chr(0)))
                    If a.team_b.abbreviate0_b Then .abbreviate0 = a.modifiedteam.abbreviate0 : .abbreviate0_byte = Encoding.ASCII.GetBytes(.abbreviate0.PadRight(3, Chr(0)))
                    Dim row As ListViewItem = row_of(ListView2, a.userow1(i))
                    If row IsNot Nothing Then row.SubItems(1).Text = .name : row.SubItems(2).Text = .abbreviate : row.SubItems(3).Text = .name0 : row.SubItems(4).Text = .abbreviate0
                End With
            Next
            a.savetype.teamname = 1
        End If
    End Sub

    ''' <summary>The row of lv whose first column shows n (row n until a sort or a search moves
    ''' the rows), or Nothing.</summary>
    Private Function row_of(ByVal lv As ListView, ByVal n As Integer) As ListViewItem
        If n >= 0 AndAlso n < lv.Items.Count AndAlso lv.Items(n).Text = CStr(n) Then Return lv.Items(n)
        Return If(lv.Items.Count > 0, lv.FindItemWithText(n, False, 0, False), Nothing)
    End Function

    ''' <summary>Shows player m's name and abilities in the ListView2 row whose first column shows
    ''' r (row r until a sort or a search moves the rows), in the columns the player lists fill.</summary>
    Private Sub show_man(ByVal r As Integer, ByVal m As Classpessave.man1)
        r = ListView2.Items.IndexOf(row_of(ListView2, r))
        If r < 0 Then Exit Sub
        ListView2.Items(r).SubItems(1).Text = m.name
        ListView2.Items(r).SubItems(3).Text = m.attack
        ListView2.Items(r).SubItems(4).Text = m.defence
        ListView2.Items(r).SubItems(5).Text = m.balance
        ListView2.Items(r).SubItems(6).Text = m.stamina
        ListView2.Items(r).SubItems(7).Text = m.topspeed
        ListView2.Items(r).SubItems(8).Text = m.acceleration
        ListView2.Items(r).SubItems(9).Text = m.response
        ListView2.Items(r).SubItems(10).Text = m.agility
        ListView2.Items(r).SubItems(11).Text = m.dribble_accuracy
        ListView2.Items(r).SubItems(12).Text = m.dribble_speed
        ListView2.Items(r).SubItems(13).Text = m.short_pass_accuracy
        ListView2.Items(r).SubItems(14).Text = m.short_pass_speed
        ListView2.Items(r).SubItems(15).Text = m.long_pass_accuracy
        ListView2.Items(r).SubItems(16).Text = m.long_pass_speed
        ListView2.Items(r).SubItems(17).Text = m.shot_accuracy
        ListView2.Items(r).SubItems(18).Text = m.shot_power
        ListView2.Items(r).SubItems(19).Text = m.shot_technique
        ListView2.Items(r).SubItems(20).Text = m.free_kick_accuracy
        ListView2.Items(r).SubItems(21).Text = m.curling
        ListView2.Items(r).SubItems(22).Text = m.header
        ListView2.Items(r).SubItems(23).Text = m.jump
        ListView2.Items(r).SubItems(24).Text = m.team_work_ability
        ListView2.Items(r).SubItems(25).Text = m.technique
        ListView2.Items(r).SubItems(26).Text = m.aggression
        ListView2.Items(r).SubItems(27).Text = m.mentality
        ListView2.Items(r).SubItems(28).Text = m.goal_keeping_skill
    End Sub

    ''' <summary>
    ''' Copies the flagged fields of m into d (an *_add value, when set, is added instead), then
    ''' packs them into the raw bytes the save and memory code write.
    ''' </summary>
    Private Sub copy_man(ByRef d As Classpessave.man1, ByVal m As Classpessave.man1, ByVal b As Classpessave.man1_b)
        If b.player_index Then d.player_index = CType(m.player_index.Clone(), UInteger())
        If b.bl_frequency_b Then d.bl_frequency = m.bl_frequency
        If b.man_1_1_Scoring_b Then d.Scoring1_1 = m.Scoring1_1
        If b.man_1_On_1_Stopper_b Then d.Stopper1_1 = m.Stopper1_1
        If b.man_1_Touch_Pass_b Then d.Touch_Pass = m.Touch_Pass
        If b.man_Centre_b Then d.Centre = m.Centre
        If b.man_Covering_b Then d.Covering = m.Covering
        If b.man_D_Line_Control_b Then d.D_Line_Control = m.D_Line_Control
        If b.man_Dribbling_b Then d.Dribbling = m.Dribbling
        If b.man_Lines_b Then d.Lines = m.Lines
        If b.man_Long_Throw_b Then d.Long_Throw = m.Long_Throw
        If b.man_Marking_b Then d.Marking = m.Marking
        If b.man_Middle_Shooting_b Then d.Middle_Shooting = m.Middle_Shooting
        If b.man_Outside_b Then d.Outside = m.Outside
        If b.man_Passing_b Then d.Passing = m.Passing
        If b.man_Penalties_b Then d.Penalties = m.Penalties
        If b.man_Penalty_Stopper_b Then d.Penalty_Stopper = m.Penalty_Stopper
        If b.man_Playmaking_b Then d.Playmaking = m.Playmaking
        If b.man_Positioning_b Then d.Positioning = m.Positioning
        If b.man_Post_Player_b Then d.Post_Player = m.Post_Player
        If b.man_Reaction_b Then d.Reaction = m.Reaction
        If b.man_Scoring_b Then d.Scoring = m.Scoring
        If b.man_Side_b Then d.Side = m.Side
        If b.man_Sliding_Tackle_b Then d.Sliding_Tackle = m.Sliding_Tackle
        If b.man_Tacticaldribbling_b Then d.Tacticaldribbling = m.Tacticaldribbling
        If b.man_acceleration_b Then If m.acceleration_add <> 0 Then d.acceleration = d.acceleration + m.acceleration_add Else d.acceleration = m.acceleration
        If b.man_age_b Then If m.age_add <> 0 Then d.age = d.age + m.age_add Else d.age = m.age
        If b.man_aggression_b Then If m.aggression_add <> 0 Then d.aggression = d.aggression + m.aggression_add Else d.aggression = m.aggression
        If b.man_agility_b Then If m.agility_add <> 0 Then d.agility = d.agility + m.agility_add Else d.agility = m.agility
        If b.man_amf_b Then d.amf = m.amf
        If b.man_attack_b Then If m.attack_add <> 0 Then d.attack = d.attack + m.attack_add Else d.attack = m.attack
        If b.man_backname_b Then d.backname = m.backname
        If b.man_balance0_b Then d.balance0 = m.balance0
        If b.man_balance_b Then If m.balance_add <> 0 Then d.balance = d.balance + m.balance_add Else d.balance = m.balance
        If b.man_cb_b Then d.cb = m.cb
        If b.man_cf_b Then d.cf = m.cf
        If b.man_cmf_b Then d.cmf = m.cmf
        If b.man_consistancy_b Then If m.consistancy_add <> 0 Then d.consistancy = d.consistancy + m.consistancy_add Else d.consistancy = m.consistancy
        If b.man_country_b Then d.country = m.country
        If b.man_curling_b Then If m.curling_add <> 0 Then d.curling = d.curling + m.curling_add Else d.curling = m.curling
        If b.man_cwp_b Then d.cwp = m.cwp
        If b.man_defence_b Then If m.defence_add <> 0 Then d.defence = d.defence + m.defence_add Else d.defence = m.defence
        If b.man_dmf_b Then d.dmf = m.dmf
        If b.man_dribble_accuracy_b Then If m.dribble_accuracy_add <> 0 Then d.dribble_accuracy = d.dribble_accuracy + m.dribble_accuracy_add Else d.dribble_accuracy = m.dribble_accuracy
        If b.man_dribble_speed_b Then If m.dribble_speed_add <> 0 Then d.dribble_speed = d.dribble_speed + m.dribble_speed_add Else d.dribble_speed = m.dribble_speed
        If b.man_dribbling0_b Then d.dribbling0 = m.dribbling0
        If b.man_fitness_b Then If m.fitness_add <> 0 Then d.fitness = d.fitness + m.fitness_add Else d.fitness = m.fitness
        If b.man_free_kick_accuracy_b Then If m.free_kick_accuracy_add <> 0 Then d.free_kick_accuracy = d.free_kick_accuracy + m.free_kick_accuracy_add Else d.free_kick_accuracy = m.free_kick_accuracy
        If b.man_gk_b Then d.gk = m.gk
        If b.man_goal_keeping_skill_b Then If m.goal_keeping_skill_add <> 0 Then d.goal_keeping_skill = d.goal_keeping_skill + m.goal_keeping_skill_add Else d.goal_keeping_skill = m.goal_keeping_skill
        If b.man_grow_b Then d.grow = m.grow
        If b.man_habitual_foot_b Then d.habitual_foot = m.habitual_foot
        If b.man_header_b Then If m.header_add <> 0 Then d.header = d.header + m.header_add Else d.header = m.header
        If b.man_height_b Then If m.height_add <> 0 Then d.height = d.height + m.height_add Else d.height = m.height
        If b.man_jump_b Then If m.jump_add <> 0 Then d.jump = d.jump + m.jump_add Else d.jump = m.jump
        If b.man_kicking0_b Then d.kicking0 = m.kicking0
        If b.man_long_pass_accuracy_b Then If m.long_pass_accuracy_add <> 0 Then d.long_pass_accuracy = d.long_pass_accuracy + m.long_pass_accuracy_add Else d.long_pass_accuracy = m.long_pass_accuracy
        If b.man_long_pass_speed_b Then If m.long_pass_speed_add <> 0 Then d.long_pass_speed = d.long_pass_speed + m.long_pass_speed_add Else d.long_pass_speed = m.long_pass_speed
        If b.man_mentality_b Then If m.mentality_add <> 0 Then d.mentality = d.mentality + m.mentality_add Else d.mentality = m.mentality
        If b.man_name_b Then d.name = m.name
        If b.man_power0_b Then d.power0 = m.power0
        If b.man_response_b Then If m.response_add <> 0 Then d.response = d.response + m.response_add Else d.response = m.response
        If b.man_sb_b Then d.sb = m.sb
        If b.man_short_pass_accuracy_b Then If m.short_pass_accuracy_add <> 0 Then d.short_pass_accuracy = d.short_pass_accuracy + m.short_pass_accuracy_add Else d.short_pass_accuracy = m.short_pass_accuracy
        If b.man_short_pass_speed_b Then If m.short_pass_speed_add <> 0 Then d.short_pass_speed = d.short_pass_speed + m.short_pass_speed_add Else d.short_pass_speed = m.short_pass_speed
        If b.man_shot_accuracy_b Then If m.shot_accuracy_add <> 0 Then d.shot_accuracy = d.shot_accuracy + m.shot_accuracy_add Else d.shot_accuracy = m.shot_accuracy
        If b.man_shot_power_b Then If m.shot_power_add <> 0 Then d.shot_power = d.shot_power + m.shot_power_add Else d.shot_power = m.shot_power
        If b.man_shot_technique_b Then If m.shot_technique_add <> 0 Then d.shot_technique = d.shot_technique + m.shot_technique_add Else d.shot_technique = m.shot_technique
        If b.man_smf_b Then d.smf = m.smf
        If b.man_speed0_b Then d.speed0 = m.speed0
        If b.man_ss_b Then d.ss = m.ss
        If b.man_stamina0_b Then d.stamina0 = m.stamina0
        If b.man_stamina_b Then If m.stamina_add <> 0 Then d.stamina = d.stamina + m.stamina_add Else d.stamina = m.stamina
        If b.man_started_position_b Then d.started_position = m.started_position
        If b.man_team_work_ability_b Then If m.team_work_ability_add <> 0 Then d.team_work_ability = d.team_work_ability + m.team_work_ability_add Else d.team_work_ability = m.team_work_ability
        If b.man_technique_b Then If m.technique_add <> 0 Then d.technique = d.technique + m.technique_add Else d.technique = m.technique
        If b.man_topspeed_b Then If m.topspeed_add <> 0 Then d.topspeed = d.topspeed + m.topspeed_add Else d.topspeed = m.topspeed
        If b.man_wb_b Then d.wb = m.wb
        If b.man_weak_foot_accuracy_b Then If m.weak_foot_accuracy_add <> 0 Then d.weak_foot_accuracy = d.weak_foot_accuracy + m.weak_foot_accuracy_add Else d.weak_foot_accuracy = m.weak_foot_accuracy
        If b.man_weak_foot_frequency_b Then If m.weak_foot_frequency_add <> 0 Then d.weak_foot_frequency = d.weak_foot_frequency + m.weak_foot_frequency_add Else d.weak_foot_frequency = m.weak_foot_frequency
        If b.man_weight_b Then If m.weight_add <> 0 Then d.weight = d.weight + m.weight_add Else d.weight = m.weight
        If b.man_wf_b Then d.wf = m.wf
        d.attack1 = d.attack + d.gk * 128
        d.defence1 = d.defence + d.cwp * 128
        d.balance1 = d.balance + d.cb * 128
        d.stamina1 = d.stamina + d.sb * 128
        d.topspeed1 = d.topspeed + d.dmf * 128
        d.acceleration1 = d.acceleration + d.wb * 128
        d.response1 = d.response + d.cmf * 128
        d.agility1 = d.agility + d.smf * 128
        d.dribble_accuracy1 = d.dribble_accuracy + d.amf * 128
        d.dribble_speed1 = d.dribble_speed + d.wf * 128
        d.short_pass_accuracy1 = d.short_pass_accuracy + d.ss * 128
        d.short_pass_speed1 = d.short_pass_speed + d.cf * 128
        d.long_pass_accuracy1 = d.long_pass_accuracy + d.Penalties * 128
        d.long_pass_speed1 = d.long_pass_speed + d.Centre * 128
        d.shot_accuracy1 = d.shot_accuracy + d.Dribbling * 128
        d.shot_power1 = d.shot_power + d.Tacticaldribbling * 128
        d.shot_technique1 = d.shot_technique + d.Positioning * 128
        d.free_kick_accuracy1 = d.free_kick_accuracy + d.Reaction * 128
        d.curling1 = d.curling + d.Playmaking * 128
        d.header1 = d.header + d.Passing * 128
        d.jump1 = d.jump + d.Scoring * 128
        d.team_work_ability1 = d.team_work_ability + d.Scoring1_1 * 128
        d.technique1 = d.technique + d.Post_Player * 128
        d.aggression1 = d.aggression + d.Lines * 128
        d.mentality1 = d.mentality + d.Middle_Shooting * 128
        d.goal_keeping_skill1 = d.goal_keeping_skill + d.Side * 128
        d.habitual_foot1 = d.habitual_foot1 - d.habitual_foot1 Mod 2 + d.habitual_foot
        d.started_position1 = d.started_position1 Mod 16 + d.started_position * 16
        d.fitness_weak_foot_accuracy1 = d.fitness_weak_foot_accuracy1 - d.fitness_weak_foot_accuracy1 Mod 64 + (d.weak_foot_accuracy - 1) * 8 + d.fitness - 1
        d.weak_foot_frequency_consistancy1 = (d.consistancy - 1) * 64 + (d.weak_foot_frequency - 1) * 8 + d.weak_foot_frequency_consistancy1 Mod 8
        d.specialability1 = d.Touch_Pass + d.Outside * 2 + d.Marking * 4 + d.Sliding_Tackle * 8 + d.Covering * 16 + d.D_Line_Control * 32 + d.Penalty_Stopper * 64 + d.Stopper1_1 * 128
        d.specialability2 = d.specialability2 Mod 128 + d.Long_Throw * 128
        d.height1 = d.height1 - d.height1 Mod 64 + d.height - 148
        d.weight1 = d.weight1 - d.weight1 Mod 128 + d.weight
        d.age1 = d.age1 - d.age1 Mod 32 + d.age - 15
    End Sub
    ''' <summary>
    ''' Packs a pes2010 player's fields into its 220 raw bytes lp, as the open code reads them; bits
    ''' the open code does not read are kept.
    ''' </summary>
    Private Sub encode2010(ByRef d As Classpessave.man1)
        Dim cards() As Integer = {153, 5, 153, 6, 153, 7, 154, 0, 154, 1, 154, 2, 154, 3, 154, 4, 154, 5, 154, 6, 154, 7, 155, 0, 155, 1, 155, 2, 155, 3, 155, 4, 155, 5, 155, 6, 155, 7, 157, 0, 157, 1, 135, 7, 137, 7, 139, 7, 130, 7, 146, 0, 146, 1, 146, 2, 146, 3, 146, 4, 146, 5, 146, 6, 146, 7, 148, 7, 149, 5, 151, 2, 151, 3, 149, 7, 151, 7, 152, 0, 152, 1, 147, 7}
        d.lp(116) = d.lp(116) - d.lp(116) Mod 2 + d.habitual_foot
        d.lp(117) = d.lp(117) Mod 16 + d.started_position * 16
        d.lp(118) = d.attack + d.gk * 128
        d.lp(119) = d.defence + d.cwp * 128
        d.lp(120) = d.balance + d.cb * 128
        d.lp(121) = d.stamina + d.sb * 128
        d.lp(122) = d.topspeed + d.wb * 128
        d.lp(123) = d.acceleration + d.dmf * 128
        d.lp(124) = d.response + d.cmf * 128
        d.lp(125) = d.agility + d.smf * 128
        d.lp(126) = d.dribble_speed + d.amf * 128
        d.lp(127) = d.dribble_accuracy + d.wf * 128
        d.lp(128) = d.short_pass_accuracy + d.ss * 128
        d.lp(129) = d.short_pass_speed + d.cf * 128
        d.lp(130) = d.lp(130) - d.lp(130) Mod 128 + d.long_pass_accuracy
        d.lp(131) = d.lp(131) - d.lp(131) Mod 128 + d.long_pass_speed
        d.lp(132) = d.lp(132) - d.lp(132) Mod 128 + d.shot_accuracy
        d.lp(133) = d.lp(133) - d.lp(133) Mod 128 + d.shot_power
        d.lp(134) = d.lp(134) - d.lp(134) Mod 128 + d.shot_technique
        d.lp(135) = d.lp(135) - d.lp(135) Mod 128 + d.free_kick_accuracy
        d.lp(136) = d.lp(136) - d.lp(136) Mod 128 + d.curling
        d.lp(137) = d.lp(137) - d.lp(137) Mod 128 + d.header
        d.lp(138) = d.lp(138) - d.lp(138) Mod 128 + d.jump
        d.lp(139) = d.lp(139) - d.lp(139) Mod 128 + d.team_work_ability
        d.lp(140) = d.lp(140) - d.lp(140) Mod 128 + d.technique
        d.lp(141) = d.lp(141) - d.lp(141) Mod 128 + d.aggression
        d.lp(142) = d.lp(142) - d.lp(142) Mod 128 + d.mentality
        d.lp(143) = d.lp(143) - d.lp(143) Mod 128 + d.goal_keeping_skill
        d.lp(144) = (d.consistancy - 1) * 64 + (d.weak_foot_frequency - 1) * 8 + d.lp(144) Mod 8
        d.lp(145) = d.lp(145) - d.lp(145) Mod 64 + (d.weak_foot_accuracy - 1) * 8 + d.fitness - 1
        d.lp(150) = d.grow
        d.lp(160) = d.lp(160) - d.lp(160) Mod 64 + d.height - 148
        d.lp(161) = d.lp(161) - d.lp(161) Mod 128 + d.weight
        d.lp(216) = d.country Mod 256
        d.lp(217) = d.country \ 256
        d.lp(218) = d.lp(218) - d.lp(218) Mod 32 + d.age - 15
        For i As Integer = 0 To 41
            d.lp(cards(2 * i)) = (d.lp(cards(2 * i)) And Not (1UI << cards(2 * i + 1))) Or (d.player_index(i) << cards(2 * i + 1))
        Next
    End Sub

    ''' <summary>
    ''' Writes each memory group an edit left at 1 to the game, at the addresses 内存读取 reads them
    ''' from and with the same widths, then clears it.
    ''' </summary>
    Private Sub 内存写入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 内存写入ToolStripMenuItem.Click
        Dim i, j, k As Integer, t As UInt32
        Dim bl As UInt32 = a.startaddr_bl
        If a.writetype.blman = 1 Then
            With a.blman
                For k = 0 To 31
                    WriteProcessMemory(a.phandle, bl - 2359296 + 1400 + k, If(k < .name_byte.Length, .name_byte(k), 0), 1, 0)
                Next
                For k = 0 To 15
                    WriteProcessMemory(a.phandle, bl - 2359296 + 1432 + k, If(k < .backname_byte.Length, .backname_byte(k), 0), 1, 0)
                Next
                WriteProcessMemory(a.phandle, bl - 2752512 + 35552, .kicking0, 1, 0)
                WriteProcessMemory(a.phandle, bl - 2752512 + 35553, .dribbling0, 1, 0)
                WriteProcessMemory(a.phandle, bl - 2752512 + 35554, .balance0, 1, 0)
                WriteProcessMemory(a.phandle, bl - 2752512 + 35555, .power0, 1, 0)
                WriteProcessMemory(a.phandle, bl - 2752512 + 35556, .speed0, 1, 0)
                WriteProcessMemory(a.phandle, bl - 2752512 + 35557, .stamina0, 1, 0)
                WriteProcessMemory(a.phandle, bl - 3518883, .difficulty, 1, 0)
                WriteProcessMemory(a.phandle, bl - 3518879, .bl_frequency, 1, 0)
                Dim raw() As UInt32 = {.habitual_foot1, .started_position1, .attack1, .defence1, .balance1, .stamina1, .topspeed1, .acceleration1, .response1, .agility1, .dribble_accuracy1, .dribble_speed1, .short_pass_accuracy1, .short_pass_speed1, .long_pass_accuracy1, .long_pass_speed1, .shot_accuracy1, .shot_power1, .shot_technique1, .free_kick_accuracy1, .curling1, .header1, .jump1, .team_work_ability1, .technique1, .aggression1, .mentality1, .goal_keeping_skill1, .weak_foot_frequency_consistancy1, .fitness_weak_foot_accuracy1, .specialability1}
                For k = 0 To raw.Length - 1
                    WriteProcessMemory(a.phandle, bl + 16428 + 76 + k, raw(k), 1, 0)
                Next
                WriteProcessMemory(a.phandle, bl + 16428 + 108, .specialability2, 1, 0)
                WriteProcessMemory(a.phandle, bl + 16428 + 116, .height1, 1, 0)
                WriteProcessMemory(a.phandle, bl + 16428 + 117, .weight1, 1, 0)
                WriteProcessMemory(a.phandle, bl + 16428 + 172, .country, 1, 0)
                WriteProcessMemory(a.phandle, bl + 16428 + 174, .age1, 1, 0)
            End With
            a.writetype.blman = 0
        End If
        If a.writetype.rude = 1 Then
            If vertion = "1.2" Then
                WriteProcessMemory(a.phandle, &H522513, a.rude.wholetraining, 1, 0)
                WriteProcessMemory(a.phandle, &H522693, a.rude.singletraining, 1, 0)
            ElseIf vertion = "1.3" Then
                WriteProcessMemory(a.phandle, &H5224D3, a.rude.wholetraining, 1, 0)
                WriteProcessMemory(a.phandle, &H522653, a.rude.singletraining, 1, 0)
            Else
                WriteProcessMemory(a.phandle, &H4C8DD3, a.rude.wholetraining, 1, 0)
                WriteProcessMemory(a.phandle, &H4C8F53, a.rude.singletraining, 1, 0)
            End If
            WriteProcessMemory(a.phandle, bl - 3518879, a.rude.ml_frequency1, 1, 0)
            WriteProcessMemory(a.phandle, bl - 2980826 - 1, a.rude.mldate1, 1, 0)
            WriteProcessMemory(a.phandle, bl - 2980826, a.rude.mldate2, 1, 0)
            For k = 0 To 47
                WriteProcessMemory(a.phandle, bl + 98 + k, If(k < a.rude.myteamname_byte.Length, a.rude.myteamname_byte(k), 0), 1, 0)
            Next
            a.writetype.rude = 0
        End If
        If a.writetype.mlclub = 1 Or a.writetype.mlclubplayer = 1 Then
            For i = 0 To 191
                With a.mlclub(i)
                    WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232, .mlmoney, 4, 0)
                    WriteProcessMemory(a.phandle, bl - 2719234 + i, .transfer, 1, 0)
                    For j = 0 To 31
                        WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 108, .id0(j), 2, 0)
                        WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 110, .id1(j), 2, 0)
                        WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 114, .number(j), 1, 0)
                        WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 128, .state(j), 1, 0)
                        WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 129, .physicalforce(j), 1, 0)
                        WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 130, .tire(j), 1, 0)
                        ReadProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 133, t, 1, 0)
                        WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 133, .compact(j) * 4 + t Mod 4, 1, 0)
                        WriteProcessMemory(a.phandle, bl - 3498992 + i * 1232 + j * 32 + 136, .wage(j), 2, 0)
                    Next
                End With
            Next
            a.writetype.mlclub = 0
            a.writetype.mlclubplayer = 0
        End If
    End Sub
End Class
