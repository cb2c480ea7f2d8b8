''' <summary>
''' A dialog for viewing and editing three settings kept in Formpes.a: substitutions, whole training
''' and single training. Load fills the text boxes from Formpes.a.rude and then clears three change
''' flags. Each edit writes its parsed value into Formpes.a.modifiedrude and sets that field's flag.
''' OK sets writetype.rude to 2 and enables Formpes.Timerpes; Cancel does neither. Any close
''' re-enables Formpes.
''' </summary>
Public Class Dialogother

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only the OK path sets this and starts the timer, so values typed before Cancel stay in
        ' modifiedrude without either step happening.
        Formpes.a.writetype.rude = 2
        Formpes.Timerpes.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogother_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every way of closing (OK, Cancel or the title bar), so Formpes is never left
        ' disabled.
        Formpes.Enabled = True
    End Sub

    Private Sub Dialogother_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        ' The substitution box is disabled for "pes5" and the three pes2008 choices; any other
        ' choice leaves it enabled.
        Select Case game_choice
            Case "pes5"
                Me.TextBoxmaxnumberofsubstitution.Enabled = False
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                Me.TextBoxmaxnumberofsubstitution.Enabled = False
        End Select
        ' Any language other than these two keeps the designer's default captions.
        Select Case Formpes.a.language
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
                Labelmaxnumberofsubstitution.Text = "换人"
                Labelwholetraining.Text = "全体训练"
                Labelsingletraining.Text = "单项训练"
            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
                Labelmaxnumberofsubstitution.Text = "Substitution"
                Labelwholetraining.Text = "Whole Training"
                Labelsingletraining.Text = "Single Training"

        End Select
        Me.ToolTip1.SetToolTip(TextBoxmaxnumberofsubstitution, "0-7")
        Me.ToolTip1.SetToolTip(TextBoxwholetraining, "0-100")
        Me.ToolTip1.SetToolTip(TextBoxsingletraining, "0-100")
        ' Assigning Text here fires the TextChanged handlers, which set the flags to True. The
        ' flags are therefore reset afterwards so they mark only the user's edits.
        Me.TextBoxmaxnumberofsubstitution.Text = Formpes.a.rude.maxnumberofsubstitution
        Me.TextBoxwholetraining.Text = Formpes.a.rude.wholetraining
        Me.TextBoxsingletraining.Text = Formpes.a.rude.singletraining
        Formpes.a.rude_maxnumberofsubstitution_b = False
        Formpes.a.rude_wholetraining_b = False
        Formpes.a.rude_singletraining_b = False
    End Sub

    Private Sub TextBoxmaxnumberofsubstitution_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxmaxnumberofsubstitution.TextChanged
        ' Val reads only the leading number, so "5x" gives 5 and "abc" or "" gives 0. The tooltip
        ' ranges are not checked.
        Formpes.a.modifiedrude.maxnumberofsubstitution = Val(Me.TextBoxmaxnumberofsubstitution.Text)
        Formpes.a.rude_maxnumberofsubstitution_b = True
    End Sub

    Private Sub TextBoxwholetraining_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxwholetraining.TextChanged
        Formpes.a.modifiedrude.wholetraining = Val(Me.TextBoxwholetraining.Text)
        Formpes.a.rude_wholetraining_b = True
    End Sub

    Private Sub TextBoxsingletraining_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxsingletraining.TextChanged
        Formpes.a.modifiedrude.singletraining = Val(Me.TextBoxsingletraining.Text)
        Formpes.a.rude_singletraining_b = True
    End Sub
End Class
