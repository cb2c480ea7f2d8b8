' Event handlers copy the player edits made in this dialog into Formpes.a.modifiedman and raise
' matching change flags on Formpes.a. The back name text is stored and re-encoded only for the
' three pes2008 versions, but its flag is raised for every game_choice. The four combo handlers
' work in pairs, fitness with weak foot accuracy and weak foot frequency with consistancy. Each
' handler in a pair rereads both boxes and sets both flags, so changing either box records both
' current values.
Partial Public Class Dialogpesman2008
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxbackname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxbackname.TextChanged
        Select Case game_choice
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                Formpes.a.modifiedman.backname = Me.TextBoxbackname.Text
                ' The byte form is rebuilt on every keystroke so it always matches the text. UTF-8
                ' can use more than one byte per character, so "Ü" becomes two bytes.
                Formpes.a.modifiedman.backname_byte = System.Text.Encoding.UTF8.GetBytes(Formpes.a.modifiedman.backname)
        End Select
        ' This line sits outside the Select, so the flag is raised even when game_choice matches
        ' no case and backname was left unchanged.
        Formpes.a.man_backname_b = True
    End Sub

    Private Sub ComboBoxfitness_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxfitness.SelectedIndexChanged
        ' Val reads the leading number in the text and gives 0 when there is none. So "5" stores 5
        ' and an empty box stores 0.
        Formpes.a.modifiedman.fitness = Val(Me.ComboBoxfitness.Text)
        Formpes.a.modifiedman.weak_foot_accuracy = Val(Me.ComboBoxwfaccuracy.Text)
        Formpes.a.man_fitness_b = True
        Formpes.a.man_weak_foot_accuracy_b = True
    End Sub

    Private Sub ComboBoxwfaccuracy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxwfaccuracy.SelectedIndexChanged
        Formpes.a.modifiedman.fitness = Val(Me.ComboBoxfitness.Text)
        Formpes.a.modifiedman.weak_foot_accuracy = Val(Me.ComboBoxwfaccuracy.Text)
        Formpes.a.man_fitness_b = True
        Formpes.a.man_weak_foot_accuracy_b = True
    End Sub

    Private Sub ComboBoxwffrequency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxwffrequency.SelectedIndexChanged
        ' This handler and its partner below both rewrite frequency and consistancy together, so
        ' the two fields always hold the boxes' latest text.
        Formpes.a.modifiedman.weak_foot_frequency = Val(Me.ComboBoxwffrequency.Text)
        Formpes.a.modifiedman.consistancy = Val(Me.ComboBoxconsistancy.Text)
        Formpes.a.man_wek_foot_frequency_b = True
        Formpes.a.man_consistancy_b = True
    End Sub

    Private Sub ComboBoxconsistancy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxconsistancy.SelectedIndexChanged
        Formpes.a.modifiedman.weak_foot_frequency = Val(Me.ComboBoxwffrequency.Text)
        Formpes.a.modifiedman.consistancy = Val(Me.ComboBoxconsistancy.Text)
        Formpes.a.man_wek_foot_frequency_b = True
        Formpes.a.man_consistancy_b = True
    End Sub


End Class
