Public Class Dialogtenka5country

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The timer on the main form applies the edit to the selected rows.
        Formtenka5.a.writetype.country = 2
        Formtenka5.Timertenka5.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogtenka5country_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formtenka5.Enabled = True
    End Sub

    Private Sub Dialogtenka5country_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        Formtenka5.a.modifiedcountry = Formtenka5.a.country(Formtenka5.a.userow(0))
        PropertyGrid1.SelectedObject = Formtenka5.a_country
        Formtenka5.a.country_name_b = False
        Formtenka5.a.country_belongtonation_b = False
        Formtenka5.a.country_soldierquality_b = False
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case e.ChangedItem.Label
            Case "00 兵质"
                Formtenka5.a.country_soldierquality_b = True
            Case "01 国名"
                Formtenka5.a.country_name_b = True
        End Select
    End Sub
End Class
