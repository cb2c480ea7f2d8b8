' Dialog that turns checkbox selections into flag-encoded values on Formpes.a.modifiedman and then
' hands control back to Formpesman. OK reads items 0 to 11 of CheckedListBoxposition and items 0
' to 13 of CheckedListBoxspecialability, storing each base attribute in its matching field ending
' in 1, plus 128 when the item is checked. It then packs items 14 to 22 into two special ability
' fields and folds three small attributes into each of two combined fields. Finally it sets
' Formpes.a.writetype.pesman to 2, enables Formpesman.Timerpesman and closes with OK. Cancel
' closes without touching the data, and the FormClosing handler re-enables Formpesman however the
' dialog is closed.
Partial Public Class Dialogpesman2008
    Inherits System.Windows.Forms.Form

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim checked As Boolean
        Dim i As Short


           ' Indices 0 to 11 of the position list map, in order, to attack through
           ' short_pass_speed. A checked item adds 128 to the base value: with attack 75 the
           ' stored attack1 is 203, so for a base below 128 this sets the top bit of a byte while
           ' the low seven bits keep the value.
           checked = CheckedListBoxposition.GetItemChecked(0)
        If checked = True Then
           Formpes.a.modifiedman.attack1 = Formpes.a.modifiedman.attack + 128
        Else
           ' Each target is always recomputed from the unflagged base field, so clicking OK again
           ' after unchecking clears the flag instead of adding 128 a second time.
           Formpes.a.modifiedman.attack1 = Formpes.a.modifiedman.attack

        End If

           checked = CheckedListBoxposition.GetItemChecked(1)
        If checked = True Then
           Formpes.a.modifiedman.defence1 = Formpes.a.modifiedman.defence + 128
        Else
           Formpes.a.modifiedman.defence1 = Formpes.a.modifiedman.defence

        End If

           checked = CheckedListBoxposition.GetItemChecked(2)
        If checked = True Then
            Formpes.a.modifiedman.balance1 = Formpes.a.modifiedman.balance + 128
        Else
            Formpes.a.modifiedman.balance1 = Formpes.a.modifiedman.balance

        End If

           checked = CheckedListBoxposition.GetItemChecked(3)
        If checked = True Then
            Formpes.a.modifiedman.stamina1 = Formpes.a.modifiedman.stamina + 128
        Else
            Formpes.a.modifiedman.stamina1 = Formpes.a.modifiedman.stamina

        End If


           checked = CheckedListBoxposition.GetItemChecked(4)
        If checked = True Then
            Formpes.a.modifiedman.topspeed1 = Formpes.a.modifiedman.topspeed + 128
        Else
            Formpes.a.modifiedman.topspeed1 = Formpes.a.modifiedman.topspeed

        End If

           checked = CheckedListBoxposition.GetItemChecked(5)
        If checked = True Then
            Formpes.a.modifiedman.acceleration1 = Formpes.a.modifiedman.acceleration + 128
        Else
            Formpes.a.modifiedman.acceleration1 = Formpes.a.modifiedman.acceleration

        End If

           checked = CheckedListBoxposition.GetItemChecked(6)
        If checked = True Then
            Formpes.a.modifiedman.response1 = Formpes.a.modifiedman.response + 128
        Else
            Formpes.a.modifiedman.response1 = Formpes.a.modifiedman.response

        End If

           checked = CheckedListBoxposition.GetItemChecked(7)
        If checked = True Then
            Formpes.a.modifiedman.agility1 = Formpes.a.modifiedman.agility + 128
        Else
            Formpes.a.modifiedman.agility1 = Formpes.a.modifiedman.agility

        End If

           checked = CheckedListBoxposition.GetItemChecked(8)
        If checked = True Then
            Formpes.a.modifiedman.dribble_accuracy1 = Formpes.a.modifiedman.dribble_accuracy + 128
        Else
            Formpes.a.modifiedman.dribble_accuracy1 = Formpes.a.modifiedman.dribble_accuracy

        End If

           checked = CheckedListBoxposition.GetItemChecked(9)
        If checked = True Then
            Formpes.a.modifiedman.dribble_speed1 = Formpes.a.modifiedman.dribble_speed + 128
        Else
            Formpes.a.modifiedman.dribble_speed1 = Formpes.a.modifiedman.dribble_speed

        End If

           checked = CheckedListBoxposition.GetItemChecked(10)
        If checked = True Then
            Formpes.a.modifiedman.short_pass_accuracy1 = Formpes.a.modifiedman.short_pass_accuracy + 128
        Else
            Formpes.a.modifiedman.short_pass_accuracy1 = Formpes.a.modifiedman.short_pass_accuracy

        End If

           checked = CheckedListBoxposition.GetItemChecked(11)
        If checked = True Then
            Formpes.a.modifiedman.short_pass_speed1 = Formpes.a.modifiedman.short_pass_speed + 128
        Else
            Formpes.a.modifiedman.short_pass_speed1 = Formpes.a.modifiedman.short_pass_speed

        End If


           ' The special ability list supplies the remaining flags: index 13 goes to
           ' long_pass_accuracy and index 12 to long_pass_speed, the reverse of the field order.
           checked = CheckedListBoxspecialability.GetItemChecked(13)
        If checked = True Then
            Formpes.a.modifiedman.long_pass_accuracy1 = Formpes.a.modifiedman.long_pass_accuracy + 128
        Else
            Formpes.a.modifiedman.long_pass_accuracy1 = Formpes.a.modifiedman.long_pass_accuracy

        End If


           checked = CheckedListBoxspecialability.GetItemChecked(12)
        If checked = True Then
            Formpes.a.modifiedman.long_pass_speed1 = Formpes.a.modifiedman.long_pass_speed + 128
        Else
            Formpes.a.modifiedman.long_pass_speed1 = Formpes.a.modifiedman.long_pass_speed

        End If


           ' Indices 0 to 11 of the special ability list map, in order, to shot_accuracy through
           ' goal_keeping_skill with the same base plus 128 rule.
           checked = CheckedListBoxspecialability.GetItemChecked(0)
        If checked = True Then
            Formpes.a.modifiedman.shot_accuracy1 = Formpes.a.modifiedman.shot_accuracy + 128
        Else
            Formpes.a.modifiedman.shot_accuracy1 = Formpes.a.modifiedman.shot_accuracy

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(1)
        If checked = True Then
            Formpes.a.modifiedman.shot_power1 = Formpes.a.modifiedman.shot_power + 128
        Else
            Formpes.a.modifiedman.shot_power1 = Formpes.a.modifiedman.shot_power

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(2)
        If checked = True Then
            Formpes.a.modifiedman.shot_technique1 = Formpes.a.modifiedman.shot_technique + 128
        Else
            Formpes.a.modifiedman.shot_technique1 = Formpes.a.modifiedman.shot_technique

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(3)
        If checked = True Then
            Formpes.a.modifiedman.free_kick_accuracy1 = Formpes.a.modifiedman.free_kick_accuracy + 128
        Else
            Formpes.a.modifiedman.free_kick_accuracy1 = Formpes.a.modifiedman.free_kick_accuracy

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(4)
        If checked = True Then
            Formpes.a.modifiedman.curling1 = Formpes.a.modifiedman.curling + 128
        Else
            Formpes.a.modifiedman.curling1 = Formpes.a.modifiedman.curling

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(5)
        If checked = True Then
            Formpes.a.modifiedman.header1 = Formpes.a.modifiedman.header + 128
        Else
            Formpes.a.modifiedman.header1 = Formpes.a.modifiedman.header

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(6)
        If checked = True Then
            Formpes.a.modifiedman.jump1 = Formpes.a.modifiedman.jump + 128
        Else
            Formpes.a.modifiedman.jump1 = Formpes.a.modifiedman.jump

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(7)
        If checked = True Then
            Formpes.a.modifiedman.team_work_ability1 = Formpes.a.modifiedman.team_work_ability + 128
        Else
            Formpes.a.modifiedman.team_work_ability1 = Formpes.a.modifiedman.team_work_ability

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(8)
        If checked = True Then
            Formpes.a.modifiedman.technique1 = Formpes.a.modifiedman.technique + 128
        Else
            Formpes.a.modifiedman.technique1 = Formpes.a.modifiedman.technique

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(9)
        If checked = True Then
            Formpes.a.modifiedman.aggression1 = Formpes.a.modifiedman.aggression + 128
        Else
            Formpes.a.modifiedman.aggression1 = Formpes.a.modifiedman.aggression

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(10)
        If checked = True Then
            Formpes.a.modifiedman.mentality1 = Formpes.a.modifiedman.mentality + 128
        Else
            Formpes.a.modifiedman.mentality1 = Formpes.a.modifiedman.mentality

        End If

           checked = CheckedListBoxspecialability.GetItemChecked(11)
        If checked = True Then
            Formpes.a.modifiedman.goal_keeping_skill1 = Formpes.a.modifiedman.goal_keeping_skill + 128

        Else
            Formpes.a.modifiedman.goal_keeping_skill1 = Formpes.a.modifiedman.goal_keeping_skill

        End If
        ' Reset to 0 first because the loop adds each bit's value rather than setting it; without
        ' the reset the total would build on whatever was stored before.
        Formpes.a.modifiedman.specialability1 = 0
        ' Items 14 to 21 form an eight-bit mask, item 14 + i adding 2 ^ i: with items 14, 16 and
        ' 21 checked the result is 1 + 4 + 128 = 133.
        For i = 0 To 7
            checked = CheckedListBoxspecialability.GetItemChecked(14 + i)
            If checked = True Then
                Formpes.a.modifiedman.specialability1 = Formpes.a.modifiedman.specialability1 + 2 ^ i
            End If

        Next i
        ' Item 22 is a separate flag stored on its own as 128 or 0, so only the top bit of a byte
        ' is ever set in specialability2 here.
        checked = CheckedListBoxspecialability.GetItemChecked(22)
        If checked = True Then
            Formpes.a.modifiedman.specialability2 = 128
        Else
            Formpes.a.modifiedman.specialability2 = 0
        End If

        ' Each value is shifted down by 1 and placed in a three-bit slot: fitness in bits 0 to 2,
        ' weak_foot_accuracy in bits 3 to 5 and fitness_weak_foot_accuracy2 from bit 6 up. For
        ' example 2, 8 and 1 give 64 + 56 + 0 = 120. The slots only stay separate when each lower
        ' value lies in 1 to 8; a 0 would make a term negative and a 9 would spill into the next
        ' slot.
        Formpes.a.modifiedman.fitness_weak_foot_accuracy1 = (Formpes.a.modifiedman.fitness_weak_foot_accuracy2 - 1) * 64 + (Formpes.a.modifiedman.weak_foot_accuracy - 1) * 8 + (Formpes.a.modifiedman.fitness - 1)
        ' Same packing with a different order: consistancy from bit 6 up, weak_foot_frequency in
        ' bits 3 to 5 and weak_foot_frequency_consistancy2 in bits 0 to 2. For example 3, 5 and 4
        ' give 128 + 32 + 3 = 163.
        Formpes.a.modifiedman.weak_foot_frequency_consistancy1 = (Formpes.a.modifiedman.consistancy - 1) * 64 + (Formpes.a.modifiedman.weak_foot_frequency - 1) * 8 + (Formpes.a.modifiedman.weak_foot_frequency_consistancy2 - 1)
        ' Set before Timerpesman is enabled, so any tick the timer raises already finds the write
        ' mode at 2.
        Formpes.a.writetype.pesman = 2   '2
        ' Every modifiedman field above is filled before this line, so the timer starts only once
        ' the encoded values are complete.
        Formpesman.Timerpesman.Enabled = True
        ' Setting DialogResult before Close lets a caller using ShowDialog read OK; Close then
        ' runs the FormClosing handler below.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' Cancel leaves modifiedman, writetype and the timer untouched; the only side effect is
        ' the owner form being re-enabled on close.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub


    Private Sub Dialogpesman_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, whether OK, Cancel or the window's close box, so Formpesman is
        ' re-enabled whichever way the dialog goes away.
        Formpesman.Enabled = True

    End Sub


End Class
