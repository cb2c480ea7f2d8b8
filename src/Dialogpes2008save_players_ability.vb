''' <summary>
''' Edits one player's abilities and nationality, and records which fields changed so the main
''' window saves only those when OK is pressed.
''' </summary>
Public Class Dialogpes2008save_players_ability
    Private flag_propertygrid1 As Boolean
    ''' <summary>
    ''' Nothing here clears the saveman_b flags or copies edited values anywhere. The flags stay in
    ''' Formpes2008save.a, and the edits stay in a_man and a.modifiedman, after the dialog closes.
    ''' Only savetype.players_ability and Timer1 are touched before closing.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The flag must be set before the timer is enabled, so the main window's tick sees which
        ' save to run. The save itself starts from that timer, not from this dialog.
        Formpes2008save.a.savetype.players_ability = 2 'Set flag of save players ability 2
        Formpes2008save.Timer1.Enabled = True
        ' Setting DialogResult before Close hands OK back to whoever showed the dialog. Close then
        ' raises FormClosing, which re-enables the main window.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Close is reached only after the flag and timer are set, so the main window gets input
        ' back with Timer1 already running.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel neither sets savetype.players_ability nor enables Timer1, so no save is started.
    ''' Values already typed into the grid or picked in the country list remain in a_man and
    ''' a.modifiedman. The changed flags also stay set until the next Load clears them.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogpesman_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every way of closing passes through here, whether OK, Cancel, Esc or the title bar, so
        ' the main window regains input whichever path is taken.
        Formpes2008save.Enabled = True
    End Sub

    ''' <summary>
    ''' Load must run its steps in this order: captions, country list, grid object, current country,
    ''' and last the flag reset. The list has to be filled before SelectedIndex is set, since the
    ''' index picks an item that must already exist.
    ''' </summary>
    Private Sub Dialogpesman_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the designer's title with game_choice on every load.
        Me.Text = game_choice
        ' For any other language the designer's Chinese captions remain.
        Select Case (Formpes2008save.a.language)
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
                Label1.Text = "国籍"
            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
                Label1.Text = "Nation"
            Case Else
        End Select
        ' Short rather than Byte, because the loop counter steps to 256 when it ends, which a Byte
        ' cannot hold.
        Dim i As Short
        ' Country edits go into modifiedman, which starts from the player record at userow2(0).
        Formpes2008save.a.modifiedman = Formpes2008save.a.man(Formpes2008save.a.userow2(0))
        ' Each item's text is its index, a tab and the country name, so item i stands for country
        ' code i. For example, the sixth item reads 5, a tab and nameofcountry_cn(5) or
        ' nameofcountry_en(5). Exactly 256 items, for codes 0 to 255, are added.
        Select Case (Formpes2008save.a.language)
            Case "Chinese"
                For i = 0 To 255
                    ComboBoxcountry.Items.Add(i & vbTab & Formpes2008save.a.nameofcountry_cn(i))
                Next
            Case "English"
                For i = 0 To 255
                    ComboBoxcountry.Items.Add(i & vbTab & Formpes2008save.a.nameofcountry_en(i))
                Next
            ' With any other language no items are added, and the country list stays empty.
            Case Else
        End Select
        ' The grid edits a_man, while the country list writes to a.modifiedman, so the two tabs
        ' update different objects.
        PropertyGrid1.SelectedObject = Formpes2008save.a_man
        ' Setting SelectedIndex raises SelectedIndexChanged, which marks man_country_b as changed.
        ' The flag reset below must stay after this line, or every opening of the dialog would
        ' flag the country for saving.
        ComboBoxcountry.SelectedIndex = Formpes2008save.a.man(Formpes2008save.a.userow2(0)).country
        '------------------init all the changed bytes to false--
        Formpes2008save.a.saveman_b.man_name_b = False
        Formpes2008save.a.saveman_b.man_backname_b = False
        Formpes2008save.a.saveman_b.man_attack_b = False
        Formpes2008save.a.saveman_b.man_defence_b = False
        Formpes2008save.a.saveman_b.man_balance_b = False
        Formpes2008save.a.saveman_b.man_stamina_b = False
        Formpes2008save.a.saveman_b.man_topspeed_b = False
        Formpes2008save.a.saveman_b.man_acceleration_b = False
        Formpes2008save.a.saveman_b.man_response_b = False
        Formpes2008save.a.saveman_b.man_agility_b = False
        Formpes2008save.a.saveman_b.man_dribble_accuracy_b = False
        Formpes2008save.a.saveman_b.man_dribble_speed_b = False
        Formpes2008save.a.saveman_b.man_short_pass_accuracy_b = False
        Formpes2008save.a.saveman_b.man_short_pass_speed_b = False
        Formpes2008save.a.saveman_b.man_long_pass_accuracy_b = False
        Formpes2008save.a.saveman_b.man_long_pass_speed_b = False
        Formpes2008save.a.saveman_b.man_shot_accuracy_b = False
        Formpes2008save.a.saveman_b.man_shot_power_b = False
        Formpes2008save.a.saveman_b.man_shot_technique_b = False
        Formpes2008save.a.saveman_b.man_free_kick_accuracy_b = False
        Formpes2008save.a.saveman_b.man_curling_b = False
        Formpes2008save.a.saveman_b.man_header_b = False
        Formpes2008save.a.saveman_b.man_jump_b = False
        Formpes2008save.a.saveman_b.man_team_work_ability_b = False
        Formpes2008save.a.saveman_b.man_technique_b = False
        Formpes2008save.a.saveman_b.man_aggression_b = False
        Formpes2008save.a.saveman_b.man_mentality_b = False
        Formpes2008save.a.saveman_b.man_goal_keeping_skill_b = False
        Formpes2008save.a.saveman_b.man_fitness_b = False
        Formpes2008save.a.saveman_b.man_weak_foot_accuracy_b = False
        Formpes2008save.a.saveman_b.man_weak_foot_frequency_b = False
        Formpes2008save.a.saveman_b.man_consistancy_b = False
        Formpes2008save.a.saveman_b.man_grow_b = False
        Formpes2008save.a.saveman_b.man_height_b = False
        Formpes2008save.a.saveman_b.man_country_b = False
        Formpes2008save.a.saveman_b.man_age_b = False
        Formpes2008save.a.saveman_b.man_gk_b = False
        Formpes2008save.a.saveman_b.man_cwp_b = False
        Formpes2008save.a.saveman_b.man_cb_b = False
        Formpes2008save.a.saveman_b.man_sb_b = False
        Formpes2008save.a.saveman_b.man_dmf_b = False
        Formpes2008save.a.saveman_b.man_wb_b = False
        Formpes2008save.a.saveman_b.man_cmf_b = False
        Formpes2008save.a.saveman_b.man_smf_b = False
        Formpes2008save.a.saveman_b.man_amf_b = False
        Formpes2008save.a.saveman_b.man_wf_b = False
        Formpes2008save.a.saveman_b.man_ss_b = False
        Formpes2008save.a.saveman_b.man_cf_b = False
        Formpes2008save.a.saveman_b.man_Dribbling_b = False
        Formpes2008save.a.saveman_b.man_Tacticaldribbling_b = False
        Formpes2008save.a.saveman_b.man_Positioning_b = False
        Formpes2008save.a.saveman_b.man_Reaction_b = False
        Formpes2008save.a.saveman_b.man_Playmaking_b = False
        Formpes2008save.a.saveman_b.man_Passing_b = False
        Formpes2008save.a.saveman_b.man_Scoring_b = False
        Formpes2008save.a.saveman_b.man_1_1_Scoring_b = False
        Formpes2008save.a.saveman_b.man_Post_Player_b = False
        Formpes2008save.a.saveman_b.man_Lines_b = False
        Formpes2008save.a.saveman_b.man_Middle_Shooting_b = False
        Formpes2008save.a.saveman_b.man_Side_b = False
        Formpes2008save.a.saveman_b.man_Centre_b = False
        Formpes2008save.a.saveman_b.man_Penalties_b = False
        Formpes2008save.a.saveman_b.man_1_Touch_Pass_b = False
        Formpes2008save.a.saveman_b.man_Outside_b = False
        Formpes2008save.a.saveman_b.man_Marking_b = False
        Formpes2008save.a.saveman_b.man_Sliding_Tackle_b = False
        Formpes2008save.a.saveman_b.man_Covering_b = False
        Formpes2008save.a.saveman_b.man_D_Line_Control_b = False
        Formpes2008save.a.saveman_b.man_Penalty_Stopper_b = False
        Formpes2008save.a.saveman_b.man_1_On_1_Stopper_b = False
        Formpes2008save.a.saveman_b.man_Long_Throw_b = False
    End Sub


    Private Sub ComboBoxcountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxcountry.SelectedIndexChanged
        ' The selected index is used directly as the country code, per the loading loops. Each
        ' change re-marks the country for saving, even if the user picks the original value again.
        Formpes2008save.a.modifiedman.country = ComboBoxcountry.SelectedIndex
        Formpes2008save.a.saveman_b.man_country_b = True
    End Sub

    ''' <summary>
    ''' Sets at most one changed flag per grid edit, because the ElseIf chain stops at the first
    ''' label that matches. Flags are only ever set True here, never cleared. Changing a value and
    ''' then changing it back still leaves its flag set until the next Load.
    ''' </summary>
    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Dim chang_item As String
        ' Edits are matched by the grid's display label, so each string here must equal the label
        ' on the edited object exactly, number prefix and parentheses included. Numbering restarts
        ' at 00 in each group, so the full text is needed to tell fields apart. A label with no
        ' match sets no flag, and that field is not saved.
        chang_item = e.ChangedItem.Label
        '-----------------set changed bytes of man flags to true--
        If (chang_item = "00 球员名(Name)") Then
            ' First group, labelled 00 to 30: name, back name, abilities, growth, height and age.
            ' For example, an edit to the row labelled 29 身高(height) compares unequal to every
            ' label before it and sets man_height_b.
            Formpes2008save.a.saveman_b.man_name_b = True
        ElseIf (chang_item = "01 球衣名(Backname)") Then
            Formpes2008save.a.saveman_b.man_backname_b = True
        ElseIf (chang_item = "02 攻击(attack)") Then
            Formpes2008save.a.saveman_b.man_attack_b = True
        ElseIf (chang_item = "03 防守(defence)") Then
            Formpes2008save.a.saveman_b.man_defence_b = True
        ElseIf (chang_item = "04 平衡(balance)") Then
            Formpes2008save.a.saveman_b.man_balance_b = True
        ElseIf (chang_item = "05 体力(stamina)") Then
            Formpes2008save.a.saveman_b.man_stamina_b = True
        ElseIf (chang_item = "06 极限速度(topspeed)") Then
            Formpes2008save.a.saveman_b.man_topspeed_b = True
        ElseIf (chang_item = "07 启动速度(acceleration)") Then
            Formpes2008save.a.saveman_b.man_acceleration_b = True
        ElseIf (chang_item = "08 反应(response)") Then
            Formpes2008save.a.saveman_b.man_response_b = True
        ElseIf (chang_item = "09 敏捷(agility)") Then
            Formpes2008save.a.saveman_b.man_agility_b = True
        ElseIf (chang_item = "10 带球精度(dribble accuracy)") Then
            Formpes2008save.a.saveman_b.man_dribble_accuracy_b = True
        ElseIf (chang_item = "11 带球速度(dribble speed)") Then
            Formpes2008save.a.saveman_b.man_dribble_speed_b = True
        ElseIf (chang_item = "12 短传精度(short pass accuracy)") Then
            Formpes2008save.a.saveman_b.man_short_pass_accuracy_b = True
        ElseIf (chang_item = "13 短传速度(short pass speed)") Then
            Formpes2008save.a.saveman_b.man_short_pass_speed_b = True
        ElseIf (chang_item = "14 长传精度(long pass accuracy)") Then
            Formpes2008save.a.saveman_b.man_long_pass_accuracy_b = True
        ElseIf (chang_item = "15 长传速度(long pass speed)") Then
            Formpes2008save.a.saveman_b.man_long_pass_speed_b = True
        ElseIf (chang_item = "16 射门精度(shot accuracy)") Then
            Formpes2008save.a.saveman_b.man_shot_accuracy_b = True
        ElseIf (chang_item = "17 射门力量(shot power)") Then
            Formpes2008save.a.saveman_b.man_shot_power_b = True
        ElseIf (chang_item = "18 射门技巧(shot technique)") Then
            Formpes2008save.a.saveman_b.man_shot_technique_b = True
        ElseIf (chang_item = "19 任意球精度(free kick accuracy)") Then
            Formpes2008save.a.saveman_b.man_free_kick_accuracy_b = True
        ElseIf (chang_item = "20 弧度(curling)") Then
            Formpes2008save.a.saveman_b.man_curling_b = True
        ElseIf (chang_item = "21 头球(header)") Then
            Formpes2008save.a.saveman_b.man_header_b = True
        ElseIf (chang_item = "22 弹跳(jump)") Then
            Formpes2008save.a.saveman_b.man_jump_b = True
        ElseIf (chang_item = "23 配合(team work ability)") Then
            Formpes2008save.a.saveman_b.man_team_work_ability_b = True
        ElseIf (chang_item = "24 技术(technique)") Then
            Formpes2008save.a.saveman_b.man_technique_b = True
        ElseIf (chang_item = "25 侵略(aggression)") Then
            Formpes2008save.a.saveman_b.man_aggression_b = True
        ElseIf (chang_item = "26 心理素质(mentality)") Then
            Formpes2008save.a.saveman_b.man_mentality_b = True
        ElseIf (chang_item = "27 门将(goal keeping skill)") Then
            Formpes2008save.a.saveman_b.man_goal_keeping_skill_b = True
        ElseIf (chang_item = "28 成长曲线(grow)") Then
            Formpes2008save.a.saveman_b.man_grow_b = True
        ElseIf (chang_item = "29 身高(height)") Then
            Formpes2008save.a.saveman_b.man_height_b = True
        ElseIf (chang_item = "30 年龄(age)") Then
            Formpes2008save.a.saveman_b.man_age_b = True
        ElseIf (chang_item = "00 环境适应(fitness)") Then
            ' This group restarts at 00 and runs to 03, so the number alone would be ambiguous.
            ' The text after it is what tells 00 环境适应(fitness) apart from 00 球员名(Name).
            Formpes2008save.a.saveman_b.man_fitness_b = True
        ElseIf (chang_item = "01 非惯用脚使用技术(weak foot accuracy)") Then
            Formpes2008save.a.saveman_b.man_weak_foot_accuracy_b = True
        ElseIf (chang_item = "02 非惯用脚使用频率(weak foot frequency)") Then
            Formpes2008save.a.saveman_b.man_weak_foot_frequency_b = True
        ElseIf (chang_item = "03 受伤耐性(consistancy)") Then
            Formpes2008save.a.saveman_b.man_consistancy_b = True
        ElseIf (chang_item = "00 GK") Then
            ' Position group, labelled 00 to 11. Its labels are just the number and the position
            ' abbreviation, with no parentheses. An edit to the row labelled 05 WB sets man_wb_b.
            Formpes2008save.a.saveman_b.man_gk_b = True
        ElseIf (chang_item = "01 CWP") Then
            Formpes2008save.a.saveman_b.man_cwp_b = True
        ElseIf (chang_item = "02 CB") Then
            Formpes2008save.a.saveman_b.man_cb_b = True
        ElseIf (chang_item = "03 SB") Then
            Formpes2008save.a.saveman_b.man_sb_b = True
        ElseIf (chang_item = "04 DMF") Then
            Formpes2008save.a.saveman_b.man_dmf_b = True
        ElseIf (chang_item = "05 WB") Then
            Formpes2008save.a.saveman_b.man_wb_b = True
        ElseIf (chang_item = "06 CMF") Then
            Formpes2008save.a.saveman_b.man_cmf_b = True
        ElseIf (chang_item = "07 SMF") Then
            Formpes2008save.a.saveman_b.man_smf_b = True
        ElseIf (chang_item = "08 AMF") Then
            Formpes2008save.a.saveman_b.man_amf_b = True
        ElseIf (chang_item = "09 WF") Then
            Formpes2008save.a.saveman_b.man_wf_b = True
        ElseIf (chang_item = "10 SS") Then
            Formpes2008save.a.saveman_b.man_ss_b = True
        ElseIf (chang_item = "11 CF") Then
            Formpes2008save.a.saveman_b.man_cf_b = True
        ElseIf (chang_item = "00 带球(Dribbling)") Then
            ' Last group, labelled 00 to 22. Because 00 also begins three other groups, only the
            ' full label text separates 00 带球(Dribbling) from 00 GK or 00 球员名(Name).
            Formpes2008save.a.saveman_b.man_Dribbling_b = True
        ElseIf (chang_item = "01 盘球大师(Tacticaldribbling)") Then
            Formpes2008save.a.saveman_b.man_Tacticaldribbling_b = True
        ElseIf (chang_item = "02 门前嗅觉(Positioning)") Then
            Formpes2008save.a.saveman_b.man_Positioning_b = True
        ElseIf (chang_item = "03 突前意识(Reaction)") Then
            Formpes2008save.a.saveman_b.man_Reaction_b = True
        ElseIf (chang_item = "04 指挥官(Playmaking)") Then
            Formpes2008save.a.saveman_b.man_Playmaking_b = True
        ElseIf (chang_item = "05 传球手(Passing)") Then
            Formpes2008save.a.saveman_b.man_Passing_b = True
        ElseIf (chang_item = "06 射手天分(Scoring)") Then
            Formpes2008save.a.saveman_b.man_Scoring_b = True
        ElseIf (chang_item = "07 擅长单刀(1-1 Scoring)") Then
            Formpes2008save.a.saveman_b.man_1_1_Scoring_b = True
        ElseIf (chang_item = "08 柱式中锋(Post Player)") Then
            Formpes2008save.a.saveman_b.man_Post_Player_b = True
        ElseIf (chang_item = "09 反越位(Lines)") Then
            Formpes2008save.a.saveman_b.man_Lines_b = True
        ElseIf (chang_item = "10 中距射门(Middle Shooting)") Then
            Formpes2008save.a.saveman_b.man_Middle_Shooting_b = True
        ElseIf (chang_item = "11 边路好手(Lines)") Then
            ' This label ends in (Lines), as the 09 label does. The 11 prefix and the different
            ' Chinese text still keep the two strings unequal, so each reaches its own flag.
            Formpes2008save.a.saveman_b.man_Side_b = True
        ElseIf (chang_item = "12 中路猛将(Centre)") Then
            Formpes2008save.a.saveman_b.man_Centre_b = True
        ElseIf (chang_item = "13 点球专家(Penalties)") Then
            Formpes2008save.a.saveman_b.man_Penalties_b = True
        ElseIf (chang_item = "14 一脚传球(1-Touch Pass)") Then
            Formpes2008save.a.saveman_b.man_1_Touch_Pass_b = True
        ElseIf (chang_item = "15 外脚背(Outside)") Then
            Formpes2008save.a.saveman_b.man_Outside_b = True
        ElseIf (chang_item = "16 贴身紧逼(Marking)") Then
            Formpes2008save.a.saveman_b.man_Marking_b = True
        ElseIf (chang_item = "17 铲断高手(Sliding Tackle)") Then
            Formpes2008save.a.saveman_b.man_Sliding_Tackle_b = True
        ElseIf (chang_item = "18 掩护补位(Covering)") Then
            Formpes2008save.a.saveman_b.man_Covering_b = True
        ElseIf (chang_item = "19 后防统帅(D-Line Control)") Then
            Formpes2008save.a.saveman_b.man_D_Line_Control_b = True
        ElseIf (chang_item = "20 扑救点球(Penalty Stopper)") Then
            Formpes2008save.a.saveman_b.man_Penalty_Stopper_b = True
        ElseIf (chang_item = "21 化解单刀(1-On-1 Stopper)") Then
            Formpes2008save.a.saveman_b.man_1_On_1_Stopper_b = True
        ElseIf (chang_item = "22 大力手抛球(Long Throw)") Then
            Formpes2008save.a.saveman_b.man_Long_Throw_b = True
        End If
    End Sub
End Class
