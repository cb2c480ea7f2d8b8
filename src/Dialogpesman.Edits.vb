' Collects edits to one player record from the dialog's controls and stores them in the shared
' object Formpes.a. Each attribute handler parses its control, writes the value into
' Formpes.a.modifiedman and sets a matching man_*_b flag to True. The flags are the only sign that
' a field was edited, and no code here resets them to False except choosing fitness index 0. The
' max button fills every attribute box, which makes the TextChanged handlers store the values. The
' two list boxes' SelectedIndexChanged handlers re-read the attribute boxes between them and also
' set the position and special-ability flags.
Partial Class Dialogpesman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the flag is set here; the name text itself is not copied into modifiedman, so whatever
    ''' saves the record must read it from TextBoxman.
    ''' </summary>
    Private Sub TextBoxman_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxman.TextChanged
        '给定是否存档参数
        Formpes.a.man_name_b = True

    End Sub

    ''' <summary>
    ''' Every numeric attribute handler below follows this pattern: Val reads the leading number of
    ''' the text ("85abc" gives 85, "" or "abc" gives 0), and Mod 128 folds it into the range -127
    ''' to 127, so "130" is stored as 2 and "-5" stays -5, since VB Mod keeps the sign of the
    ''' dividend.
    ''' </summary>
    Private Sub TextBoxattack_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxattack.TextChanged

        Formpes.a.modifiedman.attack = Val(Me.TextBoxattack.Text) Mod 128
        ' The flag is set even when the text parsed to 0, so clearing a box still marks the field
        ' as edited with value 0.
        Formpes.a.man_attack_b = True
    End Sub

    Private Sub TextBoxdefence_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxdefence.TextChanged

        Formpes.a.modifiedman.defence = Val(Me.TextBoxdefence.Text) Mod 128
        Formpes.a.man_defence_b = True
    End Sub

    Private Sub TextBoxbalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxbalance.TextChanged

        Formpes.a.modifiedman.balance = Val(Me.TextBoxbalance.Text) Mod 128
        Formpes.a.man_balance_b = True
    End Sub

    Private Sub TextBoxstamina_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxstamina.TextChanged

        Formpes.a.modifiedman.stamina = Val(Me.TextBoxstamina.Text) Mod 128
        Formpes.a.man_stamina_b = True
    End Sub

    Private Sub TextBoxtopspeed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxtopspeed.TextChanged

        Formpes.a.modifiedman.topspeed = Val(Me.TextBoxtopspeed.Text) Mod 128
        Formpes.a.man_topspeed_b = True
    End Sub

    Private Sub TextBoxacceleration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxacceleration.TextChanged

        Formpes.a.modifiedman.acceleration = Val(Me.TextBoxacceleration.Text) Mod 128
        Formpes.a.man_acceleration_b = True
    End Sub

    Private Sub TextBoxresponse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxresponse.TextChanged
        'True表示更改，False则有默认值，表示不从界面获取，从默认中获取
        Formpes.a.modifiedman.response = Val(Me.TextBoxresponse.Text) Mod 128

        ' With response as with the others, the flag is raised on any text change, including one
        ' made by code, such as the max button.
        Formpes.a.man_response_b = True


    End Sub

    Private Sub TextBoxagility_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxagility.TextChanged

        Formpes.a.modifiedman.agility = Val(Me.TextBoxagility.Text) Mod 128
        Formpes.a.man_agility_b = True
    End Sub

    Private Sub TextBoxdribble_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxdribble_accuracy.TextChanged

        Formpes.a.modifiedman.dribble_accuracy = Val(Me.TextBoxdribble_accuracy.Text) Mod 128
        Formpes.a.man_dribble_accuracy_b = True
    End Sub

    Private Sub TextBoxdribble_speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxdribble_speed.TextChanged

        Formpes.a.modifiedman.dribble_speed = Val(Me.TextBoxdribble_speed.Text) Mod 128
        Formpes.a.man_dribble_speed_b = True
    End Sub

    Private Sub TextBoxshort_pass_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshort_pass_accuracy.TextChanged

        Formpes.a.modifiedman.short_pass_accuracy = Val(Me.TextBoxshort_pass_accuracy.Text) Mod 128
        Formpes.a.man_short_pass_accuracy_b = True
    End Sub

    Private Sub TextBoxshort_pass_speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshort_pass_speed.TextChanged

        Formpes.a.modifiedman.short_pass_speed = Val(Me.TextBoxshort_pass_speed.Text) Mod 128
        Formpes.a.man_short_pass_speed_b = True
    End Sub

    Private Sub TextBoxlong_pass_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxlong_pass_accuracy.TextChanged

        Formpes.a.modifiedman.long_pass_accuracy = Val(Me.TextBoxlong_pass_accuracy.Text) Mod 128
        Formpes.a.man_long_pass_accuracy_b = True
    End Sub

    Private Sub TextBoxlong_pass_speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxlong_pass_speed.TextChanged

        Formpes.a.modifiedman.long_pass_speed = Val(Me.TextBoxlong_pass_speed.Text) Mod 128
        Formpes.a.man_long_pass_speed_b = True
    End Sub

    Private Sub TextBoxshot_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshot_accuracy.TextChanged

        Formpes.a.modifiedman.shot_accuracy = Val(Me.TextBoxshot_accuracy.Text) Mod 128
        Formpes.a.man_shot_accuracy_b = True
    End Sub

    Private Sub TextBoxshot_power_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshot_power.TextChanged

        Formpes.a.modifiedman.shot_power = Val(Me.TextBoxshot_power.Text) Mod 128
        Formpes.a.man_shot_power_b = True
    End Sub

    Private Sub TextBoxshot_technique_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxshot_technique.TextChanged

        Formpes.a.modifiedman.shot_technique = Val(Me.TextBoxshot_technique.Text) Mod 128
        Formpes.a.man_shot_technique_b = True
    End Sub

    Private Sub TextBoxfree_kick_accuracy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxfree_kick_accuracy.TextChanged

        Formpes.a.modifiedman.free_kick_accuracy = Val(Me.TextBoxfree_kick_accuracy.Text) Mod 128
        Formpes.a.man_free_kick_accuracy_b = True
    End Sub

    Private Sub TextBoxcurling_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxcurling.TextChanged

        Formpes.a.modifiedman.curling = Val(Me.TextBoxcurling.Text) Mod 128
        Formpes.a.man_curling_b = True
    End Sub

    Private Sub TextBoxheader_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxheader.TextChanged

        Formpes.a.modifiedman.header = Val(Me.TextBoxheader.Text) Mod 128
        Formpes.a.man_header_b = True
    End Sub

    Private Sub TextBoxjump_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxjump.TextChanged

        Formpes.a.modifiedman.jump = Val(Me.TextBoxjump.Text) Mod 128
        Formpes.a.man_jump_b = True
    End Sub

    Private Sub TextBoxteam_work_ability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxteam_work_ability.TextChanged

        Formpes.a.modifiedman.team_work_ability = Val(Me.TextBoxteam_work_ability.Text) Mod 128
        Formpes.a.man_team_work_ability_b = True
    End Sub

    Private Sub TextBoxtechnique_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxtechnique.TextChanged

        Formpes.a.modifiedman.technique = Val(Me.TextBoxtechnique.Text) Mod 128
        Formpes.a.man_technique_b = True
    End Sub

    Private Sub TextBoxaggression_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxaggression.TextChanged

        Formpes.a.modifiedman.aggression = Val(Me.TextBoxaggression.Text) Mod 128
        Formpes.a.man_aggression_b = True
    End Sub

    Private Sub TextBoxmentality_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmentality.TextChanged
        Formpes.a.modifiedman.mentality = Val(Me.TextBoxmentality.Text) Mod 128

        Formpes.a.man_mentality_b = True
    End Sub

    Private Sub TextBoxgoal_keeping_skill_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxgoal_keeping_skill.TextChanged
        Formpes.a.modifiedman.goal_keeping_skill = Val(Me.TextBoxgoal_keeping_skill.Text) Mod 128
        Formpes.a.man_goal_keeping_skill_b = True
    End Sub



    ''' <summary>
    ''' Grow is the only attribute reduced Mod 256 instead of Mod 128, giving 0 to 255 for
    ''' non-negative input; "300" is stored as 300 Mod 256 = 44.
    ''' </summary>
    Private Sub TextBoxgrow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxgrow.TextChanged

        Formpes.a.modifiedman.grow = Val(Me.TextBoxgrow.Text) Mod 256
        Formpes.a.man_grow_b = True
    End Sub

    Private Sub TextBoxheight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxheight.TextChanged

        ' Height has no Mod, so any number Val reads, including values above 255 or below 0,
        ' passes straight into modifiedman.
        Formpes.a.modifiedman.height = Val(Me.TextBoxheight.Text)
        Formpes.a.man_height_b = True
    End Sub

    Private Sub ComboBoxcountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxcountry.SelectedIndexChanged

        ' The country is stored as the list position, not the item text, so it depends on the
        ' combo box items keeping their order; SelectedIndex is -1 when nothing is selected.
        Formpes.a.modifiedman.country = Me.ComboBoxcountry.SelectedIndex

        Formpes.a.man_country_b = True
    End Sub

    Private Sub TextBoxage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxage.TextChanged

        ' Like height, age is taken unreduced from Val, so "abc" stores 0 and still sets the flag.
        Formpes.a.modifiedman.age = Val(Me.TextBoxage.Text)
        Formpes.a.man_age_b = True
    End Sub

    ''' <summary>
    ''' Fills every attribute box with a maximum value, selects fitness index 1, checks all
    ''' positions and special abilities, and forces every related flag to True.
    ''' </summary>
    Private Sub ButtonML127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonML127.Click
        ' Assigning Text raises TextChanged only when the text really changes, so each assignment
        ' here runs the handler above and stores 127 only if the box did not already show 127.
        Me.TextBoxattack.Text = 127
        Me.TextBoxdefence.Text = 127
        Me.TextBoxbalance.Text = 127
        Me.TextBoxstamina.Text = 127
        Me.TextBoxtopspeed.Text = 127
        Me.TextBoxacceleration.Text = 127
        Me.TextBoxresponse.Text = 127
        Me.TextBoxagility.Text = 127
        Me.TextBoxdribble_accuracy.Text = 127
        Me.TextBoxdribble_speed.Text = 127
        ' Short pass accuracy is set to 99, not 127, as is long pass accuracy two lines below;
        ' after Mod 128 both are stored as 99.
        Me.TextBoxshort_pass_accuracy.Text = 99
        Me.TextBoxshort_pass_speed.Text = 127
        Me.TextBoxlong_pass_accuracy.Text = 99
        Me.TextBoxlong_pass_speed.Text = 127
        Me.TextBoxshot_accuracy.Text = 127
        Me.TextBoxshot_power.Text = 127
        Me.TextBoxshot_technique.Text = 127
        Me.TextBoxfree_kick_accuracy.Text = 127
        Me.TextBoxcurling.Text = 127
        Me.TextBoxheader.Text = 127
        Me.TextBoxjump.Text = 127
        Me.TextBoxteam_work_ability.Text = 127
        Me.TextBoxtechnique.Text = 127
        Me.TextBoxaggression.Text = 127
        Me.TextBoxmentality.Text = 127
        Me.TextBoxgoal_keeping_skill.Text = 127
        ' Setting SelectedIndex to 1 runs ComboBoxfitness_SelectedIndexChanged, which writes 255
        ' into both fitness fields; if index 1 was already selected the event does not fire, and
        ' only the man_fitness_b assignment below takes effect.
        Me.ComboBoxfitness.SelectedIndex = 1


        ' The handlers are called directly with Nothing for sender and e; they ignore both
        ' arguments, so this is the same as choosing both Select All menu items.
        Me.全部选择ToolStripMenuItem_Click(Nothing, Nothing)
        Me.全部选择ToolStripMenuItem1_Click(Nothing, Nothing)
        '就是其中一个1，就是把所有的b都变为True，否则下面的滚轮无论如何都是默认值
        Formpes.a.man_attack_b = True
        ' These assignments cover the boxes whose text was already 127 or 99, where no TextChanged
        ' fired and no flag was set.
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
        Formpes.a.man_fitness_b = True
        ' SetItemChecked raises ItemCheck, not SelectedIndexChanged, so the two list box handlers
        ' do not run after the Select All calls above, and the position and special-ability flags
        ' have to be set here.
        Formpes.a.man_position_b = True
        Formpes.a.man_specialability_b = True

    End Sub

    Private Sub 全部选择ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部选择ToolStripMenuItem.Click
        Dim man_position_item_count As Int16

        ' The fixed bound 0 To 11 requires CheckedListBoxposition to hold at least 12 items; with
        ' fewer, SetItemChecked throws ArgumentOutOfRangeException, and with more, the extra items
        ' stay unchecked.
        For man_position_item_count = 0 To 11
            Me.CheckedListBoxposition.SetItemChecked(man_position_item_count, True)
        Next man_position_item_count


    End Sub

    Private Sub 全部取消ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部取消ToolStripMenuItem.Click
        Dim man_position_item_count As Int16

        ' Unchecking leaves man_position_b as it was, so a record already flagged for positions
        ' keeps that flag after Clear All.
        For man_position_item_count = 0 To 11
            Me.CheckedListBoxposition.SetItemChecked(man_position_item_count, False)
        Next man_position_item_count
    End Sub

    Private Sub 全部选择ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部选择ToolStripMenuItem1.Click
        Dim man_position_item_count As Int16

        ' This loop reuses the position counter name but walks the special-ability list, whose 0
        ' To 22 bound requires at least 23 items.
        For man_position_item_count = 0 To 22
            Me.CheckedListBoxspecialability.SetItemChecked(man_position_item_count, True)
        Next man_position_item_count
    End Sub

    Private Sub 全部取消ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部取消ToolStripMenuItem1.Click
        Dim man_position_item_count As Int16

        ' As with positions, clearing the checks does not reset man_specialability_b.
        For man_position_item_count = 0 To 22
            Me.CheckedListBoxspecialability.SetItemChecked(man_position_item_count, False)
        Next man_position_item_count
    End Sub

    Private Sub ComboBoxfitness_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxfitness.SelectedIndexChanged


        ' An index other than 0, 1 or 2, such as -1 when the selection is cleared, matches no case
        ' and leaves both the fields and the flag unchanged.
        Select Case Me.ComboBoxfitness.SelectedIndex

            Case 0

                ' Index 0 clears the flag without touching the two fitness fields, so values
                ' written by an earlier choice of 1 or 2 remain in modifiedman but are marked
                ' unedited.
                Formpes.a.man_fitness_b = False

            Case 1

                ' Index 1 writes 255 into both fields at once and index 2 writes 0 into both, so
                ' the two fields always change together.
                Formpes.a.modifiedman.fitness_weak_foot_accuracy1 = 255
                Formpes.a.modifiedman.weak_foot_frequency_consistancy1 = 255

                Formpes.a.man_fitness_b = True

            Case 2

                Formpes.a.modifiedman.fitness_weak_foot_accuracy1 = 0
                Formpes.a.modifiedman.weak_foot_frequency_consistancy1 = 0

                Formpes.a.man_fitness_b = True

        End Select


    End Sub

    ''' <summary>
    ''' Clicking an item changes the selected index, which is why this handler runs even when only a
    ''' check mark was toggled; it flags positions and also re-stores the first twelve attributes,
    ''' attack through short pass speed.
    ''' </summary>
    Private Sub CheckedListBoxposition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxposition.SelectedIndexChanged
        '选中即可，不能勾掉
        Formpes.a.man_position_b = True

        ' The re-read uses the same Val and Mod 128 rule as the TextChanged handlers, so values
        ' already stored are written again unchanged, and fields not yet edited are flagged with
        ' whatever their boxes show.
        Formpes.a.modifiedman.attack = Val(Me.TextBoxattack.Text) Mod 128
        Formpes.a.man_attack_b = True


        Formpes.a.modifiedman.defence = Val(Me.TextBoxdefence.Text) Mod 128
        Formpes.a.man_defence_b = True


        Formpes.a.modifiedman.balance = Val(Me.TextBoxbalance.Text) Mod 128
        Formpes.a.man_balance_b = True

        Formpes.a.modifiedman.stamina = Val(Me.TextBoxstamina.Text) Mod 128
        Formpes.a.man_stamina_b = True

        Formpes.a.modifiedman.topspeed = Val(Me.TextBoxtopspeed.Text) Mod 128
        Formpes.a.man_topspeed_b = True

        Formpes.a.modifiedman.acceleration = Val(Me.TextBoxacceleration.Text) Mod 128
        Formpes.a.man_acceleration_b = True

        Formpes.a.modifiedman.response = Val(Me.TextBoxresponse.Text) Mod 128

        Formpes.a.man_response_b = True


        Formpes.a.modifiedman.agility = Val(Me.TextBoxagility.Text) Mod 128
        Formpes.a.man_agility_b = True

        Formpes.a.modifiedman.dribble_accuracy = Val(Me.TextBoxdribble_accuracy.Text) Mod 128
        Formpes.a.man_dribble_accuracy_b = True

        Formpes.a.modifiedman.dribble_speed = Val(Me.TextBoxdribble_speed.Text) Mod 128
        Formpes.a.man_dribble_speed_b = True

        Formpes.a.modifiedman.short_pass_accuracy = Val(Me.TextBoxshort_pass_accuracy.Text) Mod 128
        Formpes.a.man_short_pass_accuracy_b = True

        Formpes.a.modifiedman.short_pass_speed = Val(Me.TextBoxshort_pass_speed.Text) Mod 128
        Formpes.a.man_short_pass_speed_b = True

    End Sub

    ''' <summary>
    ''' Re-stores the remaining fourteen attributes, long pass accuracy through goal keeping skill,
    ''' so that clicking both lists flags all 26 attribute boxes that the max button fills.
    ''' </summary>
    Private Sub CheckedListBoxspecialability_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxspecialability.SelectedIndexChanged
        '选中即可，不能勾掉，否则循环时=Nothing

        Formpes.a.man_specialability_b = True

        ' If a box is empty here, Val gives 0 and that 0 is stored and flagged, overwriting any
        ' value kept for that field.
        Formpes.a.modifiedman.long_pass_accuracy = Val(Me.TextBoxlong_pass_accuracy.Text) Mod 128
        Formpes.a.man_long_pass_accuracy_b = True


        Formpes.a.modifiedman.long_pass_speed = Val(Me.TextBoxlong_pass_speed.Text) Mod 128
        Formpes.a.man_long_pass_speed_b = True


        Formpes.a.modifiedman.shot_accuracy = Val(Me.TextBoxshot_accuracy.Text) Mod 128
        Formpes.a.man_shot_accuracy_b = True


        Formpes.a.modifiedman.shot_power = Val(Me.TextBoxshot_power.Text) Mod 128
        Formpes.a.man_shot_power_b = True


        Formpes.a.modifiedman.shot_technique = Val(Me.TextBoxshot_technique.Text) Mod 128
        Formpes.a.man_shot_technique_b = True


        Formpes.a.modifiedman.free_kick_accuracy = Val(Me.TextBoxfree_kick_accuracy.Text) Mod 128
        Formpes.a.man_free_kick_accuracy_b = True


        Formpes.a.modifiedman.curling = Val(Me.TextBoxcurling.Text) Mod 128
        Formpes.a.man_curling_b = True


        Formpes.a.modifiedman.header = Val(Me.TextBoxheader.Text) Mod 128
        Formpes.a.man_header_b = True


        Formpes.a.modifiedman.jump = Val(Me.TextBoxjump.Text) Mod 128
        Formpes.a.man_jump_b = True


        Formpes.a.modifiedman.team_work_ability = Val(Me.TextBoxteam_work_ability.Text) Mod 128
        Formpes.a.man_team_work_ability_b = True


        Formpes.a.modifiedman.technique = Val(Me.TextBoxtechnique.Text) Mod 128
        Formpes.a.man_technique_b = True


        Formpes.a.modifiedman.aggression = Val(Me.TextBoxaggression.Text) Mod 128
        Formpes.a.man_aggression_b = True

        Formpes.a.modifiedman.mentality = Val(Me.TextBoxmentality.Text) Mod 128
        Formpes.a.man_mentality_b = True



        Formpes.a.modifiedman.goal_keeping_skill = Val(Me.TextBoxgoal_keeping_skill.Text) Mod 128
        Formpes.a.man_goal_keeping_skill_b = True


    End Sub

    ''' <summary>
    ''' Like the name box, only the flag is set; the back name text is not copied into modifiedman
    ''' here.
    ''' </summary>
    Private Sub TextBoxbackname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxbackname.TextChanged
        '给定是否存档参数

        Formpes.a.man_backname_b = True
    End Sub
End Class
