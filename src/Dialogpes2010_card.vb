' Lets the user edit a player's 42 on/off ability flags through a checked list, working on the
' shared state held in Formpes2009.a. Load picks the record to edit by modifytype, localizes the
' captions, fills the list and ticks items from the record's player_index array. OK checks the
' selection, writes each tick back as 1 or 0, marks the field as changed and sets a write type,
' then restarts the main form's timer. Closing by either button re-enables the main form.
Imports System.Windows.Forms

Public Class Dialogpes2010_card

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim ix As Integer

        ' Rejects the selection if more than 11 boxes are ticked, or if both index 35 (S15) and
        ' index 36 (S16) are ticked. For example, 12 ticks fail, while 11 ticks that include only
        ' S15 pass. Label1 holds the localized warning set in Load, and the dialog stays open for
        ' correction.
        If CheckedListBox1.CheckedItems.Count > 11 OrElse (CheckedListBox1.GetItemChecked(35) AndAlso CheckedListBox1.GetItemChecked(36)) Then
            MessageBox.Show(Label1.Text)
            Exit Sub
        End If
        ' Only "blman" and the three plain edit-player modes write back. For other modify types
        ' nothing is stored, but the dialog still closes with OK.
        Select Case Formpes2009.a.modifytype
            Case "blman"
                ' List index equals array position, so the item at index ix sets player_index(ix)
                ' to 1 when ticked and 0 otherwise.
                For ix = 0 To 41
                    If CheckedListBox1.GetItemChecked(ix) Then
                        Formpes2009.a.modifiedman.player_index(ix) = 1
                    Else
                        Formpes2009.a.modifiedman.player_index(ix) = 0
                    End If
                Next
                ' Flags player_index as changed on blman_b and sets write type 2 for the
                ' protagonist. The edit-player branch does the same through man_b and alleditman.
                Formpes2009.a.blman_b.player_index = True
                Formpes2009.a.writetype.blman = 2
            Case "all edit players", "team edit players", "nation edit players"
                For ix = 0 To 41
                    If CheckedListBox1.GetItemChecked(ix) Then
                        Formpes2009.a.modifiedman.player_index(ix) = 1
                    Else
                        Formpes2009.a.modifiedman.player_index(ix) = 0
                    End If
                Next
                Formpes2009.a.man_b.player_index = True
                Formpes2009.a.writetype.alleditman = 2

        End Select
        ' Restarts the main form's timer once the record has been updated.
        Formpes2009.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs for both OK and Cancel, since each calls Close, so the main form is re-enabled on every
    ''' exit.
    ''' </summary>
    Private Sub Dialogpes2010_card_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formpes2009.Enabled = True
    End Sub

    Private Sub Dialogpes2010_card_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ix As Integer
        ' For any other language value, the buttons and Label1 keep their designer text.
        Select Case Formpes2009.a.language
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
                Label1.Text = "持有特技不能超过11个，S15和S16不能同时拥有。"
            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
                Label1.Text = "The most count of player indexes are 11,and S15" & vbCrLf & "could not be checked with S16 at the same time."
        End Select

        Select Case Formpes2009.a.modifytype
            Case "blman"
                Select Case Formpes2009.a.language
                    Case "Chinese"
                        Me.Text = "主角技能卡"
                    Case "English"
                        Me.Text = "Protagonist's Player Index"
                End Select
            Case "all edit players", "all edit players +", "team edit players", "team edit players +", "nation edit players", "nation edit players +"
                Select Case Formpes2009.a.language
                    Case "Chinese"
                        Me.Text = "技能卡"
                    Case "English"
                        Me.Text = "Player Index"
                End Select
        End Select
        ' Sizes the array to 42 slots (0 to 41), one per list item. It runs before the case below,
        ' so types other than "blman" and the edit player modes still get a zero-filled array for the
        ' tick loop.
        ReDim Formpes2009.a.modifiedman.player_index(41)
        ' Creates a fresh man_b so its change flags start cleared each time the dialog opens. OK
        ' later sets player_index on it.
        Formpes2009.a.man_b = New Classpessave.man1_b
        ' Selects the record to edit: the protagonist, the first entry of userow1, or the first
        ' cell of userow3. The tick loop below reads 42 entries from this record, so its array
        ' must cover indexes 0 to 41.
        Select Case Formpes2009.a.modifytype
            Case "blman"
                Formpes2009.a.modifiedman = Formpes2009.a.blman
            Case "all edit players"
                Formpes2009.a.modifiedman = Formpes2009.a.man(Formpes2009.a.userow1(0))
            Case "team edit players", "nation edit players"
                Formpes2009.a.modifiedman = Formpes2009.a.man(Formpes2009.a.userow3(0, 0))
        End Select
        Formpes2009.a.blman_b.player_index = True
        Select Case Formpes2009.a.language
            Case "Chinese", "English"
                ' Item order matters. P01–P21 occupy indexes 0–20 and S01–S21 occupy indexes
                ' 21–41, which is what the checks against 35 and 36 in OK rely on.
                With Me.CheckedListBox1
                    .Items.Add("P01:Overlapping Run")
                    .Items.Add("P02:Deep Cover")
                    .Items.Add("P03:Classic No.10")
                    .Items.Add("P04:Anchor Man")
                    .Items.Add("P05:Trickster")
                    .Items.Add("P06:Speed Merchant")
                    .Items.Add("P07:Mazing Run")
                    .Items.Add("P08:Pinpoint Pass")
                    .Items.Add("P09:Early Cross")
                    .Items.Add("P10:Box to Box")
                    .Items.Add("P11:Cut Back Pass")
                    .Items.Add("P12:Incisive Run")
                    .Items.Add("P13:Long Ranger")
                    .Items.Add("P14:Enforcer")
                    .Items.Add("P15:Goal Poacher")
                    .Items.Add("P16:Dummer Runner")
                    .Items.Add("P17:Free Roaming")
                    .Items.Add("P18:Extra Attacker")
                    .Items.Add("P19:Chasing Back")
                    .Items.Add("P20:Talisman")
                    .Items.Add("P21:Fox in the Box")
                    .Items.Add("S01:Reaction")
                    .Items.Add("S02:Passer")
                    .Items.Add("S03:1-On-1 Finish")
                    .Items.Add("S04:PK Taker")
                    .Items.Add("S05:1-touch player")
                    .Items.Add("S06:Outside Curve")
                    .Items.Add("S07:Man Marking")
                    .Items.Add("S08:Slide Tackle")
                    .Items.Add("S09:Covering")
                    .Items.Add("S10:DF Leader")
                    .Items.Add("S11:Penalth Saver")
                    .Items.Add("S12:1-On-1 Keeper")
                    .Items.Add("S13:Long throw")
                    .Items.Add("S14:Quick Turn")
                    .Items.Add("S15:Maseille Roulette")
                    .Items.Add("S16:One-footed Roulette")
                    .Items.Add("S17:Elastico")
                    .Items.Add("S18:Cross Over Turn")
                    .Items.Add("S19:Quick Scissors Dribble")
                    .Items.Add("S20:Scooping")
                    .Items.Add("S21:Super-Sub")
                End With
            Case Else

        End Select
        ' Sets every box explicitly so the list mirrors the record's flags. Any value other than 1
        ' shows as unticked.
        For ix = 0 To 41
            If Formpes2009.a.modifiedman.player_index(ix) = 1 Then
                CheckedListBox1.SetItemChecked(ix, True)
            Else
                CheckedListBox1.SetItemChecked(ix, False)
            End If
        Next
    End Sub

End Class
