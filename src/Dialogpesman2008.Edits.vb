' Pushes edits made in this player dialog into Formpes.a.modifiedman and raises a matching
' man_..._b flag on Formpes.a for each changed field. Each stat text box's TextChanged handler
' reads its text with Val, wraps it with Mod, stores it and sets its flag. The name, height, age
' and country handlers store their values without that wrap. The ML127 button fills every stat
' box, which sends the values through those same handlers, then checks all positions and special
' abilities, sets four combo boxes and raises every flag itself. The two checked-list handlers
' re-read the stat boxes, twelve in one and fourteen in the other. Nothing here reads the flags
' back; they are only ever set to True.
Partial Public Class Dialogpesman2008
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires on any change to the text, whether typed or assigned by code. The name is stored only
    ''' when game_choice is one of the three listed strings. For any other value, modifiedman.name
    ''' and name_byte stay as they were, yet the flag below is still raised.
    ''' </summary>
    Private Sub TextBoxman_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxman.TextChanged
        Select Case game_choice
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                Formpes.a.modifiedman.name = TextBoxman.Text
                ' name_byte holds the UTF-8 encoding, so its length counts bytes, not characters:
                ' "Zé" gives three bytes. An empty box gives an empty array.
                Formpes.a.modifiedman.name_byte = System.Text.Encoding.UTF8.GetBytes(Formpes.a.modifiedman.name)
        End Select

        ' This sits outside the Select Case, so it becomes True even when the name was not stored.
        Formpes.a.man_name_b = True
    End Sub

    ''' <summary>
    ''' Val reads the leading number and ignores spaces, so "8 5" gives 85, while "abc" or an empty
    ''' box gives 0 and "1e3" gives 1000. Mod &amp;H80 (128) keeps the remainder: 130 becomes 2,
    ''' 1000 becomes 104 and 127 stays 127. A negative entry keeps its sign, so "-5" stays -5. Every
    ''' stat handler below, down to goal keeping skill, repeats this pattern with its own field and
    ''' flag.
    ''' </summary>
    Private Sub TextBoxattack_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxattack.TextChanged
        Formpes.a.modifiedman.attack = (Val(TextBoxattack.Text)) Mod &H80
        ' The flag is raised on every text change, even when the wrapped value equals what was
        ' stored before.
        Formpes.a.man_attack_b = True
    End Sub

    Private Sub TextBoxdefence_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxdefence.TextChanged
        Formpes.a.modifiedman.defence = (Val(TextBoxdefence.Text)) Mod &H80
        Formpes.a.man_defence_b = True
    End Sub

    Private Sub TextBoxbalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxbalance.TextChanged
        Formpes.a.modifiedman.balance = (Val(TextBoxbalance.Text)) Mod &H80
        Formpes.a.man_balance_b = True
    End Sub

    Private Sub TextBoxstamina_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxstamina.TextChanged
        Formpes.a.modifiedman.stamina = (Val(TextBoxstamina.Text)) Mod &H80
        Formpes.a.man_stamina_b = True
    End Sub

    Private Sub TextBoxtopspeed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxtopspeed.TextChanged
        Formpes.a.modifiedman.topspeed = (Val(TextBoxtopspeed.Text)) Mod &H80
        Formpes.a.man_topspeed_b = True
    End Sub

    Private Sub TextBoxacceleration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxacceleration.TextChanged
        Formpes.a.modifiedman.acceleration = (Val(TextBoxacceleration.Text)) Mod &H80
        Formpes.a.man_acceleration_b = True
    End Sub

    Private Sub TextBoxresponse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxresponse.TextChanged
        Formpes.a.modifiedman.response = (Val(TextBoxresponse.Text)) Mod &H80
        Formpes.a.man_response_b = True
    End Sub

    Private Sub TextBoxagility_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxagility.TextChanged
        Formpes.a.modifiedman.agility = (Val(TextBoxagility.Text)) Mod &H80
        Formpes.a.man_agility_b = True
    End Sub

    Private Sub TextBoxdribble_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxdribble_accuracy.TextChanged
        Formpes.a.modifiedman.dribble_accuracy = (Val(TextBoxdribble_accuracy.Text)) Mod &H80
        Formpes.a.man_dribble_accuracy_b = True
    End Sub

    Private Sub TextBoxdribble_speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxdribble_speed.TextChanged
        Formpes.a.modifiedman.dribble_speed = (Val(TextBoxdribble_speed.Text)) Mod &H80
        Formpes.a.man_dribble_speed_b = True
    End Sub

    Private Sub TextBoxshort_pass_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshort_pass_accuracy.TextChanged
        Formpes.a.modifiedman.short_pass_accuracy = (Val(TextBoxshort_pass_accuracy.Text)) Mod &H80
        Formpes.a.man_short_pass_accuracy_b = True
    End Sub

    Private Sub TextBoxshort_pass_speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshort_pass_speed.TextChanged
        Formpes.a.modifiedman.short_pass_speed = (Val(TextBoxshort_pass_speed.Text)) Mod &H80
        Formpes.a.man_short_pass_speed_b = True
    End Sub

    Private Sub TextBoxlong_pass_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxlong_pass_accuracy.TextChanged
        Formpes.a.modifiedman.long_pass_accuracy = (Val(TextBoxlong_pass_accuracy.Text)) Mod &H80
        Formpes.a.man_long_pass_accuracy_b = True
    End Sub

    Private Sub TextBoxlong_pass_speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxlong_pass_speed.TextChanged
        Formpes.a.modifiedman.long_pass_speed = (Val(TextBoxlong_pass_speed.Text)) Mod &H80
        Formpes.a.man_long_pass_speed_b = True
    End Sub

    Private Sub TextBoxshot_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshot_accuracy.TextChanged
        Formpes.a.modifiedman.shot_accuracy = (Val(TextBoxshot_accuracy.Text)) Mod &H80
        Formpes.a.man_shot_accuracy_b = True
    End Sub

    Private Sub TextBoxshot_power_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshot_power.TextChanged
        Formpes.a.modifiedman.shot_power = (Val(TextBoxshot_power.Text)) Mod &H80
        Formpes.a.man_shot_power_b = True
    End Sub

    Private Sub TextBoxshot_technique_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshot_technique.TextChanged
        Formpes.a.modifiedman.shot_technique = (Val(TextBoxshot_technique.Text)) Mod &H80
        Formpes.a.man_shot_technique_b = True
    End Sub

    Private Sub TextBoxfree_kick_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxfree_kick_accuracy.TextChanged
        Formpes.a.modifiedman.free_kick_accuracy = (Val(TextBoxfree_kick_accuracy.Text)) Mod &H80
        Formpes.a.man_free_kick_accuracy_b = True
    End Sub

    Private Sub TextBoxcurling_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxcurling.TextChanged
        Formpes.a.modifiedman.curling = (Val(TextBoxcurling.Text)) Mod &H80
        Formpes.a.man_curling_b = True
    End Sub

    Private Sub TextBoxheader_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxheader.TextChanged
        Formpes.a.modifiedman.header = (Val(TextBoxheader.Text)) Mod &H80
        Formpes.a.man_header_b = True
    End Sub

    Private Sub TextBoxjump_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxjump.TextChanged
        Formpes.a.modifiedman.jump = (Val(TextBoxjump.Text)) Mod &H80
        Formpes.a.man_jump_b = True
    End Sub

    Private Sub TextBoxteam_work_ability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxteam_work_ability.TextChanged
        Formpes.a.modifiedman.team_work_ability = (Val(TextBoxteam_work_ability.Text)) Mod &H80
        Formpes.a.man_team_work_ability_b = True
    End Sub

    Private Sub TextBoxtechnique_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxtechnique.TextChanged
        Formpes.a.modifiedman.technique = (Val(TextBoxtechnique.Text)) Mod &H80
        Formpes.a.man_technique_b = True
    End Sub

    Private Sub TextBoxaggression_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxaggression.TextChanged
        Formpes.a.modifiedman.aggression = (Val(TextBoxaggression.Text)) Mod &H80
        Formpes.a.man_aggression_b = True
    End Sub

    Private Sub TextBoxmentality_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmentality.TextChanged
        Formpes.a.modifiedman.mentality = (Val(TextBoxmentality.Text)) Mod &H80
        Formpes.a.man_mentality_b = True
    End Sub

    ''' <summary>
    ''' This is the last of the stats wrapped at 128; it shares that range with the outfield stats.
    ''' </summary>
    Private Sub TextBoxgoal_keeping_skill_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxgoal_keeping_skill.TextChanged
        Formpes.a.modifiedman.goal_keeping_skill = (Val(TextBoxgoal_keeping_skill.Text)) Mod &H80
        Formpes.a.man_goal_keeping_skill_b = True
    End Sub

    ''' <summary>
    ''' Unlike the stats, grow wraps at &amp;H100 (256), giving 0 to 255 for non-negative input: 300
    ''' becomes 44.
    ''' </summary>
    Private Sub TextBoxgrow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxgrow.TextChanged
        Formpes.a.modifiedman.grow = (Val(TextBoxgrow.Text)) Mod &H100
        Formpes.a.man_grow_b = True
    End Sub

    ''' <summary>
    ''' Height is stored with no wrap or bound, so an entry of 300 is stored as 300.
    ''' </summary>
    Private Sub TextBoxheight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxheight.TextChanged
        Formpes.a.modifiedman.height = Val(TextBoxheight.Text)
        Formpes.a.man_height_b = True
    End Sub

    ''' <summary>
    ''' Stores the list position, not the item text, so the stored value depends on the order of the
    ''' combo's items. SelectedIndex is -1 when nothing is selected, and that -1 is stored as is.
    ''' </summary>
    Private Sub ComboBoxcountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxcountry.SelectedIndexChanged
        Formpes.a.modifiedman.country = ComboBoxcountry.SelectedIndex
        Formpes.a.man_country_b = True
    End Sub

    ''' <summary>
    ''' Like height, age is taken straight from Val with no wrap, so an empty box stores 0.
    ''' </summary>
    Private Sub TextBoxage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxage.TextChanged
        Formpes.a.modifiedman.age = Val(TextBoxage.Text)
        Formpes.a.man_age_b = True
    End Sub

    ''' <summary>
    ''' Sets each stat box to 127, the top of the 0 to 127 range that Mod &amp;H80 keeps, except the
    ''' two pass accuracies, which get 99. Each Text assignment raises that box's TextChanged
    ''' handler, which stores the value and raises the flag. This happens only when the text
    ''' actually changes; a box already showing "127" raises no event, so its field keeps whatever
    ''' was stored before.
    ''' </summary>
    Private Sub ButtonML127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonML127.Click
        ' The integer is converted to the string "127" when it is assigned to Text.
        TextBoxattack.Text = 127
        TextBoxdefence.Text = 127
        TextBoxbalance.Text = 127
        TextBoxstamina.Text = 127
        TextBoxtopspeed.Text = 127
        TextBoxacceleration.Text = 127
        TextBoxresponse.Text = 127
        TextBoxagility.Text = 127
        TextBoxdribble_accuracy.Text = 127
        TextBoxdribble_speed.Text = 127
        ' Both short and long pass accuracy are set to 99 rather than 127.
        TextBoxshort_pass_accuracy.Text = 99
        TextBoxshort_pass_speed.Text = 127
        TextBoxlong_pass_accuracy.Text = 99
        TextBoxlong_pass_speed.Text = 127
        TextBoxshot_accuracy.Text = 127
        TextBoxshot_power.Text = 127
        TextBoxshot_technique.Text = 127
        TextBoxfree_kick_accuracy.Text = 127
        TextBoxcurling.Text = 127
        TextBoxheader.Text = 127
        TextBoxjump.Text = 127
        TextBoxteam_work_ability.Text = 127
        TextBoxtechnique.Text = 127
        TextBoxaggression.Text = 127
        TextBoxmentality.Text = 127
        TextBoxgoal_keeping_skill.Text = 127

        全部选择ToolStripMenuItem_Click(Nothing, Nothing)
        全部选择ToolStripMenuItem1_Click(Nothing, Nothing)

        ' Index 7 goes to fitness and both weak-foot combos, and 3 goes to consistency. These
        ' lists must hold at least eight and four items, or the assignment throws. What each index
        ' means comes from the combo item lists.
        ComboBoxfitness.SelectedIndex = 7
        ComboBoxwfaccuracy.SelectedIndex = 7
        ComboBoxwffrequency.SelectedIndex = 7
        ComboBoxconsistancy.SelectedIndex = 3

        ' The flags are raised directly, so every stat counts as modified even where a box's text
        ' did not change and its handler never ran.
        Formpes.a.man_attack_b = True
        Formpes.a.man_defence_b = True
        Formpes.a.man_balance_b = True
        Formpes.a.man_stamina_b = True
        Formpes.a.man_topspeed_b = True
        Formpes.a.man_acceleration_b = True
        Formpes.a.man_response_b = True
        Formpes.a.man_agility_b = True
        Formpes.a.man_dribble_accuracy_b = True
        Formpes.a.man_dribble_speed_b = True
        Formpes.a.man_short_pass_accuracy_b = True
        Formpes.a.man_short_pass_speed_b = True
        Formpes.a.man_long_pass_accuracy_b = True
        Formpes.a.man_long_pass_speed_b = True
        Formpes.a.man_shot_accuracy_b = True
        Formpes.a.man_shot_power_b = True
        Formpes.a.man_shot_technique_b = True
        Formpes.a.man_free_kick_accuracy_b = True
        Formpes.a.man_curling_b = True
        Formpes.a.man_header_b = True
        Formpes.a.man_jump_b = True
        Formpes.a.man_team_work_ability_b = True
        Formpes.a.man_technique_b = True
        Formpes.a.man_aggression_b = True
        Formpes.a.man_mentality_b = True
        Formpes.a.man_goal_keeping_skill_b = True

        ' These four flags match the combo boxes set above and are raised here directly.
        Formpes.a.man_fitness_b = True
        Formpes.a.man_weak_foot_accuracy_b = True
        Formpes.a.man_wek_foot_frequency_b = True
        Formpes.a.man_consistancy_b = True

        ' The select-all calls change only check marks, not the selected index that the two list
        ' handlers watch, so these two flags are raised here.
        Formpes.a.man_position_b = True
        Formpes.a.man_specialability_b = True

    End Sub

    ''' <summary>
    ''' Checks indices 0 through 11, so the position list must hold at least twelve items;
    ''' SetItemChecked throws for an index past the end. Any items after index 11 are left as they
    ''' were.
    ''' </summary>
    Private Sub 全部选择ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部选择ToolStripMenuItem.Click
        For i As Int16 = 0 To 11
            CheckedListBoxposition.SetItemChecked(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Clears the same twelve indices, with the same requirement of at least twelve items.
    ''' </summary>
    Private Sub 全部取消ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部取消ToolStripMenuItem.Click
        For i As Int16 = 0 To 11
            CheckedListBoxposition.SetItemChecked(i, False)
        Next
    End Sub

    ''' <summary>
    ''' Checks indices 0 through 22, so the special-ability list must hold at least 23 items or
    ''' SetItemChecked throws.
    ''' </summary>
    Private Sub 全部选择ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部选择ToolStripMenuItem1.Click
        For i As Int16 = 0 To 22
            CheckedListBoxspecialability.SetItemChecked(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Unchecks the same 23 indices; any item after index 22 keeps its check state.
    ''' </summary>
    Private Sub 全部取消ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部取消ToolStripMenuItem1.Click
        For i As Int16 = 0 To 22
            CheckedListBoxspecialability.SetItemChecked(i, False)
        Next
    End Sub

    ''' <summary>
    ''' Fires when the highlighted item changes, not when code sets check marks. Besides the
    ''' position flag, it re-reads the first twelve stat boxes, attack through short pass speed, and
    ''' re-stores their fields and flags by the same rule as their own handlers.
    ''' </summary>
    Private Sub CheckedListBoxposition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxposition.SelectedIndexChanged
        Formpes.a.man_position_b = True
        ' Same expression as in TextBoxattack_TextChanged; an empty box stores 0 here.
        Formpes.a.modifiedman.attack = (Val(TextBoxattack.Text)) Mod &H80
        Formpes.a.man_attack_b = True
        Formpes.a.modifiedman.defence = (Val(TextBoxdefence.Text)) Mod &H80
        Formpes.a.man_defence_b = True
        Formpes.a.modifiedman.balance = (Val(TextBoxbalance.Text)) Mod &H80
        Formpes.a.man_balance_b = True
        Formpes.a.modifiedman.stamina = (Val(TextBoxstamina.Text)) Mod &H80
        Formpes.a.man_stamina_b = True
        Formpes.a.modifiedman.topspeed = (Val(TextBoxtopspeed.Text)) Mod &H80
        Formpes.a.man_topspeed_b = True
        Formpes.a.modifiedman.acceleration = (Val(TextBoxacceleration.Text)) Mod &H80
        Formpes.a.man_acceleration_b = True
        Formpes.a.modifiedman.response = (Val(TextBoxresponse.Text)) Mod &H80
        Formpes.a.man_response_b = True
        Formpes.a.modifiedman.agility = (Val(TextBoxagility.Text)) Mod &H80
        Formpes.a.man_agility_b = True
        Formpes.a.modifiedman.dribble_accuracy = (Val(TextBoxdribble_accuracy.Text)) Mod &H80
        Formpes.a.man_dribble_accuracy_b = True
        Formpes.a.modifiedman.dribble_speed = (Val(TextBoxdribble_speed.Text)) Mod &H80
        Formpes.a.man_dribble_speed_b = True
        Formpes.a.modifiedman.short_pass_accuracy = (Val(TextBoxshort_pass_accuracy.Text)) Mod &H80
        Formpes.a.man_short_pass_accuracy_b = True
        Formpes.a.modifiedman.short_pass_speed = (Val(TextBoxshort_pass_speed.Text)) Mod &H80
        Formpes.a.man_short_pass_speed_b = True
    End Sub

    ''' <summary>
    ''' Works alongside the position handler: it raises the special-ability flag and re-reads the
    ''' other fourteen stat boxes, long pass accuracy through goal keeping skill. Between them, the
    ''' two list handlers cover all 26 stats once.
    ''' </summary>
    Private Sub CheckedListBoxspecialability_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxspecialability.SelectedIndexChanged
        Formpes.a.man_specialability_b = True
        ' Uses the same Val and Mod &H80 rule as the stat handlers; for example, a box reading 200
        ' stores 72.
        Formpes.a.modifiedman.long_pass_accuracy = (Val(TextBoxlong_pass_accuracy.Text)) Mod &H80
        Formpes.a.man_long_pass_accuracy_b = True
        Formpes.a.modifiedman.long_pass_speed = (Val(TextBoxlong_pass_speed.Text)) Mod &H80
        Formpes.a.man_long_pass_speed_b = True
        Formpes.a.modifiedman.shot_accuracy = (Val(TextBoxshot_accuracy.Text)) Mod &H80
        Formpes.a.man_shot_accuracy_b = True
        Formpes.a.modifiedman.shot_power = (Val(TextBoxshot_power.Text)) Mod &H80
        Formpes.a.man_shot_power_b = True
        Formpes.a.modifiedman.shot_technique = (Val(TextBoxshot_technique.Text)) Mod &H80
        Formpes.a.man_shot_technique_b = True
        Formpes.a.modifiedman.free_kick_accuracy = (Val(TextBoxfree_kick_accuracy.Text)) Mod &H80
        Formpes.a.man_free_kick_accuracy_b = True
        Formpes.a.modifiedman.curling = (Val(TextBoxcurling.Text)) Mod &H80
        Formpes.a.man_curling_b = True
        Formpes.a.modifiedman.header = (Val(TextBoxheader.Text)) Mod &H80
        Formpes.a.man_header_b = True
        Formpes.a.modifiedman.jump = (Val(TextBoxjump.Text)) Mod &H80
        Formpes.a.man_jump_b = True
        Formpes.a.modifiedman.team_work_ability = (Val(TextBoxteam_work_ability.Text)) Mod &H80
        Formpes.a.man_team_work_ability_b = True
        Formpes.a.modifiedman.technique = (Val(TextBoxtechnique.Text)) Mod &H80
        Formpes.a.man_technique_b = True
        Formpes.a.modifiedman.aggression = (Val(TextBoxaggression.Text)) Mod &H80
        Formpes.a.man_aggression_b = True
        Formpes.a.modifiedman.mentality = (Val(TextBoxmentality.Text)) Mod &H80
        Formpes.a.man_mentality_b = True
        Formpes.a.modifiedman.goal_keeping_skill = (Val(TextBoxgoal_keeping_skill.Text)) Mod &H80
        Formpes.a.man_goal_keeping_skill_b = True
    End Sub
End Class
