Partial Class Dialogpesman2008
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the player dialog when it opens. It labels the controls for the chosen language, adds
    ''' range hints and builds the country list. It then loads every field of the oldman row at
    ''' index userow2(0) into the controls and sets the position and ability check boxes from the
    ''' stored "1" fields and the specialability bytes. Last, it clears all the man_*_b flags.
    ''' Everything is read from and written to the shared object Formpes.a, so that object must be
    ''' filled before the dialog is shown.
    ''' </summary>
    Private Sub Dialogpesman_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window caption comes from game_choice, not from the language chosen below, so it
        ' reads the same in both languages.
        Me.Text = game_choice

        ' A VB array bound is the top index, so these lines allocate fresh zero-filled buffers of
        ' 54 and 16 bytes. They replace whatever modifiedman held before this dialog opened.
        Formpes.a.modifiedman.name_byte = New Byte(53) {}
        Formpes.a.modifiedman.backname_byte = New Byte(15) {}

        Dim i3 As UInt32
        ' Int16 counters hold 256, the value a For loop reaches after its last pass at 255. A Byte
        ' counter would overflow there when stepping past 255.
        Dim ii As Int16
        Dim ii2 As Int16
        Dim ii3 As Int16


        ' Only "Chinese" and "English" are handled. For any other value, the captions and list
        ' items keep their designer text.
        Select Case Formpes.a.language
            Case "Chinese"

                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
                Labelman.Text = "球员"
                Labelattack.Text = "攻击"
                Labeldefence.Text = "防守"
                Labelbalance.Text = "平衡"
                Labelstamina.Text = "体力"
                Labeltopspeed.Text = "极限速度"
                Labelacceleration.Text = "启动速度"
                Labelresponse.Text = "反应"
                Labelagility.Text = "敏捷"
                Labeldribble_accuracy.Text = "带球精度"
                Labeldribble_speed.Text = "带球速度"
                Labelshort_pass_accuracy.Text = "短传精度"
                Labelshort_pass_speed.Text = "短传速度"
                Labellong_pass_accuracy.Text = "长传精度"
                Labellong_pass_speed.Text = "长传速度"
                Labelshot_accuracy.Text = "射门精度"
                Labelshot_power.Text = "射门力量"
                Labelshot_technique.Text = "射门技巧"
                Labelfree_kick_accuracy.Text = "任意球精度"
                Labelcurling.Text = "弧度"
                Labelheader.Text = "头球"
                Labeljump.Text = "弹跳"
                Labelteam_work_ability.Text = "配合"
                Labeltechnique.Text = "技术"
                Labelaggression.Text = "侵略"
                Labelmentality.Text = "心理素质"
                Labelgoal_keeping_skill.Text = "门将"
                Labelgrow.Text = "成长曲线"
                Labelheight.Text = "身高"
                Labelcountry.Text = "国籍"
                Labelage.Text = "年龄"
                Labelposition.Text = "位置"
                Labelspecialability.Text = "特殊能力"
                Labelfitness.Text = "适应"
                Labelwfaccuracy.Text = "非惯用脚精度"
                Labelwffrequency.Text = "非惯用脚频度"
                Labelconsistancy.Text = "受伤耐性"

                ' Assigning Items(n) replaces an existing entry, so the list must already hold at
                ' least 23 items, indexes 0 to 22. A shorter list would raise
                ' ArgumentOutOfRangeException here, and the loading code further down checks these
                ' items by index.
                CheckedListBoxspecialability.Items(0) = "带球"
                CheckedListBoxspecialability.Items(1) = "盘球大师"
                CheckedListBoxspecialability.Items(2) = "门前嗅觉"
                CheckedListBoxspecialability.Items(3) = "突前意识"
                CheckedListBoxspecialability.Items(4) = "指挥官"
                CheckedListBoxspecialability.Items(5) = "传球手"
                CheckedListBoxspecialability.Items(6) = "射手天分"
                CheckedListBoxspecialability.Items(7) = "擅长单刀"
                CheckedListBoxspecialability.Items(8) = "柱式中锋"
                CheckedListBoxspecialability.Items(9) = "反越位"
                CheckedListBoxspecialability.Items(10) = "中距射门"
                CheckedListBoxspecialability.Items(11) = "边路好手"
                CheckedListBoxspecialability.Items(12) = "中路猛将"
                CheckedListBoxspecialability.Items(13) = "点球专家"
                CheckedListBoxspecialability.Items(14) = "一脚传球"
                CheckedListBoxspecialability.Items(15) = "外脚背"
                CheckedListBoxspecialability.Items(16) = "贴身紧逼"
                CheckedListBoxspecialability.Items(17) = "铲断高手"
                CheckedListBoxspecialability.Items(18) = "掩护补位"
                CheckedListBoxspecialability.Items(19) = "后防统帅"
                CheckedListBoxspecialability.Items(20) = "扑救点球"
                CheckedListBoxspecialability.Items(21) = "化解单刀"
                CheckedListBoxspecialability.Items(22) = "大力手抛球"

                全部选择ToolStripMenuItem.Text = "全部选择"
                全部选择ToolStripMenuItem1.Text = "全部选择"
                全部取消ToolStripMenuItem.Text = "全部取消"
                全部取消ToolStripMenuItem1.Text = "全部取消"
            Case "English"

                ' The English captions set the same controls as the Chinese branch, so both
                ' languages label the same items.
                OK_Button.Text = "Ok"

                Cancel_Button.Text = "Cancel"

                Labelman.Text = "Player"
                Labelattack.Text = "Attack"
                Labeldefence.Text = "Defence"
                Labelbalance.Text = "Balance"
                Labelstamina.Text = "Stamina"
                Labeltopspeed.Text = "Topspeed"
                Labelacceleration.Text = "Acceleration"
                Labelresponse.Text = "Response"
                Labelagility.Text = "Agility"
                Labeldribble_accuracy.Text = "Dribble Accuracy"
                Labeldribble_speed.Text = "Dribble Speed"
                Labelshort_pass_accuracy.Text = "S.P. Accuracy"
                Labelshort_pass_speed.Text = "S.P. Speed"
                Labellong_pass_accuracy.Text = "L.P. Accuracy"
                Labellong_pass_speed.Text = "L.P. Speed"
                Labelshot_accuracy.Text = "Shot Accuracy"
                Labelshot_power.Text = "Shot Power"
                Labelshot_technique.Text = "Shot Technique"
                Labelfree_kick_accuracy.Text = "F.K. Accuracy"
                Labelcurling.Text = "Curling"
                Labelheader.Text = "Header"
                Labeljump.Text = "Jump"
                Labelteam_work_ability.Text = "T.W. Ability"
                Labeltechnique.Text = "Technique"
                Labelaggression.Text = "Aggression"
                Labelmentality.Text = "Mentality"
                Labelgoal_keeping_skill.Text = "G.K. Skill"
                Labelgrow.Text = "Grow"
                Labelheight.Text = "Height"
                Labelcountry.Text = "Country"
                Labelage.Text = "Age"
                Labelposition.Text = "Position"
                Labelspecialability.Text = "Specialability"
                Labelfitness.Text = "Fitness"
                Labelwfaccuracy.Text = "W.F Accuracy"
                Labelwffrequency.Text = "W.F Frequency"
                Labelconsistancy.Text = "Consistancy"


                ' These indexes must stay aligned with the Chinese list above, because the loading
                ' code checks items by index, for example item 22 from specialability2.
                CheckedListBoxspecialability.Items(0) = "Dribbling"
                CheckedListBoxspecialability.Items(1) = "Tacticaldribbling"
                CheckedListBoxspecialability.Items(2) = "Positioning"
                CheckedListBoxspecialability.Items(3) = "Reaction"
                CheckedListBoxspecialability.Items(4) = "Playmaking"
                CheckedListBoxspecialability.Items(5) = "Passing"
                CheckedListBoxspecialability.Items(6) = "Scoring"
                CheckedListBoxspecialability.Items(7) = "1-1 Scoring"
                CheckedListBoxspecialability.Items(8) = "Post Player"
                CheckedListBoxspecialability.Items(9) = "Lines"
                CheckedListBoxspecialability.Items(10) = "Middle Shooting"
                CheckedListBoxspecialability.Items(11) = "Side"
                CheckedListBoxspecialability.Items(12) = "Centre"
                CheckedListBoxspecialability.Items(13) = "Penalties"
                CheckedListBoxspecialability.Items(14) = "1-Touch Pass"
                CheckedListBoxspecialability.Items(15) = "Outside"
                CheckedListBoxspecialability.Items(16) = "Marking"
                CheckedListBoxspecialability.Items(17) = "Sliding Tackle"
                CheckedListBoxspecialability.Items(18) = "Covering"
                CheckedListBoxspecialability.Items(19) = "D-Line Control"
                CheckedListBoxspecialability.Items(20) = "Penalty Stopper"
                CheckedListBoxspecialability.Items(21) = "1-On-1 Stopper"
                CheckedListBoxspecialability.Items(22) = "Long Throw"


                全部选择ToolStripMenuItem.Text = "Select All"
                全部选择ToolStripMenuItem1.Text = "Select All"
                全部取消ToolStripMenuItem.Text = "Select None"
                全部取消ToolStripMenuItem1.Text = "Select None"
        End Select

        ' The tooltips only show an expected range; nothing in this method checks or clamps the
        ' loaded values against them. Most stats use 0-127, the range of seven bits.
        ToolTip1.SetToolTip(TextBoxattack, "0-127")
        ToolTip1.SetToolTip(TextBoxdefence, "0-127")
        ToolTip1.SetToolTip(TextBoxbalance, "0-127")
        ToolTip1.SetToolTip(TextBoxstamina, "0-127")
        ToolTip1.SetToolTip(TextBoxtopspeed, "0-127")
        ToolTip1.SetToolTip(TextBoxacceleration, "0-127")
        ToolTip1.SetToolTip(TextBoxresponse, "0-127")
        ToolTip1.SetToolTip(TextBoxagility, "0-127")
        ToolTip1.SetToolTip(TextBoxdribble_accuracy, "0-127")
        ToolTip1.SetToolTip(TextBoxdribble_speed, "0-127")
        ToolTip1.SetToolTip(TextBoxshort_pass_accuracy, "0-127")
        ToolTip1.SetToolTip(TextBoxshort_pass_speed, "0-127")
        ToolTip1.SetToolTip(TextBoxlong_pass_accuracy, "0-127")
        ToolTip1.SetToolTip(TextBoxlong_pass_speed, "0-127")
        ToolTip1.SetToolTip(TextBoxshot_accuracy, "0-127")
        ToolTip1.SetToolTip(TextBoxshot_power, "0-127")
        ToolTip1.SetToolTip(TextBoxshot_technique, "0-127")
        ToolTip1.SetToolTip(TextBoxfree_kick_accuracy, "0-127")
        ToolTip1.SetToolTip(TextBoxcurling, "0-127")
        ToolTip1.SetToolTip(TextBoxheader, "0-127")
        ToolTip1.SetToolTip(TextBoxjump, "0-127")
        ToolTip1.SetToolTip(TextBoxteam_work_ability, "0-127")
        ToolTip1.SetToolTip(TextBoxtechnique, "0-127")
        ToolTip1.SetToolTip(TextBoxaggression, "0-127")
        ToolTip1.SetToolTip(TextBoxmentality, "0-127")
        ToolTip1.SetToolTip(TextBoxgoal_keeping_skill, "0-127")
        ' Grow, height and age have their own ranges: height 148-211 covers 64 values and age
        ' 15-46 covers 32.
        ToolTip1.SetToolTip(TextBoxgrow, "0-255")
        ToolTip1.SetToolTip(TextBoxheight, "148-211")
        ToolTip1.SetToolTip(TextBoxage, "15-46")

        ' The country list is built in the same language as the captions. Under any other language
        ' it stays as the designer left it.
        Select Case Formpes.a.language
            Case "Chinese"

                ' Each entry reads as the code, a space, a tab, then the name, and entries are
                ' added in code order. The list gains 256 entries, codes 0 to 255, so the name
                ' table needs an element at index 255. Example: code 7 becomes "7 " plus a tab
                ' plus the name at index 7.
                For ii = 0 To 255
                    ComboBoxcountry.Items.Add(CStr(ii) & " " & vbTab & Formpes.a.nameofcountry_cn(ii))
                Next ii
            Case "English"

                For ii2 = 0 To 255
                    ComboBoxcountry.Items.Add(CStr(ii2) & " " & vbTab & Formpes.a.nameofcountry_en(ii2))
                Next ii2
        End Select

        ' modifiedman gets the selected player's fitness_weak_foot_accuracy2 and
        ' weak_foot_frequency_consistancy2 before any control is filled, so these two fields start
        ' equal to the stored row.
        Formpes.a.modifiedman.fitness_weak_foot_accuracy2 = Formpes.a.oldman(Formpes.a.userow2(0)).fitness_weak_foot_accuracy2
        Formpes.a.modifiedman.weak_foot_frequency_consistancy2 = Formpes.a.oldman(Formpes.a.userow2(0)).weak_foot_frequency_consistancy2

        ' Every read below uses userow2(0) as the row index into oldman, so userow2(0) must name a
        ' valid row before the dialog opens.
        TextBoxman.Text = Formpes.a.oldman(Formpes.a.userow2(0)).name
        TextBoxbackname.Text = Formpes.a.oldman(Formpes.a.userow2(0)).backname

        ' 0 and plain 0 pick the same row. Every read below refers to the same player.
        TextBoxattack.Text = Formpes.a.oldman(Formpes.a.userow2(0)).attack
        ' Numeric fields go straight into Text, relying on VB's implicit conversion to a decimal
        ' string; a stored 75 shows as "75".
        TextBoxdefence.Text = Formpes.a.oldman(Formpes.a.userow2(0)).defence
        TextBoxbalance.Text = Formpes.a.oldman(Formpes.a.userow2(0)).balance
        TextBoxstamina.Text = Formpes.a.oldman(Formpes.a.userow2(0)).stamina
        TextBoxtopspeed.Text = Formpes.a.oldman(Formpes.a.userow2(0)).topspeed
        TextBoxacceleration.Text = Formpes.a.oldman(Formpes.a.userow2(0)).acceleration
        TextBoxresponse.Text = Formpes.a.oldman(Formpes.a.userow2(0)).response
        TextBoxagility.Text = Formpes.a.oldman(Formpes.a.userow2(0)).agility
        TextBoxdribble_accuracy.Text = Formpes.a.oldman(Formpes.a.userow2(0)).dribble_accuracy
        TextBoxdribble_speed.Text = Formpes.a.oldman(Formpes.a.userow2(0)).dribble_speed
        TextBoxshort_pass_accuracy.Text = Formpes.a.oldman(Formpes.a.userow2(0)).short_pass_accuracy
        TextBoxshort_pass_speed.Text = Formpes.a.oldman(Formpes.a.userow2(0)).short_pass_speed
        TextBoxlong_pass_accuracy.Text = Formpes.a.oldman(Formpes.a.userow2(0)).long_pass_accuracy
        TextBoxlong_pass_speed.Text = Formpes.a.oldman(Formpes.a.userow2(0)).long_pass_speed
        TextBoxshot_accuracy.Text = Formpes.a.oldman(Formpes.a.userow2(0)).shot_accuracy
        TextBoxshot_power.Text = Formpes.a.oldman(Formpes.a.userow2(0)).shot_power
        TextBoxshot_technique.Text = Formpes.a.oldman(Formpes.a.userow2(0)).shot_technique
        TextBoxfree_kick_accuracy.Text = Formpes.a.oldman(Formpes.a.userow2(0)).free_kick_accuracy
        TextBoxcurling.Text = Formpes.a.oldman(Formpes.a.userow2(0)).curling
        TextBoxheader.Text = Formpes.a.oldman(Formpes.a.userow2(0)).header
        TextBoxjump.Text = Formpes.a.oldman(Formpes.a.userow2(0)).jump
        TextBoxteam_work_ability.Text = Formpes.a.oldman(Formpes.a.userow2(0)).team_work_ability
        TextBoxtechnique.Text = Formpes.a.oldman(Formpes.a.userow2(0)).technique
        TextBoxaggression.Text = Formpes.a.oldman(Formpes.a.userow2(0)).aggression
        TextBoxmentality.Text = Formpes.a.oldman(Formpes.a.userow2(0)).mentality
        TextBoxgoal_keeping_skill.Text = Formpes.a.oldman(Formpes.a.userow2(0)).goal_keeping_skill
        TextBoxgrow.Text = Formpes.a.oldman(Formpes.a.userow2(0)).grow
        TextBoxheight.Text = Formpes.a.oldman(Formpes.a.userow2(0)).height
        TextBoxage.Text = Formpes.a.oldman(Formpes.a.userow2(0)).age


        ' These four combo boxes are set through Text, so the stored value is matched in its
        ' string form rather than chosen by list position.
        ComboBoxfitness.Text = Formpes.a.oldman(Formpes.a.userow2(0)).fitness
        ComboBoxwfaccuracy.Text = Formpes.a.oldman(Formpes.a.userow2(0)).weak_foot_accuracy
        ComboBoxwffrequency.Text = Formpes.a.oldman(Formpes.a.userow2(0)).weak_foot_frequency
        ComboBoxconsistancy.Text = Formpes.a.oldman(Formpes.a.userow2(0)).consistancy


        ' The stored country code is used directly as the list index; this works because the
        ' code-order loop above put entry n at position n when the list started empty. With an
        ' empty list, as under an unhandled language, any index other than -1 raises
        ' ArgumentOutOfRangeException.
        ComboBoxcountry.SelectedIndex = Formpes.a.oldman(Formpes.a.userow2(0)).country

        ' Position boxes 0-11 are each driven by the matching "1" byte. Values of 128 and above
        ' check a box, so 128 checks it and 127 leaves it unchecked. Each box is set both ways, so
        ' its state always matches the data.
        If Formpes.a.oldman(Formpes.a.userow2(0)).attack1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(0, True)
        Else
            CheckedListBoxposition.SetItemChecked(0, False)
        End If

        ' Each later position box reads the next field in stat order: defence1 drives item 1,
        ' balance1 drives item 2, and so on.
        If Formpes.a.oldman(Formpes.a.userow2(0)).defence1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(1, True)
        Else
            CheckedListBoxposition.SetItemChecked(1, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).balance1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(2, True)
        Else
            CheckedListBoxposition.SetItemChecked(2, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).stamina1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(3, True)
        Else
            CheckedListBoxposition.SetItemChecked(3, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).topspeed1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(4, True)
        Else
            CheckedListBoxposition.SetItemChecked(4, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).acceleration1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(5, True)
        Else
            CheckedListBoxposition.SetItemChecked(5, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).response1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(6, True)
        Else
            CheckedListBoxposition.SetItemChecked(6, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).agility1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(7, True)
        Else
            CheckedListBoxposition.SetItemChecked(7, False)
        End If


        ' Items 8 to 11 continue the same pattern with the dribble and short pass fields, ending
        ' at short_pass_speed1.
        If Formpes.a.oldman(Formpes.a.userow2(0)).dribble_accuracy1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(8, True)
        Else
            CheckedListBoxposition.SetItemChecked(8, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).dribble_speed1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(9, True)
        Else
            CheckedListBoxposition.SetItemChecked(9, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).short_pass_accuracy1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(10, True)
        Else
            CheckedListBoxposition.SetItemChecked(10, False)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).short_pass_speed1 >= 128 Then
            CheckedListBoxposition.SetItemChecked(11, True)
        Else
            CheckedListBoxposition.SetItemChecked(11, False)
        End If


        ' long_pass_accuracy1 and long_pass_speed1 drive ability items 13 and 12, in that order,
        ' not position boxes. Unlike the positions, ability items are only ever set to checked
        ' here. A field below 128 leaves its item in whatever state it had when loading began.
        If Formpes.a.oldman(Formpes.a.userow2(0)).long_pass_accuracy1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(13, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).long_pass_speed1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(12, True)
        End If


        ' Ability items 0-11 follow the stat order from shot_accuracy1 to goal_keeping_skill1,
        ' each using the same 128-and-above test as the positions.
        If Formpes.a.oldman(Formpes.a.userow2(0)).shot_accuracy1 >= 128 Then
            ' shot_accuracy1 drives item 0, and each following field drives the next item up to
            ' goal_keeping_skill1 at item 11.
            CheckedListBoxspecialability.SetItemChecked(0, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).shot_power1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(1, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).shot_technique1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(2, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).free_kick_accuracy1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(3, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).curling1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(4, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).header1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(5, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).jump1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(6, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).team_work_ability1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(7, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).technique1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(8, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).aggression1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(9, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).mentality1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(10, True)
        End If

        If Formpes.a.oldman(Formpes.a.userow2(0)).goal_keeping_skill1 >= 128 Then
            CheckedListBoxspecialability.SetItemChecked(11, True)
        End If

        i3 = Formpes.a.oldman(Formpes.a.userow2(0)).specialability1 And 16

        ' Bits 0 to 7 of specialability1 map to items 14 to 21. Math.Pow gives 1, 2, 4 up to 128
        ' as a Double, which is converted for the And. The test is true only when that single bit
        ' is set. Example: specialability1 = 5 (binary 101) checks items 14 and 16 and leaves
        ' items 15 and 17-21 as they were.
        For ii3 = 0 To 7
            If (Formpes.a.oldman(Formpes.a.userow2(0)).specialability1 And (Math.Pow(2, ii3))) = (Math.Pow(2, ii3)) Then
                ' With the offset of 14, bit 7 lands on item 21, just below item 22, which is
                ' driven by specialability2 instead.
                CheckedListBoxspecialability.SetItemChecked(14 + ii3, True)
            End If
        Next ii3

        ' Like the tests above, this one includes 128. Any value from 128 up checks item 22.
        If Formpes.a.oldman(Formpes.a.userow2(0)).specialability2 >= 128 Then
            ' specialability2 drives only this one item; values below 128 change no box in this
            ' method.
            CheckedListBoxspecialability.SetItemChecked(22, True)
        End If

        ' Every man_*_b flag on Formpes.a is cleared last, after all the controls are filled. The
        ' dialog therefore begins with all of them False, whatever state they had from earlier use
        ' or from anything that ran while the controls were being filled.
        Formpes.a.man_name_b = False
        Formpes.a.man_backname_b = False

        ' The stat flags are cleared in the same order as the text boxes above, from attack
        ' through goal_keeping_skill.
        Formpes.a.man_attack_b = False
        Formpes.a.man_defence_b = False
        Formpes.a.man_balance_b = False
        Formpes.a.man_stamina_b = False
        Formpes.a.man_topspeed_b = False
        Formpes.a.man_acceleration_b = False
        Formpes.a.man_response_b = False
        Formpes.a.man_agility_b = False
        Formpes.a.man_dribble_accuracy_b = False
        Formpes.a.man_dribble_speed_b = False
        Formpes.a.man_short_pass_accuracy_b = False
        Formpes.a.man_short_pass_speed_b = False
        Formpes.a.man_long_pass_accuracy_b = False
        Formpes.a.man_long_pass_speed_b = False
        Formpes.a.man_shot_accuracy_b = False
        Formpes.a.man_shot_power_b = False
        Formpes.a.man_shot_technique_b = False
        Formpes.a.man_free_kick_accuracy_b = False
        Formpes.a.man_curling_b = False
        Formpes.a.man_header_b = False
        Formpes.a.man_jump_b = False
        Formpes.a.man_team_work_ability_b = False
        Formpes.a.man_technique_b = False
        Formpes.a.man_aggression_b = False
        Formpes.a.man_mentality_b = False
        Formpes.a.man_goal_keeping_skill_b = False

        ' The remaining flags cover the four combo boxes, grow, height, country, age and the two
        ' check lists. man_wek_foot_frequency_b is cleared under that exact spelling, so any code
        ' that reads it must use the same name.
        Formpes.a.man_fitness_b = False
        Formpes.a.man_weak_foot_accuracy_b = False
        Formpes.a.man_wek_foot_frequency_b = False
        Formpes.a.man_consistancy_b = False
        Formpes.a.man_grow_b = False
        Formpes.a.man_height_b = False
        Formpes.a.man_country_b = False

        Formpes.a.man_age_b = False
        Formpes.a.man_position_b = False
        Formpes.a.man_specialability_b = False

    End Sub

End Class
