' Applies one pending batch of player edits when Timerpesman ticks, then switches the timer off.
' The edit values come from modifiedman in the pesdata object of the default Formpes instance. The
' man_*_b flags choose which fields are copied, and userow2 lists the record numbers of the
' players to change, paired by position with the grid's selected rows. Each copied value goes both
' into the record and into the matching DataGridViewpesman cell. game_choice picks one of two
' record layouts with different grid columns. A batch runs only when writetype.pesman is 2, and
' the code sets it to 1 afterwards.
Partial Public Class formpesman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All inputs are read from My.Forms.Formpes.pesdata, the default Formpes instance that
    ''' My.Forms supplies. The batch therefore sees whatever that form last stored in modifiedman,
    ''' the man_*_b flags, userow2 and userow2_count. sender and e are not read. The timer is
    ''' switched off after the Select, whichever case ran, so a pending batch is applied at most
    ''' once for each time the timer is enabled.
    ''' </summary>
    Private Sub Timerpesman_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timerpesman.Tick
        ' i indexes the selection in the first layout and j in the 2008 layout. Because both are
        ' Short, the loop bound userow2_count - 1 must fit between -32768 and 32767 to be
        ' converted for the For loop.
        Dim i, j As Short
        ' game_choice is matched against fixed strings. A value that matches neither case skips
        ' all edits and leaves writetype.pesman as it is. Control still reaches the line after End
        ' Select that disables the timer.
        Select Case game_choice
            ' These three choices share one record layout. A record number of 5000 or more selects
            ' the newman array, and a lower number selects oldman. Grid columns 4 to 33 hold the
            ' stats, grow, height, country and age.
            Case "pes5", "pes6", "we2007"
                ' writetype.pesman = 2 marks a batch as waiting to be applied. With any other
                ' value this case does nothing, so a tick without a pending batch changes no data.
                ' The value is set to 1 after the loop, so a later tick cannot apply the same
                ' batch a second time.
                If My.Forms.Formpes.pesdata.writetype.pesman = 2 Then
                    ' userow2_count is the number of players the batch covers. With 0 the loop
                    ' body never runs, but pesman is still set to 1 below. Item i of userow2 and
                    ' item i of SelectedRows must refer to the same player, because the grid cell
                    ' is found through the selection and the record is found through userow2.
                    For i = 0 To My.Forms.Formpes.pesdata.userow2_count - 1
                        ' Per player, the blocks run in a fixed order. The 26 stat blocks, from
                        ' attack through goal_keeping_skill, use grid columns 4 to 29 and write
                        ' both the plain field and its packed "1" field. After them come fitness,
                        ' grow, height, country and age. The position and special ability blocks
                        ' at the end then copy whole "1" fields.
                        If My.Forms.Formpes.pesdata.man_attack_b Then
                            ' SelectedRows.Item(i).Index turns the i-th selected row into its row
                            ' number in the grid, and column 4 of that row receives attack. The
                            ' grid is given the plain value only, never the packed "1" value.
                            DataGridViewpesman.Item(4, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.attack

                            ' A record number of 5000 or more lives in newman at that number minus
                            ' 5000. For userow2(i) = 5003 the write goes to newman(3), while 4999
                            ' goes straight to oldman(4999). The same test and offset repeat in
                            ' every field block of this case, so both arrays must be large enough
                            ' for the numbers userow2 can hold.
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                ' The plain field is a straight copy of the edited value, with no
                                ' masking or offset.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).attack = My.Forms.Formpes.pesdata.modifiedman.attack
                                ' The "1" field gets the plain value and keeps its own bit 7 (the
                                ' position or special ability flag). The position and special
                                ' ability blocks further down can overwrite these "1" fields again
                                ' in the same pass.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).attack1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).attack1 And 128) + My.Forms.Formpes.pesdata.modifiedman.attack
                            Else
                                ' Below 5000, the record number indexes oldman directly, with no
                                ' offset.
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).attack = My.Forms.Formpes.pesdata.modifiedman.attack
                                ' Worked example: attack1 = 200 is 128 + 72, so (200 And 128) + 85
                                ' = 213. The high bit is kept and the low part becomes 85. With
                                ' attack1 = 50 the result is 0 + 85 = 85. Bit 7 stays separate
                                ' from the value only while the new value is below 128.
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).attack1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).attack1 And 128) + My.Forms.Formpes.pesdata.modifiedman.attack
                            End If

                        End If
                        ' Defence uses grid column 5 and the same newman/oldman split as attack.
                        ' Only the flag decides whether it is touched, so an unset flag leaves
                        ' both defence and defence1 as they were.
                        If My.Forms.Formpes.pesdata.man_defence_b Then
                            DataGridViewpesman.Item(5, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.defence
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).defence = My.Forms.Formpes.pesdata.modifiedman.defence
                                ' With defence1 = 140 (128 + 12) and a new defence of 70, the
                                ' packed field becomes 128 + 70 = 198. The old low part 12 is
                                ' cleared by the mask, not added to.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).defence1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).defence1 And 128) + My.Forms.Formpes.pesdata.modifiedman.defence
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).defence = My.Forms.Formpes.pesdata.modifiedman.defence
                                ' The oldman path follows the same rule. A defence1 of 99, which
                                ' has no high bit, ends up equal to the new defence.
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).defence1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).defence1 And 128) + My.Forms.Formpes.pesdata.modifiedman.defence
                            End If

                        End If
                        ' Balance goes to grid column 6, one column after defence. The stat
                        ' columns run in the same order as these blocks.
                        If My.Forms.Formpes.pesdata.man_balance_b Then
                            DataGridViewpesman.Item(6, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.balance
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).balance = My.Forms.Formpes.pesdata.modifiedman.balance
                                ' Example: balance1 = 255 and a new balance of 60 give 128 + 60 =
                                ' 188. The mask clears the old low bits (127) before the add.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).balance1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).balance1 And 128) + My.Forms.Formpes.pesdata.modifiedman.balance
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).balance = My.Forms.Formpes.pesdata.modifiedman.balance
                                ' The mask reads the record's own current balance1, not
                                ' modifiedman.balance1. Each selected player therefore keeps their
                                ' own high bit, even when many rows get the same value.
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).balance1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).balance1 And 128) + My.Forms.Formpes.pesdata.modifiedman.balance
                            End If

                        End If
                        ' Stamina goes to grid column 7.
                        If My.Forms.Formpes.pesdata.man_stamina_b Then
                            DataGridViewpesman.Item(7, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.stamina
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).stamina = My.Forms.Formpes.pesdata.modifiedman.stamina
                                ' With stamina1 = 128 exactly and a new stamina of 0, the result
                                ' is 128 + 0 = 128. The high bit survives even when the new value
                                ' is zero.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).stamina1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).stamina1 And 128) + My.Forms.Formpes.pesdata.modifiedman.stamina
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).stamina = My.Forms.Formpes.pesdata.modifiedman.stamina
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).stamina1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).stamina1 And 128) + My.Forms.Formpes.pesdata.modifiedman.stamina
                            End If

                        End If
                        ' Top speed goes to grid column 8.
                        If My.Forms.Formpes.pesdata.man_topspeed_b Then
                            DataGridViewpesman.Item(8, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.topspeed
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).topspeed = My.Forms.Formpes.pesdata.modifiedman.topspeed
                                ' Example: topspeed1 = 10 has no high bit, so a new topspeed of 90
                                ' gives 0 + 90 = 90 and the old 10 is replaced.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).topspeed1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).topspeed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.topspeed
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).topspeed = My.Forms.Formpes.pesdata.modifiedman.topspeed
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).topspeed1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).topspeed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.topspeed
                            End If

                        End If
                        ' Acceleration goes to grid column 9.
                        If My.Forms.Formpes.pesdata.man_acceleration_b Then
                            DataGridViewpesman.Item(9, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.acceleration
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).acceleration = My.Forms.Formpes.pesdata.modifiedman.acceleration
                                ' Neither assignment reads the other. The plain field is taken
                                ' from modifiedman, and the packed field from the record's current
                                ' acceleration1 plus modifiedman.acceleration, so the two lines
                                ' could swap order with the same result.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).acceleration1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).acceleration1 And 128) + My.Forms.Formpes.pesdata.modifiedman.acceleration
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).acceleration = My.Forms.Formpes.pesdata.modifiedman.acceleration
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).acceleration1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).acceleration1 And 128) + My.Forms.Formpes.pesdata.modifiedman.acceleration
                            End If

                        End If
                        ' Response goes to grid column 10.
                        If My.Forms.Formpes.pesdata.man_response_b Then
                            DataGridViewpesman.Item(10, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.response
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).response = My.Forms.Formpes.pesdata.modifiedman.response
                                ' Example: response1 = 129 (128 + 1) and a new response of 77 give
                                ' 205. Reading 205 back with And 128 still shows the high bit set.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).response1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).response1 And 128) + My.Forms.Formpes.pesdata.modifiedman.response
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).response = My.Forms.Formpes.pesdata.modifiedman.response
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).response1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).response1 And 128) + My.Forms.Formpes.pesdata.modifiedman.response
                            End If

                        End If
                        ' Agility goes to grid column 11.
                        If My.Forms.Formpes.pesdata.man_agility_b Then
                            DataGridViewpesman.Item(11, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.agility
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).agility = My.Forms.Formpes.pesdata.modifiedman.agility
                                ' Example: agility1 = 0 and a new agility of 99 give 99. A record
                                ' with no high bit simply takes the value.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).agility1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).agility1 And 128) + My.Forms.Formpes.pesdata.modifiedman.agility
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).agility = My.Forms.Formpes.pesdata.modifiedman.agility
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).agility1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).agility1 And 128) + My.Forms.Formpes.pesdata.modifiedman.agility
                            End If

                        End If
                        ' Dribble accuracy goes to grid column 12.
                        If My.Forms.Formpes.pesdata.man_dribble_accuracy_b Then
                            DataGridViewpesman.Item(12, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).dribble_accuracy = My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy
                                ' Example: dribble_accuracy1 = 160 (128 + 32) and a new value of
                                ' 64 give 192.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).dribble_accuracy1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).dribble_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).dribble_accuracy = My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).dribble_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).dribble_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy
                            End If

                        End If
                        ' Dribble speed goes to grid column 13.
                        If My.Forms.Formpes.pesdata.man_dribble_speed_b Then
                            DataGridViewpesman.Item(13, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.dribble_speed
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).dribble_speed = My.Forms.Formpes.pesdata.modifiedman.dribble_speed
                                ' Example: dribble_speed1 = 7 and a new dribble_speed of 80 give 0
                                ' + 80 = 80.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).dribble_speed1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).dribble_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.dribble_speed
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).dribble_speed = My.Forms.Formpes.pesdata.modifiedman.dribble_speed
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).dribble_speed1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).dribble_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.dribble_speed
                            End If

                        End If
                        ' Short pass accuracy goes to grid column 14.
                        If My.Forms.Formpes.pesdata.man_short_pass_accuracy_b Then
                            DataGridViewpesman.Item(14, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).short_pass_accuracy = My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy
                                ' Example: short_pass_accuracy1 = 250 and a new value of 50 give
                                ' (250 And 128) + 50 = 128 + 50 = 178.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).short_pass_accuracy1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).short_pass_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).short_pass_accuracy = My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).short_pass_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).short_pass_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy
                            End If

                        End If
                        ' Short pass speed goes to grid column 15. It is the last of the 12 packed
                        ' fields that the position block below rewrites in full.
                        If My.Forms.Formpes.pesdata.man_short_pass_speed_b Then
                            DataGridViewpesman.Item(15, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.short_pass_speed
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).short_pass_speed = My.Forms.Formpes.pesdata.modifiedman.short_pass_speed
                                ' Example: short_pass_speed1 = 131 and a new value of 40 give 168.
                                ' If man_position_b is also set, this result is later replaced by
                                ' modifiedman.short_pass_speed1.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).short_pass_speed1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).short_pass_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.short_pass_speed
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).short_pass_speed = My.Forms.Formpes.pesdata.modifiedman.short_pass_speed
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).short_pass_speed1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).short_pass_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.short_pass_speed
                            End If

                        End If
                        ' Long pass accuracy goes to grid column 16. It is the first of the 14
                        ' packed fields that the special ability block rewrites in full.
                        If My.Forms.Formpes.pesdata.man_long_pass_accuracy_b Then
                            DataGridViewpesman.Item(16, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).long_pass_accuracy = My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy
                                ' Example: long_pass_accuracy1 = 100 has no high bit, so a new
                                ' value of 72 gives 72.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).long_pass_accuracy1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).long_pass_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).long_pass_accuracy = My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).long_pass_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).long_pass_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy
                            End If

                        End If
                        ' Long pass speed goes to grid column 17.
                        If My.Forms.Formpes.pesdata.man_long_pass_speed_b Then
                            DataGridViewpesman.Item(17, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.long_pass_speed
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).long_pass_speed = My.Forms.Formpes.pesdata.modifiedman.long_pass_speed
                                ' Example: long_pass_speed1 = 200 and a new value of 66 give 128 +
                                ' 66 = 194.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).long_pass_speed1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).long_pass_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.long_pass_speed
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).long_pass_speed = My.Forms.Formpes.pesdata.modifiedman.long_pass_speed
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).long_pass_speed1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).long_pass_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.long_pass_speed
                            End If

                        End If
                        ' Shot accuracy goes to grid column 18.
                        If My.Forms.Formpes.pesdata.man_shot_accuracy_b Then
                            DataGridViewpesman.Item(18, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.shot_accuracy
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_accuracy = My.Forms.Formpes.pesdata.modifiedman.shot_accuracy
                                ' Example: shot_accuracy1 = 140 and a new value of 95 give 223. A
                                ' new value of 128 or more would add into bit 7 itself, so the
                                ' value range below 128 is what keeps the two parts apart.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_accuracy1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_accuracy
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_accuracy = My.Forms.Formpes.pesdata.modifiedman.shot_accuracy
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_accuracy
                            End If

                        End If
                        ' Shot power goes to grid column 19.
                        If My.Forms.Formpes.pesdata.man_shot_power_b Then
                            DataGridViewpesman.Item(19, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.shot_power
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_power = My.Forms.Formpes.pesdata.modifiedman.shot_power
                                ' Example: shot_power1 = 30 and a new value of 88 give 88.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_power1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_power1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_power
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_power = My.Forms.Formpes.pesdata.modifiedman.shot_power
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_power1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_power1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_power
                            End If

                        End If
                        ' Shot technique goes to grid column 20.
                        If My.Forms.Formpes.pesdata.man_shot_technique_b Then
                            DataGridViewpesman.Item(20, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.shot_technique
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_technique = My.Forms.Formpes.pesdata.modifiedman.shot_technique
                                ' Example: shot_technique1 = 128 and a new value of 75 give 203.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_technique1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_technique1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_technique
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_technique = My.Forms.Formpes.pesdata.modifiedman.shot_technique
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_technique1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_technique1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_technique
                            End If

                        End If
                        ' Free kick accuracy goes to grid column 21.
                        If My.Forms.Formpes.pesdata.man_free_kick_accuracy_b Then
                            DataGridViewpesman.Item(21, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).free_kick_accuracy = My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy
                                ' Example: free_kick_accuracy1 = 255 and a new value of 1 give
                                ' 129.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).free_kick_accuracy1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).free_kick_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).free_kick_accuracy = My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).free_kick_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).free_kick_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy
                            End If

                        End If
                        ' Curling goes to grid column 22.
                        If My.Forms.Formpes.pesdata.man_curling_b Then
                            DataGridViewpesman.Item(22, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.curling
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).curling = My.Forms.Formpes.pesdata.modifiedman.curling
                                ' Example: curling1 = 64 has no high bit, so a new curling of 70
                                ' gives 70.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).curling1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).curling1 And 128) + My.Forms.Formpes.pesdata.modifiedman.curling
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).curling = My.Forms.Formpes.pesdata.modifiedman.curling
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).curling1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).curling1 And 128) + My.Forms.Formpes.pesdata.modifiedman.curling
                            End If

                        End If
                        ' Header goes to grid column 23.
                        If My.Forms.Formpes.pesdata.man_header_b Then
                            DataGridViewpesman.Item(23, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.header
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).header = My.Forms.Formpes.pesdata.modifiedman.header
                                ' Example: header1 = 190 (128 + 62) and a new header of 81 give
                                ' 209.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).header1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).header1 And 128) + My.Forms.Formpes.pesdata.modifiedman.header
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).header = My.Forms.Formpes.pesdata.modifiedman.header
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).header1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).header1 And 128) + My.Forms.Formpes.pesdata.modifiedman.header
                            End If

                        End If
                        ' Jump goes to grid column 24.
                        If My.Forms.Formpes.pesdata.man_jump_b Then
                            DataGridViewpesman.Item(24, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.jump
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).jump = My.Forms.Formpes.pesdata.modifiedman.jump
                                ' Example: jump1 = 127 (high bit clear, all low bits set) and a
                                ' new jump of 55 give 55, because the mask discards all 127.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).jump1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).jump1 And 128) + My.Forms.Formpes.pesdata.modifiedman.jump
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).jump = My.Forms.Formpes.pesdata.modifiedman.jump
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).jump1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).jump1 And 128) + My.Forms.Formpes.pesdata.modifiedman.jump
                            End If

                        End If
                        ' Team work ability goes to grid column 25.
                        If My.Forms.Formpes.pesdata.man_team_work_ability_b Then
                            DataGridViewpesman.Item(25, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.team_work_ability
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).team_work_ability = My.Forms.Formpes.pesdata.modifiedman.team_work_ability
                                ' Example: team_work_ability1 = 133 and a new value of 60 give
                                ' 188.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).team_work_ability1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).team_work_ability1 And 128) + My.Forms.Formpes.pesdata.modifiedman.team_work_ability
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).team_work_ability = My.Forms.Formpes.pesdata.modifiedman.team_work_ability
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).team_work_ability1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).team_work_ability1 And 128) + My.Forms.Formpes.pesdata.modifiedman.team_work_ability
                            End If

                        End If
                        ' Technique goes to grid column 26.
                        If My.Forms.Formpes.pesdata.man_technique_b Then
                            DataGridViewpesman.Item(26, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.technique
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).technique = My.Forms.Formpes.pesdata.modifiedman.technique
                                ' Example: technique1 = 12 and a new technique of 90 give 90.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).technique1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).technique1 And 128) + My.Forms.Formpes.pesdata.modifiedman.technique
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).technique = My.Forms.Formpes.pesdata.modifiedman.technique
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).technique1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).technique1 And 128) + My.Forms.Formpes.pesdata.modifiedman.technique
                            End If

                        End If
                        ' Aggression goes to grid column 27.
                        If My.Forms.Formpes.pesdata.man_aggression_b Then
                            DataGridViewpesman.Item(27, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.aggression
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).aggression = My.Forms.Formpes.pesdata.modifiedman.aggression
                                ' Example: aggression1 = 150 and a new aggression of 45 give 173.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).aggression1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).aggression1 And 128) + My.Forms.Formpes.pesdata.modifiedman.aggression
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).aggression = My.Forms.Formpes.pesdata.modifiedman.aggression
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).aggression1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).aggression1 And 128) + My.Forms.Formpes.pesdata.modifiedman.aggression
                            End If

                        End If
                        ' Mentality goes to grid column 28.
                        If My.Forms.Formpes.pesdata.man_mentality_b Then
                            DataGridViewpesman.Item(28, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.mentality
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).mentality = My.Forms.Formpes.pesdata.modifiedman.mentality
                                ' Example: mentality1 = 0 and a new mentality of 68 give 68.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).mentality1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).mentality1 And 128) + My.Forms.Formpes.pesdata.modifiedman.mentality
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).mentality = My.Forms.Formpes.pesdata.modifiedman.mentality
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).mentality1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).mentality1 And 128) + My.Forms.Formpes.pesdata.modifiedman.mentality
                            End If

                        End If
                        ' Goal keeping skill goes to grid column 29. It is the last of the 26 stat
                        ' blocks and the last of the 14 packed fields that the special ability
                        ' block also rewrites.
                        If My.Forms.Formpes.pesdata.man_goal_keeping_skill_b Then
                            DataGridViewpesman.Item(29, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).goal_keeping_skill = My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill
                                ' Example: goal_keeping_skill1 = 170 (128 + 42) and a new value of
                                ' 50 give 178.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).goal_keeping_skill1 = (My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).goal_keeping_skill1 And 128) + My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).goal_keeping_skill = My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).goal_keeping_skill1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).goal_keeping_skill1 And 128) + My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill
                            End If

                        End If
                        ' In this layout fitness has no grid column and no plain field. It copies
                        ' the two combined fields from modifiedman as whole values, with no
                        ' masking, so the record ends with modifiedman's exact values for both.
                        ' This case does not test man_wek_foot_frequency_b; only man_fitness_b
                        ' triggers the copy.
                        If My.Forms.Formpes.pesdata.man_fitness_b Then
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).fitness_weak_foot_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.fitness_weak_foot_accuracy1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).weak_foot_frequency_consistancy1 = My.Forms.Formpes.pesdata.modifiedman.weak_foot_frequency_consistancy1
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).fitness_weak_foot_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.fitness_weak_foot_accuracy1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).weak_foot_frequency_consistancy1 = My.Forms.Formpes.pesdata.modifiedman.weak_foot_frequency_consistancy1
                            End If

                        End If
                        ' Grow goes to grid column 30. It has no packed "1" field, so one
                        ' assignment per array is enough.
                        If My.Forms.Formpes.pesdata.man_grow_b Then
                            DataGridViewpesman.Item(30, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.grow
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).grow = My.Forms.Formpes.pesdata.modifiedman.grow
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).grow = My.Forms.Formpes.pesdata.modifiedman.grow
                            End If

                        End If
                        ' Height goes to grid column 31. It is stored twice: as the plain value
                        ' and as height1, an offset form.
                        If My.Forms.Formpes.pesdata.man_height_b Then
                            DataGridViewpesman.Item(31, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.height
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).height = My.Forms.Formpes.pesdata.modifiedman.height
                                ' height1 is the height minus 148. For example, 180 gives 32 and
                                ' 148 gives 0. Heights below 148 would give a negative height1, so
                                ' the edited height is expected to be 148 or more.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).height1 = My.Forms.Formpes.pesdata.modifiedman.height - 148
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).height = My.Forms.Formpes.pesdata.modifiedman.height
                                ' The oldman path stores the same pair, keeping height and height1
                                ' in step for records below 5000.
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).height1 = My.Forms.Formpes.pesdata.modifiedman.height - 148
                            End If

                        End If
                        ' Country goes to grid column 32. The cell shows a name looked up by the
                        ' country number, while the record stores the number.
                        If My.Forms.Formpes.pesdata.man_country_b Then

                            ' Only "Chinese" and "English" update the cell. For any other language
                            ' the cell keeps its old text, although the record's country is still
                            ' changed below.
                            Select Case My.Forms.Formpes.pesdata.language
                                Case "Chinese"
                                    ' modifiedman.country is used as an index into
                                    ' nameofcountry_cn. It must be within that table's bounds, and
                                    ' the cell receives the name string, not the number.
                                    DataGridViewpesman.Item(32, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.nameofcountry_cn(My.Forms.Formpes.pesdata.modifiedman.country)
                                Case "English"
                                    ' The same index is used against nameofcountry_en for the
                                    ' English display.
                                    DataGridViewpesman.Item(32, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.nameofcountry_en(My.Forms.Formpes.pesdata.modifiedman.country)
                            End Select

                            ' The stored country is the number itself, written whether or not the
                            ' grid got a name for the current language.
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).country = My.Forms.Formpes.pesdata.modifiedman.country
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).country = My.Forms.Formpes.pesdata.modifiedman.country
                            End If

                        End If
                        ' Age goes to grid column 33 and is stored both as given and in a derived
                        ' form.
                        If My.Forms.Formpes.pesdata.man_age_b Then
                            DataGridViewpesman.Item(33, DataGridViewpesman.SelectedRows.Item(i).Index).Value = My.Forms.Formpes.pesdata.modifiedman.age
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).age = My.Forms.Formpes.pesdata.modifiedman.age
                                ' age1 is twice the years above 15. For example, age 25 gives 2 *
                                ' (25 - 15) = 20, age 16 gives 2, and age 15 gives 0. An age below
                                ' 15 would make age1 negative.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).age1 = 2 * (My.Forms.Formpes.pesdata.modifiedman.age - 15)
                            Else
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).age = My.Forms.Formpes.pesdata.modifiedman.age
                                ' The oldman path derives age1 with the same formula, so age and
                                ' age1 change together.
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).age1 = 2 * (My.Forms.Formpes.pesdata.modifiedman.age - 15)
                            End If

                        End If
                        ' Position copies 12 whole packed fields, attack1 through
                        ' short_pass_speed1, from modifiedman, with no masking and no grid update.
                        ' It runs after the stat blocks, so it wins when both are flagged.
                        If My.Forms.Formpes.pesdata.man_position_b Then
                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                ' Example: with man_attack_b set and attack = 85, attack1 was
                                ' first made 213 above. With man_position_b also set and
                                ' modifiedman.attack1 = 90, the final attack1 is 90, both high bit
                                ' and low part.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).attack1 = My.Forms.Formpes.pesdata.modifiedman.attack1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).defence1 = My.Forms.Formpes.pesdata.modifiedman.defence1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).balance1 = My.Forms.Formpes.pesdata.modifiedman.balance1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).stamina1 = My.Forms.Formpes.pesdata.modifiedman.stamina1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).topspeed1 = My.Forms.Formpes.pesdata.modifiedman.topspeed1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).acceleration1 = My.Forms.Formpes.pesdata.modifiedman.acceleration1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).response1 = My.Forms.Formpes.pesdata.modifiedman.response1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).agility1 = My.Forms.Formpes.pesdata.modifiedman.agility1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).dribble_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).dribble_speed1 = My.Forms.Formpes.pesdata.modifiedman.dribble_speed1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).short_pass_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).short_pass_speed1 = My.Forms.Formpes.pesdata.modifiedman.short_pass_speed1
                            Else
                                ' The oldman branch copies the same 12 fields. Records below 5000
                                ' therefore get the same final values as newman records for the
                                ' same flags.
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).attack1 = My.Forms.Formpes.pesdata.modifiedman.attack1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).defence1 = My.Forms.Formpes.pesdata.modifiedman.defence1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).balance1 = My.Forms.Formpes.pesdata.modifiedman.balance1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).stamina1 = My.Forms.Formpes.pesdata.modifiedman.stamina1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).topspeed1 = My.Forms.Formpes.pesdata.modifiedman.topspeed1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).acceleration1 = My.Forms.Formpes.pesdata.modifiedman.acceleration1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).response1 = My.Forms.Formpes.pesdata.modifiedman.response1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).agility1 = My.Forms.Formpes.pesdata.modifiedman.agility1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).dribble_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).dribble_speed1 = My.Forms.Formpes.pesdata.modifiedman.dribble_speed1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).short_pass_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).short_pass_speed1 = My.Forms.Formpes.pesdata.modifiedman.short_pass_speed1
                            End If
                        End If
                        ' Special ability copies the other 14 packed stat fields plus
                        ' specialability1 and specialability2 from modifiedman as whole values. It
                        ' runs last, so it overrides the masked results of the matching stat
                        ' blocks.
                        If My.Forms.Formpes.pesdata.man_specialability_b Then

                            If My.Forms.Formpes.pesdata.userow2(i) > 4999 Then
                                ' long_pass_accuracy1 to goal_keeping_skill1 are exactly the
                                ' fields the position block leaves alone. Between them, the two
                                ' blocks cover all 26 packed stat fields (12 + 14) without
                                ' overlap.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).long_pass_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).long_pass_speed1 = My.Forms.Formpes.pesdata.modifiedman.long_pass_speed1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.shot_accuracy1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_power1 = My.Forms.Formpes.pesdata.modifiedman.shot_power1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).shot_technique1 = My.Forms.Formpes.pesdata.modifiedman.shot_technique1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).free_kick_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).curling1 = My.Forms.Formpes.pesdata.modifiedman.curling1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).header1 = My.Forms.Formpes.pesdata.modifiedman.header1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).jump1 = My.Forms.Formpes.pesdata.modifiedman.jump1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).team_work_ability1 = My.Forms.Formpes.pesdata.modifiedman.team_work_ability1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).technique1 = My.Forms.Formpes.pesdata.modifiedman.technique1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).aggression1 = My.Forms.Formpes.pesdata.modifiedman.aggression1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).mentality1 = My.Forms.Formpes.pesdata.modifiedman.mentality1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).goal_keeping_skill1 = My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill1
                                ' specialability1 and specialability2 have no plain counterpart
                                ' and no grid column. In this handler they change only when this
                                ' flag is set.
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).specialability1 = My.Forms.Formpes.pesdata.modifiedman.specialability1
                                My.Forms.Formpes.pesdata.newman(My.Forms.Formpes.pesdata.userow2(i) - 5000).specialability2 = My.Forms.Formpes.pesdata.modifiedman.specialability2
                            Else
                                ' The oldman branch mirrors the newman copy field for field,
                                ' including both specialability fields.
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).long_pass_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).long_pass_speed1 = My.Forms.Formpes.pesdata.modifiedman.long_pass_speed1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.shot_accuracy1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_power1 = My.Forms.Formpes.pesdata.modifiedman.shot_power1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).shot_technique1 = My.Forms.Formpes.pesdata.modifiedman.shot_technique1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).free_kick_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).curling1 = My.Forms.Formpes.pesdata.modifiedman.curling1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).header1 = My.Forms.Formpes.pesdata.modifiedman.header1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).jump1 = My.Forms.Formpes.pesdata.modifiedman.jump1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).team_work_ability1 = My.Forms.Formpes.pesdata.modifiedman.team_work_ability1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).technique1 = My.Forms.Formpes.pesdata.modifiedman.technique1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).aggression1 = My.Forms.Formpes.pesdata.modifiedman.aggression1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).mentality1 = My.Forms.Formpes.pesdata.modifiedman.mentality1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).goal_keeping_skill1 = My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).specialability1 = My.Forms.Formpes.pesdata.modifiedman.specialability1
                                My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(i)).specialability2 = My.Forms.Formpes.pesdata.modifiedman.specialability2
                            End If

                        End If
                    Next
                    ' Setting 1 after the loop clears the pending mark once every selected player
                    ' has been written. Combined with the check at the top, this stops a repeated
                    ' tick from running the batch again.
                    My.Forms.Formpes.pesdata.writetype.pesman = 1
                End If
            ' The three pes2008 choices use a second layout. Every record number indexes oldman
            ' directly, with no 5000 split. Name and back name can also be edited. Stat columns 4
            ' to 29 match the first layout, and the columns after them shift by four.
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                ' The same pending test applies: 2 means a batch is waiting, and any other value
                ' leaves the data untouched.
                If My.Forms.Formpes.pesdata.writetype.pesman = 2 Then
                    ' j pairs userow2(j) with SelectedRows.Item(j) in the same way as the first
                    ' layout, so both lists must be in the same order.
                    For j = 0 To My.Forms.Formpes.pesdata.userow2_count - 1
                        ' Name goes to grid column 1. The text and name_byte are copied together
                        ' so the record's two forms of the name match modifiedman.
                        If My.Forms.Formpes.pesdata.man_name_b Then
                            DataGridViewpesman.Item(1, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.name
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).name = My.Forms.Formpes.pesdata.modifiedman.name
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).name_byte = My.Forms.Formpes.pesdata.modifiedman.name_byte
                        End If
                        ' Back name is copied to the record in both its forms, but no grid cell is
                        ' written for it.
                        If My.Forms.Formpes.pesdata.man_backname_b Then
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).backname = My.Forms.Formpes.pesdata.modifiedman.backname
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).backname_byte = My.Forms.Formpes.pesdata.modifiedman.backname_byte
                        End If
                        ' Attack uses column 4 as in the first layout. Here userow2(j) = 5003
                        ' would address oldman(5003), because this case has no newman branch.
                        If My.Forms.Formpes.pesdata.man_attack_b Then
                            DataGridViewpesman.Item(4, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.attack
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).attack = My.Forms.Formpes.pesdata.modifiedman.attack
                            ' As in the earlier layout, the "1" field takes the plain value and
                            ' keeps its bit 7 here, and may be overwritten by the position block.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).attack1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).attack1 And 128) + My.Forms.Formpes.pesdata.modifiedman.attack
                        End If
                        If My.Forms.Formpes.pesdata.man_defence_b Then

                            ' Column 5 receives defence, and the record takes the plain value and
                            ' the masked "1" value as in the first layout.
                            DataGridViewpesman.Item(5, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.defence
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).defence = My.Forms.Formpes.pesdata.modifiedman.defence
                            ' Example: defence1 = 136 (128 + 8) and a new defence of 77 give 205.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).defence1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).defence1 And 128) + My.Forms.Formpes.pesdata.modifiedman.defence

                        End If
                        If My.Forms.Formpes.pesdata.man_balance_b Then

                            ' Column 6 receives balance.
                            DataGridViewpesman.Item(6, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.balance
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).balance = My.Forms.Formpes.pesdata.modifiedman.balance
                            ' Example: balance1 = 40 and a new balance of 63 give 63, since there
                            ' is no high bit to keep.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).balance1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).balance1 And 128) + My.Forms.Formpes.pesdata.modifiedman.balance

                        End If
                        If My.Forms.Formpes.pesdata.man_stamina_b Then

                            ' Column 7 receives stamina.
                            DataGridViewpesman.Item(7, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.stamina

                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).stamina = My.Forms.Formpes.pesdata.modifiedman.stamina
                            ' Example: stamina1 = 255 and a new stamina of 90 give 128 + 90 = 218.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).stamina1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).stamina1 And 128) + My.Forms.Formpes.pesdata.modifiedman.stamina

                        End If
                        If My.Forms.Formpes.pesdata.man_topspeed_b Then

                            ' Column 8 receives top speed.
                            DataGridViewpesman.Item(8, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.topspeed
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).topspeed = My.Forms.Formpes.pesdata.modifiedman.topspeed
                            ' Example: topspeed1 = 128 and a new topspeed of 85 give 213.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).topspeed1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).topspeed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.topspeed

                        End If
                        If My.Forms.Formpes.pesdata.man_acceleration_b Then

                            ' Column 9 receives acceleration.
                            DataGridViewpesman.Item(9, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.acceleration
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).acceleration = My.Forms.Formpes.pesdata.modifiedman.acceleration
                            ' The mask reads this player's own acceleration1, so players edited
                            ' together keep their individual high bits.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).acceleration1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).acceleration1 And 128) + My.Forms.Formpes.pesdata.modifiedman.acceleration

                        End If
                        If My.Forms.Formpes.pesdata.man_response_b Then

                            ' Column 10 receives response.
                            DataGridViewpesman.Item(10, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.response
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).response = My.Forms.Formpes.pesdata.modifiedman.response
                            ' Example: response1 = 5 and a new response of 74 give 74.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).response1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).response1 And 128) + My.Forms.Formpes.pesdata.modifiedman.response

                        End If
                        If My.Forms.Formpes.pesdata.man_agility_b Then

                            ' Column 11 receives agility.
                            DataGridViewpesman.Item(11, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.agility
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).agility = My.Forms.Formpes.pesdata.modifiedman.agility
                            ' Example: agility1 = 145 and a new agility of 66 give 194.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).agility1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).agility1 And 128) + My.Forms.Formpes.pesdata.modifiedman.agility

                        End If
                        If My.Forms.Formpes.pesdata.man_dribble_accuracy_b Then

                            ' Column 12 receives dribble accuracy.
                            DataGridViewpesman.Item(12, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).dribble_accuracy = My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy
                            ' Example: dribble_accuracy1 = 129 and a new value of 80 give 208.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).dribble_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).dribble_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy

                        End If
                        If My.Forms.Formpes.pesdata.man_dribble_speed_b Then

                            ' Column 13 receives dribble speed.
                            DataGridViewpesman.Item(13, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.dribble_speed
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).dribble_speed = My.Forms.Formpes.pesdata.modifiedman.dribble_speed
                            ' Example: dribble_speed1 = 60 and a new value of 70 give 70.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).dribble_speed1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).dribble_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.dribble_speed

                        End If
                        If My.Forms.Formpes.pesdata.man_short_pass_accuracy_b Then

                            ' Column 14 receives short pass accuracy.
                            DataGridViewpesman.Item(14, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).short_pass_accuracy = My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy
                            ' Example: short_pass_accuracy1 = 210 and a new value of 82 give 128 +
                            ' 82 = 210.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).short_pass_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).short_pass_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy

                        End If
                        If My.Forms.Formpes.pesdata.man_short_pass_speed_b Then

                            ' Column 15 receives short pass speed. This is the last field that the
                            ' position block below can overwrite.
                            DataGridViewpesman.Item(15, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.short_pass_speed
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).short_pass_speed = My.Forms.Formpes.pesdata.modifiedman.short_pass_speed
                            ' Example: short_pass_speed1 = 128 and a new value of 0 give 128.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).short_pass_speed1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).short_pass_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.short_pass_speed

                        End If
                        If My.Forms.Formpes.pesdata.man_long_pass_accuracy_b Then

                            ' Column 16 receives long pass accuracy. This is the first field the
                            ' special ability block can overwrite.
                            DataGridViewpesman.Item(16, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).long_pass_accuracy = My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy
                            ' Example: long_pass_accuracy1 = 77 and a new value of 69 give 69.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).long_pass_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).long_pass_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy

                        End If
                        If My.Forms.Formpes.pesdata.man_long_pass_speed_b Then

                            ' Column 17 receives long pass speed.
                            DataGridViewpesman.Item(17, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.long_pass_speed
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).long_pass_speed = My.Forms.Formpes.pesdata.modifiedman.long_pass_speed
                            ' Example: long_pass_speed1 = 170 and a new value of 71 give 199.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).long_pass_speed1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).long_pass_speed1 And 128) + My.Forms.Formpes.pesdata.modifiedman.long_pass_speed

                        End If
                        If My.Forms.Formpes.pesdata.man_shot_accuracy_b Then

                            ' Column 18 receives shot accuracy.
                            DataGridViewpesman.Item(18, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.shot_accuracy
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_accuracy = My.Forms.Formpes.pesdata.modifiedman.shot_accuracy
                            ' Example: shot_accuracy1 = 3 and a new value of 88 give 88.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_accuracy

                        End If
                        If My.Forms.Formpes.pesdata.man_shot_power_b Then

                            ' Column 19 receives shot power.
                            DataGridViewpesman.Item(19, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.shot_power
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_power = My.Forms.Formpes.pesdata.modifiedman.shot_power
                            ' Example: shot_power1 = 192 and a new value of 91 give 219.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_power1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_power1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_power

                        End If
                        If My.Forms.Formpes.pesdata.man_shot_technique_b Then

                            ' Column 20 receives shot technique.
                            DataGridViewpesman.Item(20, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.shot_technique
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_technique = My.Forms.Formpes.pesdata.modifiedman.shot_technique
                            ' Example: shot_technique1 = 128 and a new value of 59 give 187.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_technique1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_technique1 And 128) + My.Forms.Formpes.pesdata.modifiedman.shot_technique

                        End If
                        If My.Forms.Formpes.pesdata.man_free_kick_accuracy_b Then

                            ' Column 21 receives free kick accuracy.
                            DataGridViewpesman.Item(21, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).free_kick_accuracy = My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy
                            ' Example: free_kick_accuracy1 = 100 and a new value of 73 give 73.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).free_kick_accuracy1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).free_kick_accuracy1 And 128) + My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy

                        End If
                        If My.Forms.Formpes.pesdata.man_curling_b Then

                            ' Column 22 receives curling.
                            DataGridViewpesman.Item(22, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.curling
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).curling = My.Forms.Formpes.pesdata.modifiedman.curling
                            ' Example: curling1 = 135 and a new curling of 62 give 190.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).curling1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).curling1 And 128) + My.Forms.Formpes.pesdata.modifiedman.curling

                        End If
                        If My.Forms.Formpes.pesdata.man_header_b Then

                            ' Column 23 receives header.
                            DataGridViewpesman.Item(23, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.header
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).header = My.Forms.Formpes.pesdata.modifiedman.header
                            ' Example: header1 = 20 and a new header of 84 give 84.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).header1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).header1 And 128) + My.Forms.Formpes.pesdata.modifiedman.header

                        End If
                        If My.Forms.Formpes.pesdata.man_jump_b Then

                            ' Column 24 receives jump.
                            DataGridViewpesman.Item(24, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.jump
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).jump = My.Forms.Formpes.pesdata.modifiedman.jump
                            ' Example: jump1 = 255 and a new jump of 77 give 205.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).jump1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).jump1 And 128) + My.Forms.Formpes.pesdata.modifiedman.jump

                        End If
                        If My.Forms.Formpes.pesdata.man_team_work_ability_b Then

                            ' Column 25 receives team work ability.
                            DataGridViewpesman.Item(25, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.team_work_ability
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).team_work_ability = My.Forms.Formpes.pesdata.modifiedman.team_work_ability
                            ' Example: team_work_ability1 = 64 and a new value of 70 give 70.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).team_work_ability1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).team_work_ability1 And 128) + My.Forms.Formpes.pesdata.modifiedman.team_work_ability

                        End If
                        If My.Forms.Formpes.pesdata.man_technique_b Then

                            ' Column 26 receives technique.
                            DataGridViewpesman.Item(26, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.technique
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).technique = My.Forms.Formpes.pesdata.modifiedman.technique
                            ' Example: technique1 = 140 and a new technique of 86 give 214.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).technique1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).technique1 And 128) + My.Forms.Formpes.pesdata.modifiedman.technique

                        End If
                        If My.Forms.Formpes.pesdata.man_aggression_b Then

                            ' Column 27 receives aggression.
                            DataGridViewpesman.Item(27, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.aggression
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).aggression = My.Forms.Formpes.pesdata.modifiedman.aggression
                            ' Example: aggression1 = 1 and a new aggression of 50 give 50.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).aggression1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).aggression1 And 128) + My.Forms.Formpes.pesdata.modifiedman.aggression

                        End If
                        If My.Forms.Formpes.pesdata.man_mentality_b Then

                            ' Column 28 receives mentality.
                            DataGridViewpesman.Item(28, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.mentality
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).mentality = My.Forms.Formpes.pesdata.modifiedman.mentality
                            ' Example: mentality1 = 128 and a new mentality of 72 give 200.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).mentality1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).mentality1 And 128) + My.Forms.Formpes.pesdata.modifiedman.mentality

                        End If
                        If My.Forms.Formpes.pesdata.man_goal_keeping_skill_b Then

                            ' Column 29 receives goal keeping skill, the last stat column in both
                            ' layouts.
                            DataGridViewpesman.Item(29, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).goal_keeping_skill = My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill
                            ' Example: goal_keeping_skill1 = 99 and a new value of 40 give 40.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).goal_keeping_skill1 = (My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).goal_keeping_skill1 And 128) + My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill

                        End If
                        ' Either flag is enough to run the whole copy, so editing only the
                        ' weak-foot frequency still rewrites fitness, weak-foot accuracy and
                        ' consistancy with modifiedman's values.
                        If My.Forms.Formpes.pesdata.man_fitness_b Or My.Forms.Formpes.pesdata.man_wek_foot_frequency_b Then

                            ' Unlike the earlier layout, fitness here fills four grid columns, 30
                            ' to 33, and a weak-foot frequency or consistency edit copies them too.
                            ' It copies both the two combined fields and the four separate
                            ' fields, so both forms end with modifiedman's values. Copying only
                            ' one form would leave them disagreeing for the edited players.
                            DataGridViewpesman.Item(30, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.fitness
                            DataGridViewpesman.Item(31, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.weak_foot_accuracy
                            DataGridViewpesman.Item(32, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.weak_foot_frequency
                            DataGridViewpesman.Item(33, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.consistancy
                            ' None of these six lines reads a field that another of them writes,
                            ' so their order does not affect the result.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).fitness_weak_foot_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.fitness_weak_foot_accuracy1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).fitness = My.Forms.Formpes.pesdata.modifiedman.fitness
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).weak_foot_accuracy = My.Forms.Formpes.pesdata.modifiedman.weak_foot_accuracy
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).weak_foot_frequency = My.Forms.Formpes.pesdata.modifiedman.weak_foot_frequency
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).weak_foot_frequency_consistancy1 = My.Forms.Formpes.pesdata.modifiedman.weak_foot_frequency_consistancy1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).consistancy = My.Forms.Formpes.pesdata.modifiedman.consistancy

                        End If
                        ' Grow moves to column 34 in this layout, four columns later than in the
                        ' first, because columns 30 to 33 are taken by fitness and weak foot.
                        If My.Forms.Formpes.pesdata.man_grow_b Then

                            ' Like the first layout, grow has no packed companion field here.
                            DataGridViewpesman.Item(34, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.grow
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).grow = My.Forms.Formpes.pesdata.modifiedman.grow

                        End If
                        ' Height is at column 35 and is stored twice, as in the first layout.
                        If My.Forms.Formpes.pesdata.man_height_b Then

                            DataGridViewpesman.Item(35, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.height
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).height = My.Forms.Formpes.pesdata.modifiedman.height
                            ' height1 is height minus 148. For example, 170 gives 22 and 190 gives
                            ' 42. A height under 148 would make it negative.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).height1 = My.Forms.Formpes.pesdata.modifiedman.height - 148

                        End If
                        ' Country is at column 36. Only "Chinese" and "English" set the cell's
                        ' text, and any other language leaves it unchanged.
                        If My.Forms.Formpes.pesdata.man_country_b Then
                            Select Case My.Forms.Formpes.pesdata.language
                                Case "Chinese"
                                    ' modifiedman.country must be a valid index into
                                    ' nameofcountry_cn. The cell gets the name, not the number.
                                    DataGridViewpesman.Item(36, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.nameofcountry_cn(My.Forms.Formpes.pesdata.modifiedman.country)
                                Case "English"
                                    ' The same index is used with the English name table.
                                    DataGridViewpesman.Item(36, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.nameofcountry_en(My.Forms.Formpes.pesdata.modifiedman.country)
                            End Select
                            ' The number is stored whatever the language, so the record and the
                            ' grid can differ until the grid is refreshed by other means.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).country = My.Forms.Formpes.pesdata.modifiedman.country
                        End If
                        ' Age is at column 37 and is stored with its derived companion, as in the
                        ' first layout.
                        If My.Forms.Formpes.pesdata.man_age_b Then

                            DataGridViewpesman.Item(37, DataGridViewpesman.SelectedRows.Item(j).Index).Value = My.Forms.Formpes.pesdata.modifiedman.age
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).age = My.Forms.Formpes.pesdata.modifiedman.age
                            ' Example: age 30 gives 2 * (30 - 15) = 30, and age 18 gives 6. Ages
                            ' below 15 make age1 negative.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).age1 = 2 * (My.Forms.Formpes.pesdata.modifiedman.age - 15)

                        End If
                        ' Position copies the same 12 whole packed fields as the first layout,
                        ' into oldman only. It runs after the stat blocks, so modifiedman's full
                        ' attack1 to short_pass_speed1 values win over the masked results.
                        If My.Forms.Formpes.pesdata.man_position_b Then
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).attack1 = My.Forms.Formpes.pesdata.modifiedman.attack1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).defence1 = My.Forms.Formpes.pesdata.modifiedman.defence1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).balance1 = My.Forms.Formpes.pesdata.modifiedman.balance1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).stamina1 = My.Forms.Formpes.pesdata.modifiedman.stamina1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).topspeed1 = My.Forms.Formpes.pesdata.modifiedman.topspeed1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).acceleration1 = My.Forms.Formpes.pesdata.modifiedman.acceleration1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).response1 = My.Forms.Formpes.pesdata.modifiedman.response1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).agility1 = My.Forms.Formpes.pesdata.modifiedman.agility1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).dribble_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.dribble_accuracy1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).dribble_speed1 = My.Forms.Formpes.pesdata.modifiedman.dribble_speed1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).short_pass_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.short_pass_accuracy1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).short_pass_speed1 = My.Forms.Formpes.pesdata.modifiedman.short_pass_speed1
                        End If
                        ' Special ability copies the other 14 packed stat fields plus both
                        ' specialability fields, again overriding the masked results written
                        ' earlier in this iteration.
                        If My.Forms.Formpes.pesdata.man_specialability_b Then
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).long_pass_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.long_pass_accuracy1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).long_pass_speed1 = My.Forms.Formpes.pesdata.modifiedman.long_pass_speed1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.shot_accuracy1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_power1 = My.Forms.Formpes.pesdata.modifiedman.shot_power1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).shot_technique1 = My.Forms.Formpes.pesdata.modifiedman.shot_technique1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).free_kick_accuracy1 = My.Forms.Formpes.pesdata.modifiedman.free_kick_accuracy1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).curling1 = My.Forms.Formpes.pesdata.modifiedman.curling1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).header1 = My.Forms.Formpes.pesdata.modifiedman.header1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).jump1 = My.Forms.Formpes.pesdata.modifiedman.jump1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).team_work_ability1 = My.Forms.Formpes.pesdata.modifiedman.team_work_ability1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).technique1 = My.Forms.Formpes.pesdata.modifiedman.technique1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).aggression1 = My.Forms.Formpes.pesdata.modifiedman.aggression1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).mentality1 = My.Forms.Formpes.pesdata.modifiedman.mentality1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).goal_keeping_skill1 = My.Forms.Formpes.pesdata.modifiedman.goal_keeping_skill1
                            ' specialability1 and specialability2 have no grid column and no plain
                            ' counterpart. This flag is the only way this handler changes them.
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).specialability1 = My.Forms.Formpes.pesdata.modifiedman.specialability1
                            My.Forms.Formpes.pesdata.oldman(My.Forms.Formpes.pesdata.userow2(j)).specialability2 = My.Forms.Formpes.pesdata.modifiedman.specialability2
                        End If
                    Next
                    ' Clearing the pending mark after the loop means the next tick finds nothing
                    ' waiting and makes no further changes.
                    My.Forms.Formpes.pesdata.writetype.pesman = 1
                End If
        End Select
        ' The timer is switched off whichever case ran and whether or not a batch was pending, so
        ' this handler runs again only after something re-enables Timerpesman.
        Timerpesman.Enabled = False

    End Sub
End Class
