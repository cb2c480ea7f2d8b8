''' <summary>
''' Dialog that edits one selected item of the current modify type in a property grid, or adds
''' rating deltas to many players at once. It keeps per-field "changed" flags in Formpes2009.data,
''' which it clears on Load and sets as the user edits.
''' </summary>
Public Class Dialogpes2010
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only the write marker of the current mode is set to 2. Any modify type not listed leaves
        ' every marker unchanged.
        Select Case Formpes2009.data.modifytype
            ' In blman mode the change flags live in blman_b. Load clears them and
            ' PropertyValueChanged sets them from grid labels. This case only records that the
            ' session ended with OK in blman mode.
            Case "blman"
                Formpes2009.data.writetype.blman = 2
            ' The club-member flags in mlclub_b, and the single copied entry at index 0 of each
            ' modifiedmlclub array, stay as the session left them. OK only adds the marker for
            ' this mode.
            Case "blclubplayer"
                Formpes2009.data.writetype.blclubplayer = 2
            ' The all, team and nation edit modes share one handling, so all three markers are set
            ' together whichever of them is active.
            Case "all edit players", "team edit players", "nation edit players"
                ' These three plain edit modes share the man_b flag set with the "+" modes.
                ' PropertyValueChanged also sets the matching blman_b flag for each edit made in
                ' them, so both flag sets can hold True values after an OK here.
                Formpes2009.data.writetype.alleditman = 2
                Formpes2009.data.writetype.teameditman = 2
                Formpes2009.data.writetype.nationeditman = 2
            ' Both ML player modes raise the same single marker. Their change flags are in
            ' pes2010mlteam_menber_b and are left exactly as PropertyValueChanged set them during
            ' the session.
            Case "all ml players", "team ml players"
                Formpes2009.data.writetype.pes2010mlteammenber = 2
            ' For the team mode the change flags are fans(0), fans(1) and name in pes2010mlteam_b,
            ' which Load sized and cleared before the grid became editable.
            Case "ml team"
                Formpes2009.data.writetype.pes2010mlteam = 2

            ' Bulk-add mode. Each nonzero *_add delta in modifiedman is added to every selected
            ' player, and the result is clamped to that field's range. A zero delta leaves both
            ' the field and its flag untouched.
            Case "all edit players +", "team edit players +", "nation edit players +"
                ' The "+" modes raise the *_add markers and leave the plain alleditman,
                ' teameditman and nationeditman markers as they were. All three *_add markers are
                ' set together, so a reader of any one of them cannot tell which of the three "+"
                ' modes was active.
                Formpes2009.data.writetype.alleditman_add = 2
                Formpes2009.data.writetype.teameditman_add = 2
                Formpes2009.data.writetype.nationeditman_add = 2
                ' The loops walk the userow3 grid of player indices, userow_count by
                ' userow1_count. If the same player index appears twice in the grid, that player
                ' receives the delta twice.
                For numberi As Integer = 0 To Formpes2009.data.userow_count - 1
                    ' Each visited cell value is used directly as an index into man, so every cell
                    ' within both counts must hold a valid player index, and a cell holding 0
                    ' addresses player 0. The loop reads the deltas from modifiedman on every pass
                    ' and never changes them, so every selected player receives the same deltas.
                    For numberj As Integer = 0 To Formpes2009.data.userow1_count - 1

                        ' This pattern repeats for each rating. The flag is set as soon as the
                        ' delta is nonzero, even when clamping leaves the value as it was: 99 + 5
                        ' stays 99, but man_attack_b is still True.
                        If Formpes2009.data.modifiedman.attack_add <> 0 Then
                            ' man_attack_b is the same flag the "02 攻击(attack)" label sets in the
                            ' plain edit modes, and Load has just cleared it for the "+" modes.
                            ' Once set, it stays True for the rest of the session because nothing
                            ' in the dialog resets it after Load. Setting it again for each
                            ' further player has no added effect.
                            Formpes2009.data.man_b.man_attack_b = True
                            ' The three tests that follow cover every Integer value, below 1, 1
                            ' through 99 and above 99. Every nonzero delta therefore writes some
                            ' value to the field, even when that value equals the old one.
                            Dim manattack_add As Integer
                            ' The sum is held in an Integer before it is stored, so out-of-range
                            ' results can be compared and clamped. For example, 95 + 10 = 105 is
                            ' stored as 99, and 3 - 5 = -2 is stored as 1.
                            manattack_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).attack + Formpes2009.data.modifiedman.attack_add
                            If manattack_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).attack = 1
                            ElseIf manattack_add >= 1 AndAlso manattack_add <= 99 Then
                                ' In this branch the sum is already within 1 to 99, so the stored
                                ' value equals manattack_add.
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).attack = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).attack + Formpes2009.data.modifiedman.attack_add
                            ElseIf manattack_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).attack = 99
                            End If
                        End If

                        ' Defence follows the same steps as attack and shares its flag with the
                        ' "03 防守(defence)" label. A delta of -15 on a player with defence 60 gives
                        ' 45, which lies in 1 through 99, so the middle branch stores 45.
                        If Formpes2009.data.modifiedman.defence_add <> 0 Then
                            Formpes2009.data.man_b.man_defence_b = True
                            Dim mandefence_add As Integer
                            ' The sum is taken from the player's value before this field is
                            ' written, so the branch is chosen on the old value plus the delta,
                            ' and exactly one of the three branches applies to each player.
                            mandefence_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).defence + Formpes2009.data.modifiedman.defence_add
                            If mandefence_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).defence = 1
                            ElseIf mandefence_add >= 1 AndAlso mandefence_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).defence = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).defence + Formpes2009.data.modifiedman.defence_add
                            ElseIf mandefence_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).defence = 99
                            End If
                        End If

                        ' This is man_balance_b, not the "02 平衡(Balance )" flag man_balance0_b,
                        ' which lives only in blman_b and is never set in bulk mode. Balance 98
                        ' with a delta of 2 sums to 100 and is stored as 99.
                        If Formpes2009.data.modifiedman.balance_add <> 0 Then
                            Formpes2009.data.man_b.man_balance_b = True
                            Dim manbalance_add As Integer
                            manbalance_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).balance + Formpes2009.data.modifiedman.balance_add
                            If manbalance_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).balance = 1
                            ElseIf manbalance_add >= 1 AndAlso manbalance_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).balance = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).balance + Formpes2009.data.modifiedman.balance_add
                            ElseIf manbalance_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).balance = 99
                            End If
                        End If

                        ' As with balance, this is man_stamina_b and not the blman_b-only
                        ' man_stamina0_b. A player at 1 with a delta of -1 sums to 0, takes the
                        ' lower clamp and is stored as 1.
                        If Formpes2009.data.modifiedman.stamina_add <> 0 Then
                            Formpes2009.data.man_b.man_stamina_b = True
                            Dim manstamina_add As Integer
                            manstamina_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).stamina + Formpes2009.data.modifiedman.stamina_add
                            If manstamina_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).stamina = 1
                            ElseIf manstamina_add >= 1 AndAlso manstamina_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).stamina = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).stamina + Formpes2009.data.modifiedman.stamina_add
                            ElseIf manstamina_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).stamina = 99
                            End If
                        End If

                        ' Both bounds of the middle branch are inclusive. Topspeed 80 with a delta
                        ' of 19 sums to exactly 99 and is stored through the middle branch, not
                        ' the upper clamp.
                        If Formpes2009.data.modifiedman.topspeed_add <> 0 Then
                            Formpes2009.data.man_b.man_topspeed_b = True
                            Dim mantopspeed_add As Integer
                            mantopspeed_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).topspeed + Formpes2009.data.modifiedman.topspeed_add
                            If mantopspeed_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).topspeed = 1
                            ElseIf mantopspeed_add >= 1 AndAlso mantopspeed_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).topspeed = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).topspeed + Formpes2009.data.modifiedman.topspeed_add
                            ElseIf mantopspeed_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).topspeed = 99
                            End If
                        End If

                        ' Because one delta is applied to all selected players, their results can
                        ' diverge at the bound. A delta of +10 takes acceleration 85 to 95 but
                        ' takes 92 to 99, since 102 is clamped.
                        If Formpes2009.data.modifiedman.acceleration_add <> 0 Then
                            Formpes2009.data.man_b.man_acceleration_b = True
                            Dim manacceleration_add As Integer
                            manacceleration_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).acceleration + Formpes2009.data.modifiedman.acceleration_add
                            If manacceleration_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).acceleration = 1
                            ElseIf manacceleration_add >= 1 AndAlso manacceleration_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).acceleration = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).acceleration + Formpes2009.data.modifiedman.acceleration_add
                            ElseIf manacceleration_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).acceleration = 99
                            End If
                        End If

                        ' A negative delta can squeeze low values together at the bottom. A delta
                        ' of -30 on response 20 and 40 gives 1 (from -10) and 10, so the gap
                        ' between the two players is not kept.
                        If Formpes2009.data.modifiedman.response_add <> 0 Then
                            Formpes2009.data.man_b.man_response_b = True
                            Dim manresponse_add As Integer
                            manresponse_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).response + Formpes2009.data.modifiedman.response_add
                            If manresponse_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).response = 1
                            ElseIf manresponse_add >= 1 AndAlso manresponse_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).response = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).response + Formpes2009.data.modifiedman.response_add
                            ElseIf manresponse_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).response = 99
                            End If
                        End If

                        ' The lower bound is inclusive as well. Agility 6 with a delta of -5 sums
                        ' to exactly 1 and is stored as 1 by the middle branch.
                        If Formpes2009.data.modifiedman.agility_add <> 0 Then
                            Formpes2009.data.man_b.man_agility_b = True
                            Dim managility_add As Integer
                            managility_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).agility + Formpes2009.data.modifiedman.agility_add
                            If managility_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).agility = 1
                            ElseIf managility_add >= 1 AndAlso managility_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).agility = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).agility + Formpes2009.data.modifiedman.agility_add
                            ElseIf managility_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).agility = 99
                            End If
                        End If

                        '*****************************DRIBBLE 
                        If Formpes2009.data.modifiedman.dribble_accuracy_add <> 0 Then
                            ' The dribble pair shares its flags with the "10 带球精度(dribble
                            ' accuracy)" and "11 带球速度(dribble speed)" grid labels. Dribble
                            ' accuracy 70 with a delta of 40 sums to 110 and is stored as 99.
                            Formpes2009.data.man_b.man_dribble_accuracy_b = True
                            Dim mandribble_accuracy_add As Integer
                            mandribble_accuracy_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_accuracy + Formpes2009.data.modifiedman.dribble_accuracy_add
                            If mandribble_accuracy_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_accuracy = 1
                            ElseIf mandribble_accuracy_add >= 1 AndAlso mandribble_accuracy_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_accuracy = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_accuracy + Formpes2009.data.modifiedman.dribble_accuracy_add
                            ElseIf mandribble_accuracy_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_accuracy = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.dribble_speed_add <> 0 Then
                            ' Dribble speed 5 with a delta of -10 sums to -5 and is stored as 1.
                            ' In the same pass, a player at 50 receives 40 from the middle branch.
                            Formpes2009.data.man_b.man_dribble_speed_b = True
                            Dim mandribble_speed_add As Integer
                            mandribble_speed_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_speed + Formpes2009.data.modifiedman.dribble_speed_add
                            If mandribble_speed_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_speed = 1
                            ElseIf mandribble_speed_add >= 1 AndAlso mandribble_speed_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_speed = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_speed + Formpes2009.data.modifiedman.dribble_speed_add
                            ElseIf mandribble_speed_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).dribble_speed = 99
                            End If
                        End If

                        '**********************SHORT PASS 
                        If Formpes2009.data.modifiedman.short_pass_accuracy_add <> 0 Then
                            ' The pass fields pair with the labels numbered "12" through "15".
                            ' Short pass accuracy 88 with a delta of 11 sums to 99 and is kept as
                            ' it is.
                            Formpes2009.data.man_b.man_short_pass_accuracy_b = True
                            Dim manshort_pass_accuracy_add As Integer
                            manshort_pass_accuracy_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_accuracy + Formpes2009.data.modifiedman.short_pass_accuracy_add
                            If manshort_pass_accuracy_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_accuracy = 1
                            ElseIf manshort_pass_accuracy_add >= 1 AndAlso manshort_pass_accuracy_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_accuracy = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_accuracy + Formpes2009.data.modifiedman.short_pass_accuracy_add
                            ElseIf manshort_pass_accuracy_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_accuracy = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.short_pass_speed_add <> 0 Then
                            ' Short pass speed 30 with a delta of -29 sums to 1, the lowest value
                            ' the middle branch can store without the clamp.
                            Formpes2009.data.man_b.man_short_pass_speed_b = True
                            Dim manshort_pass_speed_add As Integer
                            manshort_pass_speed_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_speed + Formpes2009.data.modifiedman.short_pass_speed_add
                            If manshort_pass_speed_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_speed = 1
                            ElseIf manshort_pass_speed_add >= 1 AndAlso manshort_pass_speed_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_speed = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_speed + Formpes2009.data.modifiedman.short_pass_speed_add
                            ElseIf manshort_pass_speed_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).short_pass_speed = 99
                            End If
                        End If

                        '**********************LONG PASS 
                        If Formpes2009.data.modifiedman.long_pass_accuracy_add <> 0 Then
                            ' Long pass accuracy pairs with the "14 长传精度(long pass accuracy)"
                            ' label. A value of 45 with a delta of 60 sums to 105 and is stored as
                            ' 99.
                            Formpes2009.data.man_b.man_long_pass_accuracy_b = True
                            Dim manlong_pass_accuracy_add As Integer
                            manlong_pass_accuracy_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_accuracy + Formpes2009.data.modifiedman.long_pass_accuracy_add
                            If manlong_pass_accuracy_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_accuracy = 1
                            ElseIf manlong_pass_accuracy_add >= 1 AndAlso manlong_pass_accuracy_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_accuracy = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_accuracy + Formpes2009.data.modifiedman.long_pass_accuracy_add
                            ElseIf manlong_pass_accuracy_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_accuracy = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.long_pass_speed_add <> 0 Then
                            ' Long pass speed pairs with the "15 长传速度(long pass speed)" label. A
                            ' value of 12 with a delta of -20 sums to -8 and is stored as 1.
                            Formpes2009.data.man_b.man_long_pass_speed_b = True
                            Dim manlong_pass_speed_add As Integer
                            manlong_pass_speed_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_speed + Formpes2009.data.modifiedman.long_pass_speed_add
                            If manlong_pass_speed_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_speed = 1
                            ElseIf manlong_pass_speed_add >= 1 AndAlso manlong_pass_speed_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_speed = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_speed + Formpes2009.data.modifiedman.long_pass_speed_add
                            ElseIf manlong_pass_speed_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).long_pass_speed = 99
                            End If
                        End If

                        '***************************SHOT 
                        If Formpes2009.data.modifiedman.shot_accuracy_add <> 0 Then
                            ' The shot fields pair with the labels numbered "16" through "18".
                            ' Shot accuracy 77 with a delta of 3 sums to 80, which the middle
                            ' branch stores.
                            Formpes2009.data.man_b.man_shot_accuracy_b = True
                            Dim manshot_accuracy_add As Integer
                            manshot_accuracy_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_accuracy + Formpes2009.data.modifiedman.shot_accuracy_add
                            If manshot_accuracy_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_accuracy = 1
                            ElseIf manshot_accuracy_add >= 1 AndAlso manshot_accuracy_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_accuracy = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_accuracy + Formpes2009.data.modifiedman.shot_accuracy_add
                            ElseIf manshot_accuracy_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_accuracy = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.shot_power_add <> 0 Then
                            ' Shot power pairs with "17 射门力量(shot power)". A value of 96 with a
                            ' delta of 6 sums to 102 and is stored as 99.
                            Formpes2009.data.man_b.man_shot_power_b = True
                            Dim manshot_power_add As Integer
                            manshot_power_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_power + Formpes2009.data.modifiedman.shot_power_add
                            If manshot_power_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_power = 1
                            ElseIf manshot_power_add >= 1 AndAlso manshot_power_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_power = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_power + Formpes2009.data.modifiedman.shot_power_add
                            ElseIf manshot_power_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_power = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.shot_technique_add <> 0 Then
                            ' Shot technique pairs with "18 射门技巧(shot technique)". A value of 50
                            ' with a delta of -49 sums to 1 and is stored as 1 by the middle
                            ' branch.
                            Formpes2009.data.man_b.man_shot_technique_b = True
                            Dim manshot_technique_add As Integer
                            manshot_technique_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_technique + Formpes2009.data.modifiedman.shot_technique_add
                            If manshot_technique_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_technique = 1
                            ElseIf manshot_technique_add >= 1 AndAlso manshot_technique_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_technique = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_technique + Formpes2009.data.modifiedman.shot_technique_add
                            ElseIf manshot_technique_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).shot_technique = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.free_kick_accuracy_add <> 0 Then
                            ' Free kick accuracy pairs with "19 任意球精度(free kick accuracy)". A
                            ' value of 2 with a delta of -3 sums to -1 and is stored as 1.
                            Formpes2009.data.man_b.man_free_kick_accuracy_b = True
                            Dim manfree_kick_accuracy_add As Integer
                            manfree_kick_accuracy_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).free_kick_accuracy + Formpes2009.data.modifiedman.free_kick_accuracy_add
                            If manfree_kick_accuracy_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).free_kick_accuracy = 1
                            ElseIf manfree_kick_accuracy_add >= 1 AndAlso manfree_kick_accuracy_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).free_kick_accuracy = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).free_kick_accuracy + Formpes2009.data.modifiedman.free_kick_accuracy_add
                            ElseIf manfree_kick_accuracy_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).free_kick_accuracy = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.curling_add <> 0 Then
                            ' Curling pairs with "20 弧度(curling)". A value of 60 with a delta of
                            ' 39 sums to 99, the highest value reached without the clamp.
                            Formpes2009.data.man_b.man_curling_b = True
                            Dim mancurling_add As Integer
                            mancurling_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).curling + Formpes2009.data.modifiedman.curling_add
                            If mancurling_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).curling = 1
                            ElseIf mancurling_add >= 1 AndAlso mancurling_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).curling = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).curling + Formpes2009.data.modifiedman.curling_add
                            ElseIf mancurling_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).curling = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.header_add <> 0 Then
                            ' Header pairs with "21 头球(header)". A value of 93 with a delta of 10
                            ' sums to 103 and is stored as 99.
                            Formpes2009.data.man_b.man_header_b = True
                            Dim manheader_add As Integer
                            manheader_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).header + Formpes2009.data.modifiedman.header_add
                            If manheader_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).header = 1
                            ElseIf manheader_add >= 1 AndAlso manheader_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).header = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).header + Formpes2009.data.modifiedman.header_add
                            ElseIf manheader_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).header = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.jump_add <> 0 Then
                            ' Jump pairs with "22 弹跳(jump)". A value of 40 with a delta of -10
                            ' sums to 30, which is kept.
                            Formpes2009.data.man_b.man_jump_b = True
                            Dim manjump_add As Integer
                            manjump_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).jump + Formpes2009.data.modifiedman.jump_add
                            If manjump_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).jump = 1
                            ElseIf manjump_add >= 1 AndAlso manjump_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).jump = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).jump + Formpes2009.data.modifiedman.jump_add
                            ElseIf manjump_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).jump = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.team_work_ability_add <> 0 Then
                            ' Team work ability pairs with "23 配合(team work ability)". A value of
                            ' 99 with a delta of -1 sums to 98, so a negative delta can lower a
                            ' value that sits at the top bound.
                            Formpes2009.data.man_b.man_team_work_ability_b = True
                            Dim manteam_work_ability_add As Integer
                            manteam_work_ability_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).team_work_ability + Formpes2009.data.modifiedman.team_work_ability_add
                            If manteam_work_ability_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).team_work_ability = 1
                            ElseIf manteam_work_ability_add >= 1 AndAlso manteam_work_ability_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).team_work_ability = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).team_work_ability + Formpes2009.data.modifiedman.team_work_ability_add
                            ElseIf manteam_work_ability_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).team_work_ability = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.technique_add <> 0 Then
                            ' Technique pairs with "24 技术(technique)". A value of 65 with a delta
                            ' of 50 sums to 115 and is stored as 99.
                            Formpes2009.data.man_b.man_technique_b = True
                            Dim mantechnique_add As Integer
                            mantechnique_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).technique + Formpes2009.data.modifiedman.technique_add
                            If mantechnique_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).technique = 1
                            ElseIf mantechnique_add >= 1 AndAlso mantechnique_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).technique = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).technique + Formpes2009.data.modifiedman.technique_add
                            ElseIf mantechnique_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).technique = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.aggression_add <> 0 Then
                            ' Aggression pairs with "25 侵略(aggression)". A value of 10 with a
                            ' delta of -15 sums to -5 and is stored as 1.
                            Formpes2009.data.man_b.man_aggression_b = True
                            Dim managgression_add As Integer
                            managgression_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).aggression + Formpes2009.data.modifiedman.aggression_add
                            If managgression_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).aggression = 1
                            ElseIf managgression_add >= 1 AndAlso managgression_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).aggression = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).aggression + Formpes2009.data.modifiedman.aggression_add
                            ElseIf managgression_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).aggression = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.mentality_add <> 0 Then
                            ' Mentality pairs with "26 心理素质(mentality)". A value of 55 with a
                            ' delta of 20 sums to 75, which is kept.
                            Formpes2009.data.man_b.man_mentality_b = True
                            Dim manmentality_add As Integer
                            manmentality_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).mentality + Formpes2009.data.modifiedman.mentality_add
                            If manmentality_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).mentality = 1
                            ElseIf manmentality_add >= 1 AndAlso manmentality_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).mentality = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).mentality + Formpes2009.data.modifiedman.mentality_add
                            ElseIf manmentality_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).mentality = 99
                            End If
                        End If

                        If Formpes2009.data.modifiedman.goal_keeping_skill_add <> 0 Then
                            ' Goal keeping skill pairs with "27 门将(goal keeping skill)" and is the
                            ' last field clamped to 1 through 99. A value of 90 with a delta of 20
                            ' sums to 110 and is stored as 99.
                            Formpes2009.data.man_b.man_goal_keeping_skill_b = True
                            Dim mangoal_keeping_skill_add As Integer
                            mangoal_keeping_skill_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).goal_keeping_skill + Formpes2009.data.modifiedman.goal_keeping_skill_add
                            If mangoal_keeping_skill_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).goal_keeping_skill = 1
                            ElseIf mangoal_keeping_skill_add >= 1 AndAlso mangoal_keeping_skill_add <= 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).goal_keeping_skill = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).goal_keeping_skill + Formpes2009.data.modifiedman.goal_keeping_skill_add
                            ElseIf mangoal_keeping_skill_add > 99 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).goal_keeping_skill = 99
                            End If
                        End If

                        '*************************STATUS 
                        If Formpes2009.data.modifiedman.fitness_add <> 0 Then
                            ' Fitness pairs with the "00 环境适应(fitness)" label in the status group.
                            ' A value of 2 with a delta of -4 sums to -2 and is stored as 1. A
                            ' delta sized for the 1 through 99 ratings, such as 20, drives every
                            ' selected fitness value to 8.
                            Formpes2009.data.man_b.man_fitness_b = True
                            Dim manfitness_add As Integer
                            manfitness_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).fitness + Formpes2009.data.modifiedman.fitness_add
                            ' Fitness, weak foot accuracy and weak foot frequency clamp to 1
                            ' through 8 rather than 1 through 99. For example, 7 + 3 = 10 is
                            ' stored as 8.
                            If manfitness_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).fitness = 1
                            ElseIf manfitness_add >= 1 AndAlso manfitness_add <= 8 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).fitness = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).fitness + Formpes2009.data.modifiedman.fitness_add
                            ElseIf manfitness_add > 8 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).fitness = 8
                            End If
                        End If

                        If Formpes2009.data.modifiedman.weak_foot_accuracy_add <> 0 Then
                            ' Weak foot accuracy pairs with "01 非惯用脚使用技术(weak foot accuracy)". A
                            ' value of 6 with a delta of 2 sums to exactly 8, which the middle
                            ' branch stores.
                            Formpes2009.data.man_b.man_weak_foot_accuracy_b = True
                            Dim manweak_foot_accuracy_add As Integer
                            manweak_foot_accuracy_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_accuracy + Formpes2009.data.modifiedman.weak_foot_accuracy_add
                            If manweak_foot_accuracy_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_accuracy = 1
                            ElseIf manweak_foot_accuracy_add >= 1 AndAlso manweak_foot_accuracy_add <= 8 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_accuracy = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_accuracy + Formpes2009.data.modifiedman.weak_foot_accuracy_add
                            ElseIf manweak_foot_accuracy_add > 8 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_accuracy = 8
                            End If
                        End If

                        If Formpes2009.data.modifiedman.weak_foot_frequency_add <> 0 Then
                            ' Weak foot frequency pairs with "02 非惯用脚使用频率(weak foot frequency)". A
                            ' value of 4 with a delta of -5 sums to -1 and is stored as 1.
                            Formpes2009.data.man_b.man_weak_foot_frequency_b = True
                            Dim manweak_foot_frequency_add As Integer
                            manweak_foot_frequency_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_frequency + Formpes2009.data.modifiedman.weak_foot_frequency_add
                            If manweak_foot_frequency_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_frequency = 1
                            ElseIf manweak_foot_frequency_add >= 1 AndAlso manweak_foot_frequency_add <= 8 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_frequency = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_frequency + Formpes2009.data.modifiedman.weak_foot_frequency_add
                            ElseIf manweak_foot_frequency_add > 8 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weak_foot_frequency = 8
                            End If
                        End If

                        If Formpes2009.data.modifiedman.consistancy_add <> 0 Then
                            ' Consistancy pairs with "03 受伤耐性(consistancy)". A value of 3 with a
                            ' delta of -1 sums to 2, which is kept.
                            Formpes2009.data.man_b.man_consistancy_b = True
                            Dim manconsistancy_add As Integer
                            manconsistancy_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).consistancy + Formpes2009.data.modifiedman.consistancy_add
                            ' Consistancy clamps to 1 through 4. For example, 2 + 5 = 7 is stored
                            ' as 4.
                            If manconsistancy_add < 1 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).consistancy = 1
                            ElseIf manconsistancy_add >= 1 AndAlso manconsistancy_add <= 4 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).consistancy = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).consistancy + Formpes2009.data.modifiedman.consistancy_add
                            ElseIf manconsistancy_add > 4 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).consistancy = 4
                            End If
                        End If

                        If Formpes2009.data.modifiedman.height_add <> 0 Then
                            ' Height pairs with "29 身高(height)". Its lower clamp is 148 rather
                            ' than 1, so any sum below 148 is stored as 148; for example, 150 - 5
                            ' = 145 becomes 148.
                            Formpes2009.data.man_b.man_height_b = True
                            Dim manheight_add As Integer
                            manheight_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).height + Formpes2009.data.modifiedman.height_add
                            ' Height clamps to 148 through 205. For example, 200 + 10 = 210 is
                            ' stored as 205.
                            If manheight_add < 148 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).height = 148
                            ElseIf manheight_add >= 148 AndAlso manheight_add <= 205 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).height = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).height + Formpes2009.data.modifiedman.height_add
                            ElseIf manheight_add > 205 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).height = 205
                            End If
                        End If

                        If Formpes2009.data.modifiedman.weight_add <> 0 Then
                            ' Weight pairs with "30 体重(weight)". Any sum below 35 has already
                            ' taken the first branch, so the middle branch in effect covers 35
                            ' through 127, even though its own test starts at 1. A value of 100
                            ' with a delta of 40 sums to 140 and is stored as 127.
                            Formpes2009.data.man_b.man_weight_b = True
                            Dim manweight_add As Integer
                            manweight_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weight + Formpes2009.data.modifiedman.weight_add
                            ' Weight clamps to 35 through 127. For example, 40 - 10 = 30 is stored
                            ' as 35.
                            If manweight_add < 35 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weight = 35
                            ElseIf manweight_add >= 1 AndAlso manweight_add <= 127 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weight = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weight + Formpes2009.data.modifiedman.weight_add
                            ElseIf manweight_add > 127 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).weight = 127
                            End If
                        End If

                        If Formpes2009.data.modifiedman.age_add <> 0 Then
                            ' Age pairs with "31 年龄(age)". A value of 16 with a delta of -3 sums
                            ' to 13 and is stored as 15, the lower bound.
                            Formpes2009.data.man_b.man_age_b = True
                            Dim manage_add As Integer
                            manage_add = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).age + Formpes2009.data.modifiedman.age_add
                            ' Age clamps to 15 through 46. For example, 44 + 5 = 49 is stored as
                            ' 46.
                            If manage_add < 15 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).age = 15
                            ElseIf manage_add >= 15 AndAlso manage_add <= 46 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).age = Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).age + Formpes2009.data.modifiedman.age_add
                            ElseIf manage_add > 46 Then
                                Formpes2009.data.man(Formpes2009.data.userow3(numberi, numberj)).age = 46
                            End If
                        End If
                    Next
                Next
        End Select
        ' The timer is enabled after every OK, in every mode, even when no field was changed.
        Formpes2009.Timer1.Enabled = True
        ' DialogResult is set before Close so the caller sees OK. Close then raises FormClosing,
        ' where Formpes2009 is enabled again.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Close ends the dialog even when it was shown without ShowDialog, where setting
        ' DialogResult alone does not close a form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The designer already gives this button DialogResult.Cancel and makes it the form's
    ''' CancelButton, so Escape also ends up closing the dialog with Cancel.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel raises no write marker and does not start the timer, but it undoes nothing
        ' either. Flags that PropertyValueChanged set during the session keep their True values
        ' until the next Load clears them.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' FormClosing runs for OK, Cancel and the window's close box alike, so the main form is
    ''' re-enabled on every path out of the dialog.
    ''' </summary>
    Private Sub Dialogpes2010_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' e.Cancel is never set, so no close request is refused, and this line runs once for each
        ' time the dialog closes.
        Formpes2009.Enabled = True
    End Sub

    ''' <summary>
    ''' Load prepares the dialog in three passes over Formpes2009.data. It sets the button captions
    ''' from language, sets the title from modifytype and language, and then runs the per-mode
    ''' setup. That setup copies the selected item into a modified* holder, points PropertyGrid1 at
    ''' the matching object and clears that mode's change flags. The clearing must finish before the
    ''' user can edit, because PropertyValueChanged only ever sets flags to True. For an unlisted
    ''' modifytype the last two passes do nothing, and the grid keeps its designer object.
    ''' </summary>
    Private Sub Dialogpes2010_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only "Chinese" and "English" are handled. Any other language value keeps the designer
        ' texts: Chinese button captions and the title "Dialogpes2010".
        Select Case Formpes2009.data.language
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
        End Select

        ' The "+" modes share a title with the plain edit modes, since both work on the same
        ' players.
        Select Case Formpes2009.data.modifytype
            ' Each title needs both a known mode and a known language. The nested Select leaves
            ' Me.Text unchanged when either one is unmatched.
            Case "blman"
                Select Case Formpes2009.data.language
                    Case "Chinese"
                        Me.Text = "主角属性"
                    Case "English"
                        Me.Text = "Protagonist"
                End Select
            Case "blclubplayer"
                Select Case Formpes2009.data.language
                    Case "Chinese"
                        Me.Text = "BL球队成员"
                    Case "English"
                        Me.Text = "BL Players of Team"
                End Select
            Case "all edit players", "all edit players +", "team edit players", "team edit players +", "nation edit players", "nation edit players +"
                Select Case Formpes2009.data.language
                    Case "Chinese"
                        Me.Text = "Edit档球员"
                    Case "English"
                        Me.Text = "Player In PES2010_EDIT"
                End Select
            Case "all ml players", "team ml players"
                Select Case Formpes2009.data.language
                    Case "Chinese"
                        Me.Text = "ML档球员"
                    Case "English"
                        Me.Text = "Player In PES2010_ML"
                End Select
            Case "ml team"
                Select Case Formpes2009.data.language
                    Case "Chinese"
                        Me.Text = "ML球队"
                    Case "English"
                        Me.Text = "Team In PES2010_ML"
                End Select
        End Select

        ' All change flags for the mode are cleared before the grid is shown. A flag that is True
        ' at OK therefore means the field was changed during this dialog session.
        Select Case Formpes2009.data.modifytype
            ' blman mode copies blman into modifiedman, the same holder the plain edit modes use.
            ' When the nationality label is edited, PropertyValueChanged derives country on both
            ' modifiedblman and modifiedman.
            Case "blman"
                ' The blman mode shows a_2010man in the grid, the same object used by the plain
                ' edit modes.
                Formpes2009.data.modifiedman = Formpes2009.data.blman
                PropertyGrid1.SelectedObject = Formpes2009.a_2010man
                ' The six "0" flags are cleared only here. They are set in PropertyValueChanged by
                ' the "00" to "05" top-level labels.
                Formpes2009.data.blman_b.man_kicking0_b = False
                Formpes2009.data.blman_b.man_dribbling0_b = False
                Formpes2009.data.blman_b.man_balance0_b = False
                Formpes2009.data.blman_b.man_power0_b = False
                Formpes2009.data.blman_b.man_speed0_b = False
                Formpes2009.data.blman_b.man_stamina0_b = False

                ' These name-to-age flags have the same names as the man_b flags cleared in the
                ' edit-player cases. In blman mode PropertyValueChanged sets both copies for each
                ' edited label, but only the blman_b copy is cleared here.
                Formpes2009.data.blman_b.man_name_b = False
                Formpes2009.data.blman_b.man_backname_b = False
                Formpes2009.data.blman_b.man_habitual_foot_b = False
                Formpes2009.data.blman_b.habitual_side = False
                Formpes2009.data.blman_b.man_started_position_b = False
                Formpes2009.data.blman_b.man_attack_b = False
                Formpes2009.data.blman_b.man_defence_b = False
                Formpes2009.data.blman_b.man_balance_b = False
                Formpes2009.data.blman_b.man_stamina_b = False
                Formpes2009.data.blman_b.man_topspeed_b = False
                Formpes2009.data.blman_b.man_acceleration_b = False
                Formpes2009.data.blman_b.man_response_b = False
                Formpes2009.data.blman_b.man_agility_b = False
                Formpes2009.data.blman_b.man_dribble_accuracy_b = False
                Formpes2009.data.blman_b.man_dribble_speed_b = False
                Formpes2009.data.blman_b.man_short_pass_accuracy_b = False
                Formpes2009.data.blman_b.man_short_pass_speed_b = False
                Formpes2009.data.blman_b.man_long_pass_accuracy_b = False
                Formpes2009.data.blman_b.man_long_pass_speed_b = False
                Formpes2009.data.blman_b.man_shot_accuracy_b = False
                Formpes2009.data.blman_b.man_shot_power_b = False
                Formpes2009.data.blman_b.man_shot_technique_b = False
                Formpes2009.data.blman_b.man_free_kick_accuracy_b = False
                Formpes2009.data.blman_b.man_curling_b = False
                Formpes2009.data.blman_b.man_header_b = False
                Formpes2009.data.blman_b.man_jump_b = False
                Formpes2009.data.blman_b.man_team_work_ability_b = False
                Formpes2009.data.blman_b.man_technique_b = False
                Formpes2009.data.blman_b.man_aggression_b = False
                Formpes2009.data.blman_b.man_mentality_b = False
                Formpes2009.data.blman_b.man_goal_keeping_skill_b = False
                Formpes2009.data.blman_b.man_fitness_b = False
                Formpes2009.data.blman_b.man_weak_foot_accuracy_b = False
                Formpes2009.data.blman_b.man_weak_foot_frequency_b = False
                Formpes2009.data.blman_b.man_consistancy_b = False
                Formpes2009.data.blman_b.man_grow_b = False
                Formpes2009.data.blman_b.man_height_b = False
                Formpes2009.data.blman_b.man_weight_b = False
                Formpes2009.data.blman_b.man_country_b = False
                Formpes2009.data.blman_b.man_age_b = False

                ' The twelve position flags, gk through cf, each correspond to one label, "00 GK"
                ' through "11 CF", in PropertyValueChanged.
                Formpes2009.data.blman_b.habitual_side = False
                Formpes2009.data.blman_b.man_gk_b = False
                Formpes2009.data.blman_b.man_cwp_b = False
                Formpes2009.data.blman_b.man_cb_b = False
                Formpes2009.data.blman_b.man_sb_b = False
                Formpes2009.data.blman_b.man_dmf_b = False
                Formpes2009.data.blman_b.man_wb_b = False
                Formpes2009.data.blman_b.man_cmf_b = False
                Formpes2009.data.blman_b.man_smf_b = False
                Formpes2009.data.blman_b.man_amf_b = False
                Formpes2009.data.blman_b.man_wf_b = False
                Formpes2009.data.blman_b.man_ss_b = False
                Formpes2009.data.blman_b.man_cf_b = False

                ' player_index is a flag in the same set and is cleared along with the others.
                Formpes2009.data.blman_b.player_index = False

            ' The club-member mode edits a single copied entry. Each of the eight parallel arrays
            ' in modifiedmlclub is resized to one slot and filled from the selected club and slot.
            Case "blclubplayer"
                ' ReDim without Preserve discards earlier contents and leaves each array with the
                ' single index 0. That slot then receives the selected member's values.
                ReDim Formpes2009.data.modifiedmlclub.id(0)
                ReDim Formpes2009.data.modifiedmlclub.id_str(0)
                ReDim Formpes2009.data.modifiedmlclub.number(0)
                ReDim Formpes2009.data.modifiedmlclub.state(0)
                ReDim Formpes2009.data.modifiedmlclub.physicalforce(0)
                ReDim Formpes2009.data.modifiedmlclub.tire(0)
                ReDim Formpes2009.data.modifiedmlclub.compact(0)
                ReDim Formpes2009.data.modifiedmlclub.wage(0)
                ' The source entry is club userow(0), slot userow1(0). Only the first selection is
                ' loaded into the grid.
                Formpes2009.data.modifiedmlclub.id(0) = Formpes2009.data.mlclub(Formpes2009.data.userow(0)).id(Formpes2009.data.userow1(0))
                Formpes2009.data.modifiedmlclub.id_str(0) = Formpes2009.data.mlclub(Formpes2009.data.userow(0)).id_str(Formpes2009.data.userow1(0))
                Formpes2009.data.modifiedmlclub.number(0) = Formpes2009.data.mlclub(Formpes2009.data.userow(0)).number(Formpes2009.data.userow1(0))
                Formpes2009.data.modifiedmlclub.state(0) = Formpes2009.data.mlclub(Formpes2009.data.userow(0)).state(Formpes2009.data.userow1(0))
                Formpes2009.data.modifiedmlclub.physicalforce(0) = Formpes2009.data.mlclub(Formpes2009.data.userow(0)).physicalforce(Formpes2009.data.userow1(0))
                Formpes2009.data.modifiedmlclub.tire(0) = Formpes2009.data.mlclub(Formpes2009.data.userow(0)).tire(Formpes2009.data.userow1(0))
                Formpes2009.data.modifiedmlclub.compact(0) = Formpes2009.data.mlclub(Formpes2009.data.userow(0)).compact(Formpes2009.data.userow1(0))
                Formpes2009.data.modifiedmlclub.wage(0) = Formpes2009.data.mlclub(Formpes2009.data.userow(0)).wage(Formpes2009.data.userow1(0))
                PropertyGrid1.SelectedObject = Formpes2009.a_pes2010blclubplayer
                ' Seven flags are cleared. id_str has an array slot but no flag of its own, and
                ' only the "06 球员(Player)" label sets id_b.
                Formpes2009.data.mlclub_b.number_b = False
                Formpes2009.data.mlclub_b.id_b = False
                Formpes2009.data.mlclub_b.state_b = False
                Formpes2009.data.mlclub_b.tire_b = False
                Formpes2009.data.mlclub_b.physicalforce_b = False
                Formpes2009.data.mlclub_b.compact_b = False
                Formpes2009.data.mlclub_b.wage_b = False

            ' Only the first selected player, userow3(0, 0), is loaded into modifiedman, and no
            ' other selected player is read here. The blman_b flags are not cleared in this case,
            ' although PropertyValueChanged sets them alongside man_b in these modes, so their
            ' values carry over until a blman session clears them.
            Case "all edit players", "team edit players", "nation edit players"
                ' The grid starts from the player at userow3(0, 0), so at least one player must be
                ' selected.
                Formpes2009.data.modifiedman = Formpes2009.data.man(Formpes2009.data.userow3(0, 0))
                PropertyGrid1.SelectedObject = Formpes2009.a_2010man
                ' These man_b flags are shared by every edit-player mode and by the bulk path in
                ' OK, so each mode that uses them clears them first.
                Formpes2009.data.man_b.man_name_b = False
                Formpes2009.data.man_b.man_backname_b = False
                Formpes2009.data.man_b.man_habitual_foot_b = False
                Formpes2009.data.man_b.habitual_side = False
                Formpes2009.data.man_b.man_started_position_b = False
                Formpes2009.data.man_b.man_attack_b = False
                Formpes2009.data.man_b.man_defence_b = False
                Formpes2009.data.man_b.man_balance_b = False
                Formpes2009.data.man_b.man_stamina_b = False
                Formpes2009.data.man_b.man_topspeed_b = False
                Formpes2009.data.man_b.man_acceleration_b = False
                Formpes2009.data.man_b.man_response_b = False
                Formpes2009.data.man_b.man_agility_b = False
                Formpes2009.data.man_b.man_dribble_accuracy_b = False
                Formpes2009.data.man_b.man_dribble_speed_b = False
                Formpes2009.data.man_b.man_short_pass_accuracy_b = False
                Formpes2009.data.man_b.man_short_pass_speed_b = False
                Formpes2009.data.man_b.man_long_pass_accuracy_b = False
                Formpes2009.data.man_b.man_long_pass_speed_b = False
                Formpes2009.data.man_b.man_shot_accuracy_b = False
                Formpes2009.data.man_b.man_shot_power_b = False
                Formpes2009.data.man_b.man_shot_technique_b = False
                Formpes2009.data.man_b.man_free_kick_accuracy_b = False
                Formpes2009.data.man_b.man_curling_b = False
                Formpes2009.data.man_b.man_header_b = False
                Formpes2009.data.man_b.man_jump_b = False
                Formpes2009.data.man_b.man_team_work_ability_b = False
                Formpes2009.data.man_b.man_technique_b = False
                Formpes2009.data.man_b.man_aggression_b = False
                Formpes2009.data.man_b.man_mentality_b = False
                Formpes2009.data.man_b.man_goal_keeping_skill_b = False
                Formpes2009.data.man_b.man_fitness_b = False
                Formpes2009.data.man_b.man_weak_foot_accuracy_b = False
                Formpes2009.data.man_b.man_weak_foot_frequency_b = False
                Formpes2009.data.man_b.man_consistancy_b = False
                Formpes2009.data.man_b.man_grow_b = False
                Formpes2009.data.man_b.man_height_b = False
                Formpes2009.data.man_b.man_weight_b = False
                Formpes2009.data.man_b.man_country_b = False
                Formpes2009.data.man_b.man_age_b = False

                ' The position flags are cleared with the rest because the plain edit modes set
                ' them from the "00 GK" through "11 CF" labels.
                Formpes2009.data.man_b.habitual_side = False
                Formpes2009.data.man_b.man_gk_b = False
                Formpes2009.data.man_b.man_cwp_b = False
                Formpes2009.data.man_b.man_cb_b = False
                Formpes2009.data.man_b.man_sb_b = False
                Formpes2009.data.man_b.man_dmf_b = False
                Formpes2009.data.man_b.man_wb_b = False
                Formpes2009.data.man_b.man_cmf_b = False
                Formpes2009.data.man_b.man_smf_b = False
                Formpes2009.data.man_b.man_amf_b = False
                Formpes2009.data.man_b.man_wf_b = False
                Formpes2009.data.man_b.man_ss_b = False
                Formpes2009.data.man_b.man_cf_b = False

                ' No label in PropertyValueChanged sets player_index, so after Load it stays False
                ' for the whole session in this mode.
                Formpes2009.data.man_b.player_index = False

            ' PropertyValueChanged sets no flags in the "+" modes, so once these flags are
            ' cleared, a True man_b flag after OK marks exactly the fields that received a nonzero
            ' delta, provided at least one player was selected.
            Case "all edit players +", "team edit players +", "nation edit players +"
                ' In bulk-add mode the grid shows a_man_add, which edits the *_add deltas read on
                ' OK rather than the player's own values.
                Formpes2009.data.modifiedman = Formpes2009.data.man(Formpes2009.data.userow3(0, 0))
                PropertyGrid1.SelectedObject = Formpes2009.a_man_add
                Formpes2009.data.man_b.man_name_b = False
                Formpes2009.data.man_b.man_backname_b = False
                Formpes2009.data.man_b.man_habitual_foot_b = False
                Formpes2009.data.man_b.man_started_position_b = False
                Formpes2009.data.man_b.man_attack_b = False
                Formpes2009.data.man_b.man_defence_b = False
                Formpes2009.data.man_b.man_balance_b = False
                Formpes2009.data.man_b.man_stamina_b = False
                Formpes2009.data.man_b.man_topspeed_b = False
                Formpes2009.data.man_b.man_acceleration_b = False
                Formpes2009.data.man_b.man_response_b = False
                Formpes2009.data.man_b.man_agility_b = False
                Formpes2009.data.man_b.man_dribble_accuracy_b = False
                Formpes2009.data.man_b.man_dribble_speed_b = False
                Formpes2009.data.man_b.man_short_pass_accuracy_b = False
                Formpes2009.data.man_b.man_short_pass_speed_b = False
                Formpes2009.data.man_b.man_long_pass_accuracy_b = False
                Formpes2009.data.man_b.man_long_pass_speed_b = False
                Formpes2009.data.man_b.man_shot_accuracy_b = False
                Formpes2009.data.man_b.man_shot_power_b = False
                Formpes2009.data.man_b.man_shot_technique_b = False
                Formpes2009.data.man_b.man_free_kick_accuracy_b = False
                Formpes2009.data.man_b.man_curling_b = False
                Formpes2009.data.man_b.man_header_b = False
                Formpes2009.data.man_b.man_jump_b = False
                Formpes2009.data.man_b.man_team_work_ability_b = False
                Formpes2009.data.man_b.man_technique_b = False
                Formpes2009.data.man_b.man_aggression_b = False
                Formpes2009.data.man_b.man_mentality_b = False
                Formpes2009.data.man_b.man_goal_keeping_skill_b = False
                Formpes2009.data.man_b.man_fitness_b = False
                Formpes2009.data.man_b.man_weak_foot_accuracy_b = False
                Formpes2009.data.man_b.man_weak_foot_frequency_b = False
                Formpes2009.data.man_b.man_consistancy_b = False
                Formpes2009.data.man_b.man_grow_b = False
                Formpes2009.data.man_b.man_height_b = False
                Formpes2009.data.man_b.man_weight_b = False
                Formpes2009.data.man_b.man_country_b = False
                Formpes2009.data.man_b.man_age_b = False

                ' The bulk loop in OK never sets the position flags, so in these modes they stay
                ' False for the whole session.
                Formpes2009.data.man_b.man_gk_b = False
                Formpes2009.data.man_b.man_cwp_b = False
                Formpes2009.data.man_b.man_cb_b = False
                Formpes2009.data.man_b.man_sb_b = False
                Formpes2009.data.man_b.man_dmf_b = False
                Formpes2009.data.man_b.man_wb_b = False
                Formpes2009.data.man_b.man_cmf_b = False
                Formpes2009.data.man_b.man_smf_b = False
                Formpes2009.data.man_b.man_amf_b = False
                Formpes2009.data.man_b.man_wf_b = False
                Formpes2009.data.man_b.man_ss_b = False
                Formpes2009.data.man_b.man_cf_b = False

                Formpes2009.data.man_b.player_index = False

            Case "all ml players", "team ml players"
                ' The grid starts from the member at userow3(0, 0).
                Formpes2009.data.modifiedpes2010mlteam_menber = Formpes2009.data.pes2010mlteam_menber(Formpes2009.data.userow3(0, 0))
                ' Both ML player modes use the same grid object, a_pes2010mlteammenber.
                PropertyGrid1.SelectedObject = Formpes2009.a_pes2010mlteammenber
                ' Nine flags are cleared, but PropertyValueChanged sets only eight of them.
                ' team_id has no label there, so it stays False for the session.
                Formpes2009.data.pes2010mlteam_menber_b.menber_id = False
                Formpes2009.data.pes2010mlteam_menber_b.team_id = False
                Formpes2009.data.pes2010mlteam_menber_b.number = False
                Formpes2009.data.pes2010mlteam_menber_b.condition = False
                Formpes2009.data.pes2010mlteam_menber_b.stamina = False
                Formpes2009.data.pes2010mlteam_menber_b.fatigue = False
                Formpes2009.data.pes2010mlteam_menber_b.salary = False
                Formpes2009.data.pes2010mlteam_menber_b.loyalty = False
                Formpes2009.data.pes2010mlteam_menber_b.unhappy = False

            Case "ml team"
                ' The team comes from userow0(0), not from userow3 as the player modes use.
                Formpes2009.data.modifiedpes2010mlteam = Formpes2009.data.pes2010mlteam(Formpes2009.data.userow0(0))
                PropertyGrid1.SelectedObject = Formpes2009.a_pes2010mlteam
                ' ReDim gives fans two flags, both False. Index 0 is "Fans:Now" and index 1 is
                ' "Fans:Original" in the handler below. This ReDim must happen before the grid can
                ' raise PropertyValueChanged.
                ReDim Formpes2009.data.pes2010mlteam_b.fans(1)
                Formpes2009.data.pes2010mlteam_b.name = False
        End Select
    End Sub

    ''' <summary>
    ''' This handler runs once for each committed grid edit and turns the edited item's label into a
    ''' change flag. It only ever sets flags to True, so a value that is edited and then set back to
    ''' its original stays flagged. Labels missing from the active mode's block, and modes not
    ''' listed at all, change nothing.
    ''' </summary>
    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case Formpes2009.data.modifytype
            ' Every matched label sets both the blman_b flag and the man_b flag, whichever of
            ' these modes is active. The "+" modes are not listed, so grid edits in those modes
            ' set no flags here; their flags are set on OK from the nonzero deltas.
            Case "blman", "all edit players", "team edit players", "nation edit players"
                Dim itemlabel As String
                ' e.ChangedItem is the grid item that was edited. Judging by the Case strings, its
                ' Label text carries both a number prefix and a two-language name.
                itemlabel = e.ChangedItem.Label
                ' Matching is done on the exact label text the grid displays. If a label is
                ' renamed in the property class, its flag silently stops being set. Numeric
                ' prefixes such as "00" repeat across categories ("00 踢球", "00 球员名", "00 环境适应",
                ' "00 GK"), so only the full label string is unique.
                Select Case itemlabel
                    ' The six top-level labels "00" through "05" set only the blman_b "0" flags
                    ' and have no man_b counterpart. In the edit-player modes they still set these
                    ' blman_b flags, which Load clears only in blman mode.
                    Case "00 踢球(Kicking )"
                        Formpes2009.data.blman_b.man_kicking0_b = True

                    Case "01 盘带(Dribbling )"
                        Formpes2009.data.blman_b.man_dribbling0_b = True

                    ' "02 平衡(Balance )" has a capital letter and a space before the closing
                    ' parenthesis. It is a different Case from "04 平衡(balance)", which sets
                    ' man_balance_b.
                    Case "02 平衡(Balance )"
                        Formpes2009.data.blman_b.man_balance0_b = True

                    Case "03 力量(Power )"
                        Formpes2009.data.blman_b.man_power0_b = True

                    Case "04 速度(Speed )"
                        Formpes2009.data.blman_b.man_speed0_b = True

                    ' "05 体能(Stamina )" sets man_stamina0_b, while "05 体力(stamina)" further down
                    ' sets man_stamina_b. The two labels share a number but differ in both
                    ' scripts.
                    Case "05 体能(Stamina )"
                        Formpes2009.data.blman_b.man_stamina0_b = True

                    ' From here on, each label sets the same-named flag in both blman_b and man_b,
                    ' whichever of the four modes is active, even though Load cleared only one of
                    ' the two sets.
                    Case "00 球员名(Name)"
                        Formpes2009.data.blman_b.man_name_b = True
                        Formpes2009.data.man_b.man_name_b = True

                    Case "01 球衣名(Backname)"
                        Formpes2009.data.blman_b.man_backname_b = True
                        Formpes2009.data.man_b.man_backname_b = True

                    ' The rating labels run from "02 攻击(attack)" to "27 门将(goal keeping skill)".
                    ' They match, field for field, the delta branches that OK applies in bulk
                    ' mode.
                    Case "02 攻击(attack)"
                        Formpes2009.data.blman_b.man_attack_b = True
                        Formpes2009.data.man_b.man_attack_b = True
                    Case "03 防守(defence)"
                        Formpes2009.data.blman_b.man_defence_b = True
                        Formpes2009.data.man_b.man_defence_b = True
                    Case "04 平衡(balance)"
                        Formpes2009.data.blman_b.man_balance_b = True
                        Formpes2009.data.man_b.man_balance_b = True
                    Case "05 体力(stamina)"
                        Formpes2009.data.blman_b.man_stamina_b = True
                        Formpes2009.data.man_b.man_stamina_b = True
                    Case "06 极限速度(topspeed)"
                        Formpes2009.data.blman_b.man_topspeed_b = True
                        Formpes2009.data.man_b.man_topspeed_b = True
                    Case "07 启动速度(acceleration)"
                        Formpes2009.data.blman_b.man_acceleration_b = True
                        Formpes2009.data.man_b.man_acceleration_b = True
                    Case "08 反应(response)"
                        Formpes2009.data.blman_b.man_response_b = True
                        Formpes2009.data.man_b.man_response_b = True
                    Case "09 敏捷(agility)"
                        Formpes2009.data.blman_b.man_agility_b = True
                        Formpes2009.data.man_b.man_agility_b = True
                    Case "10 带球精度(dribble accuracy)"
                        Formpes2009.data.blman_b.man_dribble_accuracy_b = True
                        Formpes2009.data.man_b.man_dribble_accuracy_b = True
                    Case "11 带球速度(dribble speed)"
                        Formpes2009.data.blman_b.man_dribble_speed_b = True
                        Formpes2009.data.man_b.man_dribble_speed_b = True
                    Case "12 短传精度(short pass accuracy)"
                        Formpes2009.data.blman_b.man_short_pass_accuracy_b = True
                        Formpes2009.data.man_b.man_short_pass_accuracy_b = True
                    Case "13 短传速度(short pass speed)"
                        Formpes2009.data.blman_b.man_short_pass_speed_b = True
                        Formpes2009.data.man_b.man_short_pass_speed_b = True
                    Case "14 长传精度(long pass accuracy)"
                        Formpes2009.data.blman_b.man_long_pass_accuracy_b = True
                        Formpes2009.data.man_b.man_long_pass_accuracy_b = True
                    Case "15 长传速度(long pass speed)"
                        Formpes2009.data.blman_b.man_long_pass_speed_b = True
                        Formpes2009.data.man_b.man_long_pass_speed_b = True
                    Case "16 射门精度(shot accuracy)"
                        Formpes2009.data.blman_b.man_shot_accuracy_b = True
                        Formpes2009.data.man_b.man_shot_accuracy_b = True
                    Case "17 射门力量(shot power)"
                        Formpes2009.data.blman_b.man_shot_power_b = True
                        Formpes2009.data.man_b.man_shot_power_b = True
                    Case "18 射门技巧(shot technique)"
                        Formpes2009.data.blman_b.man_shot_technique_b = True
                        Formpes2009.data.man_b.man_shot_technique_b = True
                    Case "19 任意球精度(free kick accuracy)"
                        Formpes2009.data.blman_b.man_free_kick_accuracy_b = True
                        Formpes2009.data.man_b.man_free_kick_accuracy_b = True
                    Case "20 弧度(curling)"
                        Formpes2009.data.blman_b.man_curling_b = True
                        Formpes2009.data.man_b.man_curling_b = True
                    Case "21 头球(header)"
                        Formpes2009.data.blman_b.man_header_b = True
                        Formpes2009.data.man_b.man_header_b = True
                    Case "22 弹跳(jump)"
                        Formpes2009.data.blman_b.man_jump_b = True
                        Formpes2009.data.man_b.man_jump_b = True
                    Case "23 配合(team work ability)"
                        Formpes2009.data.blman_b.man_team_work_ability_b = True
                        Formpes2009.data.man_b.man_team_work_ability_b = True
                    Case "24 技术(technique)"
                        Formpes2009.data.blman_b.man_technique_b = True
                        Formpes2009.data.man_b.man_technique_b = True
                    Case "25 侵略(aggression)"
                        Formpes2009.data.blman_b.man_aggression_b = True
                        Formpes2009.data.man_b.man_aggression_b = True
                    Case "26 心理素质(mentality)"
                        Formpes2009.data.blman_b.man_mentality_b = True
                        Formpes2009.data.man_b.man_mentality_b = True

                    Case "27 门将(goal keeping skill)"
                        Formpes2009.data.blman_b.man_goal_keeping_skill_b = True
                        Formpes2009.data.man_b.man_goal_keeping_skill_b = True
                    ' The label numbering jumps from 27 to 29, and there is no Case for a label
                    ' numbered 28.
                    Case "29 身高(height)"
                        Formpes2009.data.blman_b.man_height_b = True
                        Formpes2009.data.man_b.man_height_b = True
                    Case "30 体重(weight)"
                        Formpes2009.data.blman_b.man_weight_b = True
                        Formpes2009.data.man_b.man_weight_b = True
                    Case "31 年龄(age)"
                        Formpes2009.data.blman_b.man_age_b = True
                        Formpes2009.data.man_b.man_age_b = True
                    ' This flag is named habitual_side, without the _b suffix the other flags use,
                    ' in both blman_b and man_b.
                    Case "32 习惯边路(Habitual Side)"
                        Formpes2009.data.blman_b.habitual_side = True
                        Formpes2009.data.man_b.habitual_side = True
                    ' man_grow_b is set only here, because the bulk loop in OK has no grow delta.
                    Case "33 成长曲线(Grow)"
                        Formpes2009.data.blman_b.man_grow_b = True
                        Formpes2009.data.man_b.man_grow_b = True
                    Case "34 国籍(Nationality)"
                        ' Nationality is the only label that also writes data. Besides the two
                        ' flags, it sets country on both modifiedblman and modifiedman from their
                        ' nationality_str text.
                        Formpes2009.data.blman_b.man_country_b = True
                        ' The numeric country code is taken from the first eight characters of the
                        ' chosen nationality text. Val reads the leading number and stops at the
                        ' first character it cannot parse, so text starting "105 ..." gives 105,
                        ' and text with no leading digits gives 0. CUInt throws if Val returns a
                        ' negative number.
                        Formpes2009.data.modifiedblman.country = CUInt(Val(Microsoft.VisualBasic.Left(Formpes2009.data.modifiedblman.nationality_str, 8)))
                        Formpes2009.data.man_b.man_country_b = True
                        ' The same derivation is repeated for modifiedman, because this handler
                        ' serves both the blman and the edit-player modes.
                        Formpes2009.data.modifiedman.country = CUInt(Val(Microsoft.VisualBasic.Left(Formpes2009.data.modifiedman.nationality_str, 8)))

                    ' Fitness, weak foot accuracy, weak foot frequency and consistancy have bulk
                    ' deltas in OK with their own small ranges, but here they are only flagged.
                    Case "00 环境适应(fitness)"
                        Formpes2009.data.blman_b.man_fitness_b = True
                        Formpes2009.data.man_b.man_fitness_b = True
                    Case "01 非惯用脚使用技术(weak foot accuracy)"
                        Formpes2009.data.blman_b.man_weak_foot_accuracy_b = True
                        Formpes2009.data.man_b.man_weak_foot_accuracy_b = True
                    Case "02 非惯用脚使用频率(weak foot frequency)"
                        Formpes2009.data.blman_b.man_weak_foot_frequency_b = True
                        Formpes2009.data.man_b.man_weak_foot_frequency_b = True
                    Case "03 受伤耐性(consistancy)"
                        Formpes2009.data.blman_b.man_consistancy_b = True
                        Formpes2009.data.man_b.man_consistancy_b = True

                    ' Habitual foot and started position have no bulk delta, so their flags are
                    ' set only through this handler.
                    Case "04 惯用脚(Habitual Foot)"
                        Formpes2009.data.blman_b.man_habitual_foot_b = True
                        Formpes2009.data.man_b.man_habitual_foot_b = True
                    Case "05 注册位置(Started Position)"
                        Formpes2009.data.blman_b.man_started_position_b = True
                        Formpes2009.data.man_b.man_started_position_b = True
                    ' The position labels "00 GK" through "11 CF" set the twelve position flags
                    ' that Load clears, and no other code in the dialog sets them.
                    Case "00 GK"
                        Formpes2009.data.blman_b.man_gk_b = True
                        Formpes2009.data.man_b.man_gk_b = True
                    Case "01 CWP"
                        Formpes2009.data.blman_b.man_cwp_b = True
                        Formpes2009.data.man_b.man_cwp_b = True
                    Case "02 CB"
                        Formpes2009.data.blman_b.man_cb_b = True
                        Formpes2009.data.man_b.man_cb_b = True
                    Case "03 SB"
                        Formpes2009.data.blman_b.man_sb_b = True
                        Formpes2009.data.man_b.man_sb_b = True
                    Case "04 DMF"
                        Formpes2009.data.blman_b.man_dmf_b = True
                        Formpes2009.data.man_b.man_dmf_b = True
                    Case "05 WB"
                        Formpes2009.data.blman_b.man_wb_b = True
                        Formpes2009.data.man_b.man_wb_b = True
                    Case "06 CMF"
                        Formpes2009.data.blman_b.man_cmf_b = True
                        Formpes2009.data.man_b.man_cmf_b = True
                    Case "07 SMF"
                        Formpes2009.data.blman_b.man_smf_b = True
                        Formpes2009.data.man_b.man_smf_b = True
                    Case "08 AMF"
                        Formpes2009.data.blman_b.man_amf_b = True
                        Formpes2009.data.man_b.man_amf_b = True
                    Case "09 WF"
                        Formpes2009.data.blman_b.man_wf_b = True
                        Formpes2009.data.man_b.man_wf_b = True
                    Case "10 SS"
                        Formpes2009.data.blman_b.man_ss_b = True
                        Formpes2009.data.man_b.man_ss_b = True
                    Case "11 CF"
                        Formpes2009.data.blman_b.man_cf_b = True
                        Formpes2009.data.man_b.man_cf_b = True
                End Select
            ' Each club-member label maps to one mlclub_b flag. The grid label names differ from
            ' the field names: Condition sets state, Stamina sets physicalforce, Fatigue sets
            ' tire, Remaning Time sets compact, Salary sets wage.
            Case "blclubplayer"
                Dim itemlabel As String
                itemlabel = e.ChangedItem.Label
                Select Case itemlabel
                    ' The Condition, Stamina and Fatigue labels here use prefixes 00 through 02.
                    ' The ML player block uses 04 through 06 for the same names, so a label is
                    ' matched only within the block of the active mode.
                    Case "00 状态(Condition)"
                        Formpes2009.data.mlclub_b.state_b = True
                    Case "01 体能(Stamina)"
                        Formpes2009.data.mlclub_b.physicalforce_b = True
                    Case "02 疲劳(Fatigue)"
                        Formpes2009.data.mlclub_b.tire_b = True
                    Case "03 合同(Remaning Time)"
                        Formpes2009.data.mlclub_b.compact_b = True
                    Case "04 工资(Salary)"
                        Formpes2009.data.mlclub_b.wage_b = True
                    Case "05 球衣号码(Number)"
                        Formpes2009.data.mlclub_b.number_b = True
                    ' Player selection sets id_b. The id_str slot copied in Load has no label in
                    ' this block.
                    Case "06 球员(Player)"
                        Formpes2009.data.mlclub_b.id_b = True
                End Select
            ' The labels here are numbered 03 through 10, and "10 球员(Player)" sets menber_id.
            Case "all ml players", "team ml players"
                Dim itemlabel As String
                itemlabel = e.ChangedItem.Label
                Select Case itemlabel
                    ' menber_id is set by the highest-numbered label although it is tested first.
                    ' Each label text is distinct, so the order of the Case clauses does not
                    ' change which flag is set.
                    Case "10 球员(Player)"
                        Formpes2009.data.pes2010mlteam_menber_b.menber_id = True
                    Case "03 号码(Number)"
                        Formpes2009.data.pes2010mlteam_menber_b.number = True
                    Case "04 状态(Condition)"
                        Formpes2009.data.pes2010mlteam_menber_b.condition = True
                    Case "05 体能(Stamina)"
                        Formpes2009.data.pes2010mlteam_menber_b.stamina = True
                    Case "06 疲劳(Fatigue)"
                        Formpes2009.data.pes2010mlteam_menber_b.fatigue = True
                    ' The salary label here reads "07 年薪(Salary)", unlike "04 工资(Salary)" in the
                    ' club block. Only the exact text of the active block matches.
                    Case "07 年薪(Salary)"
                        Formpes2009.data.pes2010mlteam_menber_b.salary = True
                    Case "08 忠诚(loyalty)"
                        Formpes2009.data.pes2010mlteam_menber_b.loyalty = True
                    Case "09 不满(Unhappy)"
                        Formpes2009.data.pes2010mlteam_menber_b.unhappy = True
                End Select
            Case "ml team"
                Dim itemlabel As String
                itemlabel = e.ChangedItem.Label
                ' The two fans labels use a full-width colon between the Chinese words and an
                ' ASCII colon inside the parentheses. Both characters must match for the Case to
                ' hit.
                Select Case itemlabel
                    Case "00 球迷：现在(Fans:Now)"
                        ' Indices 0 and 1 exist because Load sizes fans with ReDim fans(1).
                        Formpes2009.data.pes2010mlteam_b.fans(0) = True
                    Case "01 球迷：初始(Fans:Original)"
                        Formpes2009.data.pes2010mlteam_b.fans(1) = True
                    Case "02 队名(Name)"
                        ' name is the third and last team flag. Fans:Now sets fans(0) and
                        ' Fans:Original sets fans(1), so after any edit at most these three flags
                        ' are True.
                        Formpes2009.data.pes2010mlteam_b.name = True
                End Select
        End Select
    End Sub
End Class
