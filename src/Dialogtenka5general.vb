''' <summary>
''' Edits the current year, current month and controlling nation on a working copy of the general
''' game state, then hands control back to Formtenka5. Load copies a.general into a.modifiedgeneral,
''' fills the nation list and clears three change flags. Each edit handler writes its parsed value
''' into modifiedgeneral and raises its flag. OK sets writetype.general to 2 and starts Timertenka5;
''' either button's close re-enables Formtenka5.
''' </summary>
Public Class Dialogtenka5general

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formtenka5.a.writetype.general = 2
        Formtenka5.Timertenka5.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogtenka5general_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formtenka5.Enabled = True
    End Sub

    Private Sub Dialogtenka5general_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = game_choice
        Formtenka5.a.modifiedgeneral = Formtenka5.a.general
        Dim i As Short
        ' Lists nations 0 to 101, each as index, tab, first name.
        For i = 0 To &H65S
            ComboBoxcontrolnation.Items.Add(i & vbTab & Formtenka5.a.nation(i).firstname)
        Next
        ' 255 is offered as an extra choice with no name.
        ComboBoxcontrolnation.Items.Add(&HFF)
        TextBoxnowyear.Text = Formtenka5.a.modifiedgeneral.nowyear
        TextBoxnowmonth.Text = Formtenka5.a.modifiedgeneral.nowmonth
        ' Only values below 102 have a nation entry to look up.
        If Formtenka5.a.modifiedgeneral.controlnation < 102 Then
            ComboBoxcontrolnation.Text = Formtenka5.a.modifiedgeneral.controlnation & vbTab & Formtenka5.a.nation(Formtenka5.a.modifiedgeneral.controlnation).firstname
        Else
            ComboBoxcontrolnation.Text = Formtenka5.a.modifiedgeneral.controlnation
        End If
        ' Cleared after the text boxes are filled, since those assignments fire their TextChanged
        ' handlers and would otherwise mark the fields as edited.
        Formtenka5.a.general_controlnation_b = False
        Formtenka5.a.general_nowyear_b = False
        Formtenka5.a.general_nowmonth_b = False
    End Sub

    Private Sub TextBoxnowyear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxnowyear.TextChanged
        ' Val yields 0 for empty or non-numeric text.
        Formtenka5.a.modifiedgeneral.nowyear = Val(TextBoxnowyear.Text)
        Formtenka5.a.general_nowyear_b = True
    End Sub

    Private Sub TextBoxnowmonth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxnowmonth.TextChanged
        Formtenka5.a.modifiedgeneral.nowmonth = Val(TextBoxnowmonth.Text)
        Formtenka5.a.general_nowmonth_b = True
    End Sub

    Private Sub ComboBoxcontrolnation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxcontrolnation.SelectedIndexChanged
        ' Val reads the leading number, so "12", tab, name gives 12.
        Formtenka5.a.modifiedgeneral.controlnation = Val(Strings.Left(ComboBoxcontrolnation.Text, 8))
        Formtenka5.a.general_controlnation_b = True
    End Sub
End Class
