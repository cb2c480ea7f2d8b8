Partial Public Class Dialogpesman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the dialog from the first selected player (userow2(0): numbers of 5000 and above are
    ''' newman, as in Timerpesman_Tick), then clears the change flags that filling raised.
    ''' </summary>
    Private Sub Dialogpesman_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window title comes from game_choice rather than from the selected player, so every
        ' player opened in this dialog shows the same caption.
        Me.Text = game_choice
        Dim m As Classpes.man1
        ' Values of 5000 and above index newman from zero. For example, 5000 reads newman(0), 5003
        ' reads newman(3), 4999 reads oldman(4999) and 42 reads oldman(42). The dialog only shows
        ' userow2(0), so when several rows are selected only the first one fills the fields.
        If Formpes.a.userow2(0) > 4999 Then m = Formpes.a.newman(Formpes.a.userow2(0) - 5000) Else m = Formpes.a.oldman(Formpes.a.userow2(0))
        ' Exactly 256 items are added, numbered 0 to 255 in order. Item index therefore equals
        ' country number, which lets the later SelectedIndex assignment use m.country directly.
        For ii As Int16 = 0 To 255
            ' The language is checked on each pass. Any value other than "English" picks the
            ' nameofcountry_cn list, and each item reads as the number, a space, a tab, then the
            ' name.
            If Formpes.a.language = "English" Then ComboBoxcountry.Items.Add(CStr(ii) & " " & vbTab & Formpes.a.nameofcountry_en(ii)) Else ComboBoxcountry.Items.Add(CStr(ii) & " " & vbTab & Formpes.a.nameofcountry_cn(ii))
        Next ii
        ' The text boxes receive the plain base values (attack, defence and so on), not the "1"
        ' bytes that carry the flag bit. The flag bits appear only as checkbox ticks further down.
        TextBoxman.Text = m.name
        TextBoxbackname.Text = m.backname
        TextBoxattack.Text = m.attack
        TextBoxdefence.Text = m.defence
        TextBoxbalance.Text = m.balance
        TextBoxstamina.Text = m.stamina
        TextBoxtopspeed.Text = m.topspeed
        TextBoxacceleration.Text = m.acceleration
        TextBoxresponse.Text = m.response
        TextBoxagility.Text = m.agility
        TextBoxdribble_accuracy.Text = m.dribble_accuracy
        TextBoxdribble_speed.Text = m.dribble_speed
        TextBoxshort_pass_accuracy.Text = m.short_pass_accuracy
        TextBoxshort_pass_speed.Text = m.short_pass_speed
        TextBoxlong_pass_accuracy.Text = m.long_pass_accuracy
        TextBoxlong_pass_speed.Text = m.long_pass_speed
        TextBoxshot_accuracy.Text = m.shot_accuracy
        TextBoxshot_power.Text = m.shot_power
        TextBoxshot_technique.Text = m.shot_technique
        TextBoxfree_kick_accuracy.Text = m.free_kick_accuracy
        TextBoxcurling.Text = m.curling
        TextBoxheader.Text = m.header
        TextBoxjump.Text = m.jump
        TextBoxteam_work_ability.Text = m.team_work_ability
        TextBoxtechnique.Text = m.technique
        TextBoxaggression.Text = m.aggression
        TextBoxmentality.Text = m.mentality
        TextBoxgoal_keeping_skill.Text = m.goal_keeping_skill
        TextBoxgrow.Text = m.grow
        ' Height, age and grow are shown here, but only the flag fields further down are cleared
        ' for them. Nothing in this method reads them back.
        TextBoxheight.Text = m.height
        TextBoxage.Text = m.age
        ' Fitness is not read from the player. The combo always opens on item 0, so the shown
        ' fitness does not reflect m.
        ComboBoxfitness.SelectedIndex = 0
        ' This depends on the 256 items added above: a country of 0 to 255 selects its own line. A
        ' value outside that range makes SelectedIndex throw ArgumentOutOfRangeException before
        ' any of the flags below are cleared.
        ComboBoxcountry.SelectedIndex = m.country
        ' Positions 0-11 and abilities 0-13 are checked when their stat's "1" byte is 128 or above.
        CheckedListBoxposition.SetItemChecked(0, m.attack1 >= 128)
        CheckedListBoxposition.SetItemChecked(1, m.defence1 >= 128)
        CheckedListBoxposition.SetItemChecked(2, m.balance1 >= 128)
        CheckedListBoxposition.SetItemChecked(3, m.stamina1 >= 128)
        CheckedListBoxposition.SetItemChecked(4, m.topspeed1 >= 128)
        CheckedListBoxposition.SetItemChecked(5, m.acceleration1 >= 128)
        CheckedListBoxposition.SetItemChecked(6, m.response1 >= 128)
        CheckedListBoxposition.SetItemChecked(7, m.agility1 >= 128)
        CheckedListBoxposition.SetItemChecked(8, m.dribble_accuracy1 >= 128)
        CheckedListBoxposition.SetItemChecked(9, m.dribble_speed1 >= 128)
        CheckedListBoxposition.SetItemChecked(10, m.short_pass_accuracy1 >= 128)
        CheckedListBoxposition.SetItemChecked(11, m.short_pass_speed1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(0, m.shot_accuracy1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(1, m.shot_power1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(2, m.shot_technique1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(3, m.free_kick_accuracy1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(4, m.curling1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(5, m.header1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(6, m.jump1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(7, m.team_work_ability1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(8, m.technique1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(9, m.aggression1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(10, m.mentality1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(11, m.goal_keeping_skill1 >= 128)
        ' Items 12 and 13 are crossed relative to field order: item 12 reads long_pass_speed1 and
        ' item 13 reads long_pass_accuracy1. OK_Button_Click writes them back with the same
        ' crossing, so the pairing survives a round trip.
        CheckedListBoxspecialability.SetItemChecked(12, m.long_pass_speed1 >= 128)
        CheckedListBoxspecialability.SetItemChecked(13, m.long_pass_accuracy1 >= 128)
        For ii3 As Int16 = 0 To 7
            ' Each of items 14 to 21 tests one bit of specialability1, with item 14 on bit 0 and
            ' item 21 on bit 7. For example, a value of 130 (128 + 2) ticks items 15 and 21 and
            ' leaves the other six clear.
            CheckedListBoxspecialability.SetItemChecked(14 + ii3, (m.specialability1 And (2 ^ ii3)) <> 0)
        Next ii3
        ' Only the top bit of specialability2 is shown. For example, 200 ticks item 22 while 100
        ' leaves it clear, and the low seven bits are not displayed anywhere.
        CheckedListBoxspecialability.SetItemChecked(22, m.specialability2 >= 128)
        ' These resets must stay after the last control assignment above. Any new field filled in
        ' this method has to be placed before this block, or its flag will read as changed
        ' although the user did nothing.
        Formpes.a.man_name_b = False
        Formpes.a.man_backname_b = False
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
        Formpes.a.man_fitness_b = False
        Formpes.a.man_grow_b = False
        Formpes.a.man_height_b = False
        Formpes.a.man_country_b = False
        Formpes.a.man_age_b = False
        Formpes.a.man_position_b = False
        Formpes.a.man_specialability_b = False
    End Sub

    ''' <summary>
    ''' Each flagged field is rebuilt from its base value, so unticking clears the flag rather than
    ''' leaving an earlier one in place. The +128 sets the top bit only while the base is below 128:
    ''' attack 75 ticked gives 203, unticked gives 75.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Position list items 0 to 11 map in order to attack through short_pass_speed, so the list
        ' must hold at least 12 items or GetItemChecked throws ArgumentOutOfRangeException.
        If CheckedListBoxposition.GetItemChecked(0) Then
            ' The base comes from modifiedman.attack, not from TextBoxattack. Whatever value
            ' modifiedman.attack holds when OK is pressed decides the result, and the text box is
            ' not read in this method.
            Formpes.a.modifiedman.attack1 = Formpes.a.modifiedman.attack + 128
        Else
            Formpes.a.modifiedman.attack1 = Formpes.a.modifiedman.attack
        End If
        If CheckedListBoxposition.GetItemChecked(1) Then
            ' Each pair below repeats the attack pattern. The checkbox picks between base + 128
            ' and base, and the result is stored in the matching "1" field.
            Formpes.a.modifiedman.defence1 = Formpes.a.modifiedman.defence + 128
        Else
            Formpes.a.modifiedman.defence1 = Formpes.a.modifiedman.defence
        End If
        If CheckedListBoxposition.GetItemChecked(2) Then
            Formpes.a.modifiedman.balance1 = Formpes.a.modifiedman.balance + 128
        Else
            Formpes.a.modifiedman.balance1 = Formpes.a.modifiedman.balance
        End If
        If CheckedListBoxposition.GetItemChecked(3) Then
            Formpes.a.modifiedman.stamina1 = Formpes.a.modifiedman.stamina + 128
        Else
            Formpes.a.modifiedman.stamina1 = Formpes.a.modifiedman.stamina
        End If
        If CheckedListBoxposition.GetItemChecked(4) Then
            Formpes.a.modifiedman.topspeed1 = Formpes.a.modifiedman.topspeed + 128
        Else
            Formpes.a.modifiedman.topspeed1 = Formpes.a.modifiedman.topspeed
        End If
        If CheckedListBoxposition.GetItemChecked(5) Then
            Formpes.a.modifiedman.acceleration1 = Formpes.a.modifiedman.acceleration + 128
        Else
            Formpes.a.modifiedman.acceleration1 = Formpes.a.modifiedman.acceleration
        End If
        If CheckedListBoxposition.GetItemChecked(6) Then
            Formpes.a.modifiedman.response1 = Formpes.a.modifiedman.response + 128
        Else
            Formpes.a.modifiedman.response1 = Formpes.a.modifiedman.response
        End If
        If CheckedListBoxposition.GetItemChecked(7) Then
            Formpes.a.modifiedman.agility1 = Formpes.a.modifiedman.agility + 128
        Else
            Formpes.a.modifiedman.agility1 = Formpes.a.modifiedman.agility
        End If

        ' The index for each field here must match the index Load uses to tick the same box.
        ' Reordering one side without the other would move a flag onto a different field the next
        ' time the dialog opens.
        If CheckedListBoxposition.GetItemChecked(8) Then
            Formpes.a.modifiedman.dribble_accuracy1 = Formpes.a.modifiedman.dribble_accuracy + 128
        Else
            Formpes.a.modifiedman.dribble_accuracy1 = Formpes.a.modifiedman.dribble_accuracy
        End If
        If CheckedListBoxposition.GetItemChecked(9) Then
            Formpes.a.modifiedman.dribble_speed1 = Formpes.a.modifiedman.dribble_speed + 128
        Else
            Formpes.a.modifiedman.dribble_speed1 = Formpes.a.modifiedman.dribble_speed
        End If
        If CheckedListBoxposition.GetItemChecked(10) Then
            Formpes.a.modifiedman.short_pass_accuracy1 = Formpes.a.modifiedman.short_pass_accuracy + 128
        Else
            Formpes.a.modifiedman.short_pass_accuracy1 = Formpes.a.modifiedman.short_pass_accuracy
        End If
        If CheckedListBoxposition.GetItemChecked(11) Then
            Formpes.a.modifiedman.short_pass_speed1 = Formpes.a.modifiedman.short_pass_speed + 128
        Else
            Formpes.a.modifiedman.short_pass_speed1 = Formpes.a.modifiedman.short_pass_speed
        End If

        ' The long pass pair is driven by the special ability list, with item 13 setting accuracy
        ' and item 12 setting speed.
        If CheckedListBoxspecialability.GetItemChecked(13) Then
            ' This crossing mirrors Load, where item 13 shows long_pass_accuracy1 and item 12
            ' shows long_pass_speed1. Swapping only one side would exchange the two flags on the
            ' next save.
            Formpes.a.modifiedman.long_pass_accuracy1 = Formpes.a.modifiedman.long_pass_accuracy + 128
        Else
            Formpes.a.modifiedman.long_pass_accuracy1 = Formpes.a.modifiedman.long_pass_accuracy
        End If
        If CheckedListBoxspecialability.GetItemChecked(12) Then
            Formpes.a.modifiedman.long_pass_speed1 = Formpes.a.modifiedman.long_pass_speed + 128
        Else
            Formpes.a.modifiedman.long_pass_speed1 = Formpes.a.modifiedman.long_pass_speed
        End If

        ' Special ability items 0 to 11 map in order to shot_accuracy through goal_keeping_skill.
        ' This list is read up to item 22, so it must hold at least 23 items.
        If CheckedListBoxspecialability.GetItemChecked(0) Then
            ' These twelve checks cover the special ability list items 0 to 11. Items 12 and 13
            ' were handled above for the long pass pair, and items 14 to 22 are handled by the
            ' byte builders below.
            Formpes.a.modifiedman.shot_accuracy1 = Formpes.a.modifiedman.shot_accuracy + 128
        Else
            Formpes.a.modifiedman.shot_accuracy1 = Formpes.a.modifiedman.shot_accuracy
        End If
        If CheckedListBoxspecialability.GetItemChecked(1) Then
            Formpes.a.modifiedman.shot_power1 = Formpes.a.modifiedman.shot_power + 128
        Else
            Formpes.a.modifiedman.shot_power1 = Formpes.a.modifiedman.shot_power
        End If
        If CheckedListBoxspecialability.GetItemChecked(2) Then
            Formpes.a.modifiedman.shot_technique1 = Formpes.a.modifiedman.shot_technique + 128
        Else
            Formpes.a.modifiedman.shot_technique1 = Formpes.a.modifiedman.shot_technique
        End If
        If CheckedListBoxspecialability.GetItemChecked(3) Then
            Formpes.a.modifiedman.free_kick_accuracy1 = Formpes.a.modifiedman.free_kick_accuracy + 128
        Else
            Formpes.a.modifiedman.free_kick_accuracy1 = Formpes.a.modifiedman.free_kick_accuracy
        End If

        If CheckedListBoxspecialability.GetItemChecked(4) Then
            Formpes.a.modifiedman.curling1 = Formpes.a.modifiedman.curling + 128
        Else
            Formpes.a.modifiedman.curling1 = Formpes.a.modifiedman.curling
        End If
        If CheckedListBoxspecialability.GetItemChecked(5) Then
            Formpes.a.modifiedman.header1 = Formpes.a.modifiedman.header + 128
        Else
            Formpes.a.modifiedman.header1 = Formpes.a.modifiedman.header
        End If
        If CheckedListBoxspecialability.GetItemChecked(6) Then
            Formpes.a.modifiedman.jump1 = Formpes.a.modifiedman.jump + 128
        Else
            Formpes.a.modifiedman.jump1 = Formpes.a.modifiedman.jump
        End If
        If CheckedListBoxspecialability.GetItemChecked(7) Then
            Formpes.a.modifiedman.team_work_ability1 = Formpes.a.modifiedman.team_work_ability + 128
        Else
            Formpes.a.modifiedman.team_work_ability1 = Formpes.a.modifiedman.team_work_ability
        End If
        If CheckedListBoxspecialability.GetItemChecked(8) Then
            Formpes.a.modifiedman.technique1 = Formpes.a.modifiedman.technique + 128
        Else
            Formpes.a.modifiedman.technique1 = Formpes.a.modifiedman.technique
        End If

        If CheckedListBoxspecialability.GetItemChecked(9) Then
            Formpes.a.modifiedman.aggression1 = Formpes.a.modifiedman.aggression + 128
        Else
            Formpes.a.modifiedman.aggression1 = Formpes.a.modifiedman.aggression
        End If
        If CheckedListBoxspecialability.GetItemChecked(10) Then
            Formpes.a.modifiedman.mentality1 = Formpes.a.modifiedman.mentality + 128
        Else
            Formpes.a.modifiedman.mentality1 = Formpes.a.modifiedman.mentality
        End If
        ' This is the last per-field flag. Every "1" field that Load turns into a tick is rebuilt
        ' somewhere in this method.
        If CheckedListBoxspecialability.GetItemChecked(11) Then
            Formpes.a.modifiedman.goal_keeping_skill1 = Formpes.a.modifiedman.goal_keeping_skill + 128
        Else
            Formpes.a.modifiedman.goal_keeping_skill1 = Formpes.a.modifiedman.goal_keeping_skill
        End If
        ' Reset before accumulating so abilities ticked on an earlier confirm do not survive once
        ' unticked.
        Formpes.a.modifiedman.specialability1 = 0
        ' Items 14 to 21 become bits 0 to 7 of one byte. For example, ticking items 14 and 16
        ' gives 1 + 4 = 5, and ticking all eight gives 255.
        For i As Int16 = 0 To 7
            If CheckedListBoxspecialability.GetItemChecked(14 + i) Then
                ' After the reset, each bit is added at most once, so the total stays within 0 to
                ' 255. 2 ^ i is a Double in Visual Basic, and the sum is converted when it is
                ' stored in the field.
                Formpes.a.modifiedman.specialability1 += 2 ^ i
            End If
        Next
        ' Item 22 controls only the top bit of the second ability byte, so its other seven bits
        ' always end up cleared here.
        If CheckedListBoxspecialability.GetItemChecked(22) Then
            ' For example, a specialability2 that was 200 when the dialog opened becomes 128 here
            ' if item 22 stays ticked, and 0 if it is cleared.
            Formpes.a.modifiedman.specialability2 = 128
        Else
            Formpes.a.modifiedman.specialability2 = 0
        End If
        ' Only the OK path marks this player for writing and starts the timer. Cancel leaves the
        ' pending state as it was.
        Formpes.a.writetype.pesman = 2
        Formpesman.Timerpesman.Enabled = True
        ' DialogResult is set before Close so a caller using ShowDialog sees OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Close raises FormClosing, which re-enables Formpesman. The OK path therefore ends with
        ' the player form usable again, as well as with the timer running.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing in modifiedman or writetype is touched on this path.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' The order matches the OK path: the result is set first and then Close is called, so a
        ' ShowDialog caller reads Cancel and FormClosing still runs.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' FormClosing runs for OK, Cancel and the title-bar close alike, so the player form is always
    ''' re-enabled however the dialog is dismissed.
    ''' </summary>
    Private Sub Dialogpesman_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The FormClosingEventArgs are not inspected. The re-enable happens for every close
        ' reason, whether the dialog was closed by OK, by Cancel or from the title bar.
        Formpesman.Enabled = True
    End Sub

End Class
