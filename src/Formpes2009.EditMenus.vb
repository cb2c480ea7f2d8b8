' Menu handlers that turn the rows selected in ListView1 or ListView2 into index arrays on the
' shared object a, then either open an edit dialog or write values straight away. Each ListView2
' handler reads column 0 of every selected row into userow1 and a player number looked up from
' column 2 into userow2. Then, only when game_choice is "pes2010", it branches on a.modifytype to
' build the two-dimensional userow3 grid (chosen rows by selected slots). The dialogs open
' modeless with Show and this form is disabled right after, so the selection and shared fields
' stay fixed while a dialog is open. Each handler also rewrites a.modifytype to a plain or "+"
' variant, leaving the mode there for whatever runs next.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only for pes2010 in the two ML team modes with a selection; any other state leaves
    ''' everything untouched.
    ''' </summary>
    Private Sub Edit2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit2ToolStripMenuItem.Click
        Select Case game_choice
            Case "pes2010"
                Select Case a.modifytype
                    Case "ml team", "team ml players"
                        If ListView1.SelectedItems.Count > 0 Then
                            ' ReDim without Preserve discards the previous userow0, so no stale
                            ' indices survive from an earlier edit.
                            ReDim a.userow0(0 To ListView1.SelectedItems.Count - 1)
                            For i = 0 To ListView1.SelectedItems.Count - 1
                                ' Val parses the leading number of the first column's text, so
                                ' rows "4" and "9" give userow0 = {4, 9}; text without a leading
                                ' number gives 0.
                                a.userow0(i) = Val(ListView1.SelectedItems(i).Text)
                            Next i
                            a.userow0_count = ListView1.SelectedItems.Count
                            ' Both accepted modes collapse to "ml team" before the dialog opens.
                            a.modifytype = "ml team"
                            Dialogpes2010.Show()
                            ' Show returns immediately, so disabling this form afterwards keeps
                            ' the user from changing the selection while the dialog is open.
                            Me.Enabled = False
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Collects the ListView2 selection, maps it through team, nation or ML team tables when a
    ''' group mode is active, and opens Dialogpes2010.
    ''' </summary>
    Private Sub Edit1aToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit1aToolStripMenuItem.Click
        If ListView2.SelectedItems.Count > 0 Then
            ' userow1 and userow2 are rebuilt in parallel with counts equal to the selection size,
            ' so index i refers to the same selected row in both.
            ReDim a.userow1(0 To ListView2.SelectedItems.Count - 1)

            ReDim a.userow2(0 To ListView2.SelectedItems.Count - 1)
            a.userow1_count = ListView2.SelectedItems.Count
            a.userow2_count = ListView2.SelectedItems.Count
            For i As Integer = 0 To a.userow1_count - 1
                ' Column 0 supplies the slot index that the group cases below pass to menber_id.
                a.userow1(i) = Val(ListView2.SelectedItems(i).SubItems(0).Text)
                Select Case a.modifytype
                    ' Edit-player and club modes look column 2 up in player_number, ML modes in
                    ' mlplayer_number; for any other mode userow2(i) keeps the value ReDim gave
                    ' it.
                    Case "blclub", "blclubplayer", "all edit players", "all edit players +", "edit team", "team edit players", "team edit players +", "edit nation", "nation edit players", "nation edit players +"
                        ' Column 2 text goes through Val then CUInt, which rounds, so "12.6"
                        ' becomes index 13, while a negative value throws OverflowException. The
                        ' looked-up value is turned back into a number through its string form.
                        a.userow2(i) = Val(a.player_number(CUInt(Val(ListView2.SelectedItems(i).SubItems(2).Text))).ToString)
                    Case "all ml players", "ml team", "team ml players"
                        a.userow2(i) = Val(a.mlplayer_number(CUInt(Val(ListView2.SelectedItems(i).SubItems(2).Text))).ToString)


                End Select

            Next i
            ' The grid is built only for pes2010; any other game_choice leaves userow3 alone and
            ' opens no dialog.
            Select Case game_choice
                Case "pes2010"
                    Select Case a.modifytype
                        Case "blclub", "blclubplayer"
                            ' Club modes only normalize modifytype here; userow3 is not rebuilt.
                            a.modifytype = "blclubplayer"
                        Case "all edit players", "all edit players +"
                            ' All-players mode has no group, so the grid is forced to one row
                            ' holding the selected row indices unchanged; selecting rows 3 and 7
                            ' gives userow3 = {{3, 7}} and userow3_count 2.
                            a.userow_count = 1
                            ReDim a.userow3(0 To 0, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow1_count
                            For i As Integer = 0 To a.userow1_count - 1
                                a.userow3(0, i) = a.userow1(i)
                            Next i
                            a.modifytype = "all edit players"
                        Case "edit team", "team edit players", "team edit players +"
                            ' Requires userow and userow_count to already hold the chosen editteam
                            ' rows; the grid gets one row per chosen team and one column per
                            ' selected slot.
                            ReDim a.userow3(0 To a.userow_count - 1, 0 To a.userow1_count - 1)
                            ' Counts every cell, so 2 teams with 3 selected slots give 6.
                            a.userow3_count = a.userow_count * a.userow1_count
                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    ' Each cell resolves team userow(i)'s member at slot
                                    ' userow1(i2) to its player number, so the same slot selection
                                    ' is applied to every chosen team.
                                    a.userow3(i, i2) = Val(a.player_number(a.editteam(a.userow(i)).menber_id(a.userow1(i2))).ToString)
                                Next i2
                            Next i
                            a.modifytype = "team edit players"
                        Case "edit nation", "nation edit players", "nation edit players +"
                            ReDim a.userow3(0 To a.userow_count - 1, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow_count * a.userow1_count
                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    ' Same grid as the team case, but resolved through nation
                                    ' instead of editteam.
                                    a.userow3(i, i2) = Val(a.player_number(a.nation(a.userow(i)).menber_id(a.userow1(i2))).ToString)
                                Next i2
                            Next i
                            a.modifytype = "nation edit players"
                        ' Unlike the other single-row case, this one leaves modifytype as "all ml
                        ' players".
                        Case "all ml players"
                            a.userow_count = 1
                            ReDim a.userow3(0 To 0, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow1_count
                            For i As Integer = 0 To a.userow1_count - 1
                                a.userow3(0, i) = a.userow1(i)
                            Next i
                        Case "ml team", "team ml players"
                            ReDim a.userow3(0 To a.userow_count - 1, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow_count * a.userow1_count
                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    ' ML team cells resolve through pes2010mlteam and
                                    ' mlplayer_number rather than editteam and player_number.
                                    a.userow3(i, i2) = Val(a.mlplayer_number(a.pes2010mlteam(a.userow(i)).menber_id(a.userow1(i2))).ToString)
                                Next i2
                            Next i
                            a.modifytype = "team ml players"
                    End Select
                    ' Reached for every pes2010 mode, including one that matched no case above, so
                    ' the dialog can open with whatever userow3 held before.
                    Dialogpes2010.Show()
                    Me.Enabled = False
                Case Else
            End Select


        End If
    End Sub

    ''' <summary>
    ''' Like Edit1a, but userow2 always comes from player_number, club modes write jinsai 0 at once,
    ''' and group modes open Dialogpes2010_card.
    ''' </summary>
    Private Sub Edit2aToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit2aToolStripMenuItem.Click
        If ListView2.SelectedItems.Count > 0 Then
            ReDim a.userow1(0 To ListView2.SelectedItems.Count - 1)

            ReDim a.userow2(0 To ListView2.SelectedItems.Count - 1)
            a.userow1_count = ListView2.SelectedItems.Count
            a.userow2_count = ListView2.SelectedItems.Count
            For i As Integer = 0 To a.userow1_count - 1
                a.userow1(i) = Val(ListView2.SelectedItems(i).SubItems(0).Text)
                ' There is no ML branch here, so the lookup table does not depend on the mode.
                a.userow2(i) = Val(a.player_number(CUInt(Val(ListView2.SelectedItems(i).SubItems(2).Text))).ToString)
            Next i
            Select Case game_choice
                Case "pes2010"
                    Select Case a.modifytype
                        Case "blclub", "blclubplayer"
                            a.modifytype = "blclubplayer"
                            ' For every chosen club and every selected slot, the jinsai entry is
                            ' set to 0 with no dialog; 2 clubs and 3 slots write 6 entries.
                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    a.mlclub(a.userow(i)).jinsai(a.userow1(i2)) = 0
                                Next i2
                            Next i
                            ' Set once after the loops to flag club player data as changed.
                            a.writetype.blclubplayer = 1
                        Case "all edit players", "all edit players +"
                            a.userow_count = 1
                            ReDim a.userow3(0 To 0, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow1_count
                            For i As Integer = 0 To a.userow1_count - 1
                                a.userow3(0, i) = a.userow1(i)
                            Next i
                            a.modifytype = "all edit players"
                            ' This handler opens Dialogpes2010_card, where Edit1a and Edit3a open
                            ' Dialogpes2010.
                            Dialogpes2010_card.Show()
                            Me.Enabled = False
                        Case "edit team", "team edit players", "team edit players +"
                            ReDim a.userow3(0 To a.userow_count - 1, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow_count * a.userow1_count

                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    a.userow3(i, i2) = Val(a.player_number(a.editteam(a.userow(i)).menber_id(a.userow1(i2))).ToString)
                                Next i2
                            Next i
                            a.modifytype = "team edit players"
                            Dialogpes2010_card.Show()
                            Me.Enabled = False
                        Case "edit nation", "nation edit players", "nation edit players +"
                            ReDim a.userow3(0 To a.userow_count - 1, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow_count * a.userow1_count
                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    a.userow3(i, i2) = Val(a.player_number(a.nation(a.userow(i)).menber_id(a.userow1(i2))).ToString)
                                Next i2
                            Next i
                            a.modifytype = "nation edit players"
                            Dialogpes2010_card.Show()
                            Me.Enabled = False
                    End Select
                ' For other games the userow1 and userow2 arrays are still rebuilt above, but
                ' nothing else happens.
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Edit2a, except that club modes write jinsai 18 and group modes switch to the "+"
    ''' variant of modifytype before opening Dialogpes2010.
    ''' </summary>
    Private Sub Edit3aToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit3aToolStripMenuItem.Click
        If ListView2.SelectedItems.Count > 0 Then
            ReDim a.userow1(0 To ListView2.SelectedItems.Count - 1)

            ReDim a.userow2(0 To ListView2.SelectedItems.Count - 1)
            a.userow1_count = ListView2.SelectedItems.Count
            a.userow2_count = ListView2.SelectedItems.Count
            For i As Integer = 0 To a.userow1_count - 1
                a.userow1(i) = Val(ListView2.SelectedItems(i).SubItems(0).Text)
                a.userow2(i) = Val(a.player_number(CUInt(Val(ListView2.SelectedItems(i).SubItems(2).Text))).ToString)
            Next i
            Select Case game_choice
                Case "pes2010"
                    Select Case a.modifytype
                        Case "blclub", "blclubplayer"
                            a.modifytype = "blclubplayer"
                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    ' Same loop as in Edit2a, writing 18 instead of 0.
                                    a.mlclub(a.userow(i)).jinsai(a.userow1(i2)) = 18
                                Next i2
                            Next i
                            a.writetype.blclubplayer = 1
                        Case "all edit players", "all edit players +"
                            a.userow_count = 1
                            ReDim a.userow3(0 To 0, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow1_count
                            For i As Integer = 0 To a.userow1_count - 1
                                a.userow3(0, i) = a.userow1(i)
                            Next i
                            ' The "+" suffix is the only state that sets this path apart from
                            ' Edit1a, which sets the plain mode and opens the same dialog.
                            a.modifytype = "all edit players +"
                            Dialogpes2010.Show()
                            Me.Enabled = False
                        Case "edit team", "team edit players", "team edit players +"
                            ReDim a.userow3(0 To a.userow_count - 1, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow_count * a.userow1_count

                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    a.userow3(i, i2) = Val(a.player_number(a.editteam(a.userow(i)).menber_id(a.userow1(i2))).ToString)
                                Next i2
                            Next i
                            ' Team mode gets the same grid as in Edit1a, marked with the "+"
                            ' variant.
                            a.modifytype = "team edit players +"
                            Dialogpes2010.Show()
                            Me.Enabled = False
                        Case "edit nation", "nation edit players", "nation edit players +"
                            ReDim a.userow3(0 To a.userow_count - 1, 0 To a.userow1_count - 1)
                            a.userow3_count = a.userow_count * a.userow1_count
                            For i As Integer = 0 To a.userow_count - 1
                                For i2 As Integer = 0 To a.userow1_count - 1
                                    a.userow3(i, i2) = Val(a.player_number(a.nation(a.userow(i)).menber_id(a.userow1(i2))).ToString)
                                Next i2
                            Next i
                            ' Nation mode likewise switches to its "+" variant before the dialog
                            ' opens.
                            a.modifytype = "nation edit players +"
                            Dialogpes2010.Show()
                            Me.Enabled = False
                    End Select
                Case Else
            End Select
        End If
    End Sub


End Class
