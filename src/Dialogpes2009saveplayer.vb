Public Class Dialogpes2009saveplayer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formpes2009.a.savetype.players_ability = 2
        Formpes2009.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogpes2009saveplayer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formpes2009.Enabled = True
    End Sub

    Private Sub Dialogpes2009saveplayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Me.Text = game_choice
        Select Case Formpes2009.a.language
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
                Label1.Text = "国籍"
                For i = 0 To 131
                    ComboBoxcountry.Items.Add(CStr(Formpes2009.a.nation(i).id) & vbTab & Formpes2009.a.nation(i).name_cn)
                Next
            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
                Label1.Text = "Nationality"
                For i = 0 To 131
                    ComboBoxcountry.Items.Add(CStr(Formpes2009.a.nation(i).id) & vbTab & Formpes2009.a.nation(i).name_en)
                Next
        End Select
        Formpes2009.a.modifiedman = Formpes2009.a.man(Formpes2009.a.userow2(0))
        PropertyGrid1.SelectedObject = Formpes2009.a_man
        PropertyGrid2.SelectedObject = Formpes2009.a_man_add
        ComboBoxcountry.SelectedIndex = Formpes2009.a.nationid(Formpes2009.a.modifiedman.country)
        ' The flags are cleared after the country is set, so opening the dialog marks nothing.
        Formpes2009.a.saveman_b = New Classpessave.man1_b
    End Sub

    Private Sub ComboBoxcountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxcountry.SelectedIndexChanged
        Formpes2009.a.modifiedman.country = Formpes2009.a.nation(ComboBoxcountry.SelectedIndex).id
        Formpes2009.a.saveman_b.man_country_b = True
    End Sub

    Private Sub PropertyGrid_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged, PropertyGrid2.PropertyValueChanged
        Select Case e.ChangedItem.Label
            Case "00 GK" : Formpes2009.a.saveman_b.man_gk_b = True
            Case "01 CWP" : Formpes2009.a.saveman_b.man_cwp_b = True
            Case "02 CB" : Formpes2009.a.saveman_b.man_cb_b = True
            Case "03 SB" : Formpes2009.a.saveman_b.man_sb_b = True
            Case "04 DMF" : Formpes2009.a.saveman_b.man_dmf_b = True
            Case "05 WB" : Formpes2009.a.saveman_b.man_wb_b = True
            Case "06 CMF" : Formpes2009.a.saveman_b.man_cmf_b = True
            Case "07 SMF" : Formpes2009.a.saveman_b.man_smf_b = True
            Case "08 AMF" : Formpes2009.a.saveman_b.man_amf_b = True
            Case "09 WF" : Formpes2009.a.saveman_b.man_wf_b = True
            Case "10 SS" : Formpes2009.a.saveman_b.man_ss_b = True
            Case "11 CF" : Formpes2009.a.saveman_b.man_cf_b = True
            Case "00 球员名(Name)" : Formpes2009.a.saveman_b.man_name_b = True
            Case "01 球衣名(Backname)" : Formpes2009.a.saveman_b.man_backname_b = True
            Case "02 攻击(attack)" : Formpes2009.a.saveman_b.man_attack_b = True
            Case "03 防守(defence)" : Formpes2009.a.saveman_b.man_defence_b = True
            Case "04 平衡(balance)" : Formpes2009.a.saveman_b.man_balance_b = True
            Case "05 体力(stamina)" : Formpes2009.a.saveman_b.man_stamina_b = True
            Case "06 极限速度(topspeed)" : Formpes2009.a.saveman_b.man_topspeed_b = True
            Case "07 启动速度(acceleration)" : Formpes2009.a.saveman_b.man_acceleration_b = True
            Case "08 反应(response)" : Formpes2009.a.saveman_b.man_response_b = True
            Case "09 敏捷(agility)" : Formpes2009.a.saveman_b.man_agility_b = True
            Case "10 带球精度(dribble accuracy)" : Formpes2009.a.saveman_b.man_dribble_accuracy_b = True
            Case "11 带球速度(dribble speed)" : Formpes2009.a.saveman_b.man_dribble_speed_b = True
            Case "12 短传精度(short pass accuracy)" : Formpes2009.a.saveman_b.man_short_pass_accuracy_b = True
            Case "13 短传速度(short pass speed)" : Formpes2009.a.saveman_b.man_short_pass_speed_b = True
            Case "14 长传精度(long pass accuracy)" : Formpes2009.a.saveman_b.man_long_pass_accuracy_b = True
            Case "15 长传速度(long pass speed)" : Formpes2009.a.saveman_b.man_long_pass_speed_b = True
            Case "16 射门精度(shot accuracy)" : Formpes2009.a.saveman_b.man_shot_accuracy_b = True
            Case "17 射门力量(shot power)" : Formpes2009.a.saveman_b.man_shot_power_b = True
            Case "18 射门技巧(shot technique)" : Formpes2009.a.saveman_b.man_shot_technique_b = True
            Case "19 任意球精度(free kick accuracy)" : Formpes2009.a.saveman_b.man_free_kick_accuracy_b = True
            Case "20 弧度(curling)" : Formpes2009.a.saveman_b.man_curling_b = True
            Case "21 头球(header)" : Formpes2009.a.saveman_b.man_header_b = True
            Case "22 弹跳(jump)" : Formpes2009.a.saveman_b.man_jump_b = True
            Case "23 配合(team work ability)" : Formpes2009.a.saveman_b.man_team_work_ability_b = True
            Case "24 技术(technique)" : Formpes2009.a.saveman_b.man_technique_b = True
            Case "25 侵略(aggression)" : Formpes2009.a.saveman_b.man_aggression_b = True
            Case "26 心理素质(mentality)" : Formpes2009.a.saveman_b.man_mentality_b = True
            Case "27 门将(goal keeping skill)" : Formpes2009.a.saveman_b.man_goal_keeping_skill_b = True
            Case "28 成长曲线(grow)" : Formpes2009.a.saveman_b.man_grow_b = True
            Case "29 身高(height)" : Formpes2009.a.saveman_b.man_height_b = True
            Case "30 体重(weight)" : Formpes2009.a.saveman_b.man_weight_b = True
            Case "31 年龄(age)" : Formpes2009.a.saveman_b.man_age_b = True
            Case "00 环境适应(fitness)" : Formpes2009.a.saveman_b.man_fitness_b = True
            Case "01 非惯用脚使用技术(weak foot accuracy)" : Formpes2009.a.saveman_b.man_weak_foot_accuracy_b = True
            Case "02 非惯用脚使用频率(weak foot frequency)" : Formpes2009.a.saveman_b.man_weak_foot_frequency_b = True
            Case "03 受伤耐性(consistancy)" : Formpes2009.a.saveman_b.man_consistancy_b = True
            Case "04 惯用脚(Habitual Foot)" : Formpes2009.a.saveman_b.man_habitual_foot_b = True
            Case "05 注册位置(Started Position)" : Formpes2009.a.saveman_b.man_started_position_b = True
            Case "00 带球(Dribbling)" : Formpes2009.a.saveman_b.man_Dribbling_b = True
            Case "01 盘球大师(Tacticaldribbling)" : Formpes2009.a.saveman_b.man_Tacticaldribbling_b = True
            Case "02 门前嗅觉(Positioning)" : Formpes2009.a.saveman_b.man_Positioning_b = True
            Case "03 突前意识(Reaction)" : Formpes2009.a.saveman_b.man_Reaction_b = True
            Case "04 指挥官(Playmaking)" : Formpes2009.a.saveman_b.man_Playmaking_b = True
            Case "05 传球手(Passing)" : Formpes2009.a.saveman_b.man_Passing_b = True
            Case "06 射手天分(Scoring)" : Formpes2009.a.saveman_b.man_Scoring_b = True
            Case "07 擅长单刀(1-1 Scoring)" : Formpes2009.a.saveman_b.man_1_1_Scoring_b = True
            Case "08 柱式中锋(Post Player)" : Formpes2009.a.saveman_b.man_Post_Player_b = True
            Case "09 反越位(Lines)" : Formpes2009.a.saveman_b.man_Lines_b = True
            Case "10 中距射门(Middle Shooting)" : Formpes2009.a.saveman_b.man_Middle_Shooting_b = True
            Case "11 边路好手(Lines)" : Formpes2009.a.saveman_b.man_Side_b = True
            Case "12 中路猛将(Centre)" : Formpes2009.a.saveman_b.man_Centre_b = True
            Case "13 点球专家(Penalties)" : Formpes2009.a.saveman_b.man_Penalties_b = True
            Case "14 一脚传球(1-Touch Pass)" : Formpes2009.a.saveman_b.man_1_Touch_Pass_b = True
            Case "15 外脚背(Outside)" : Formpes2009.a.saveman_b.man_Outside_b = True
            Case "16 贴身紧逼(Marking)" : Formpes2009.a.saveman_b.man_Marking_b = True
            Case "17 铲断高手(Sliding Tackle)" : Formpes2009.a.saveman_b.man_Sliding_Tackle_b = True
            Case "18 掩护补位(Covering)" : Formpes2009.a.saveman_b.man_Covering_b = True
            Case "19 后防统帅(D-Line Control)" : Formpes2009.a.saveman_b.man_D_Line_Control_b = True
            Case "20 扑救点球(Penalty Stopper)" : Formpes2009.a.saveman_b.man_Penalty_Stopper_b = True
            Case "21 化解单刀(1-On-1 Stopper)" : Formpes2009.a.saveman_b.man_1_On_1_Stopper_b = True
            Case "22 大力手抛球(Long Throw)" : Formpes2009.a.saveman_b.man_Long_Throw_b = True
        End Select
    End Sub
End Class
