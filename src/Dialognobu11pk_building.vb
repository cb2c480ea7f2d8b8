Public Class Dialognobu11pk_building

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Formnobu11pk.a.writetype.building = 2
        Formnobu11pk.Timer1.Enabled = True
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialognobu11pk_building_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Formnobu11pk.Enabled = True
    End Sub

    Private Sub Dialognobu11pk_building_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        Formnobu11pk.a.modifiedbuilding = Formnobu11pk.a.building(Formnobu11pk.a.userow(0))
        PropertyGrid1.SelectedObject = Formnobu11pk.a_building
        Formnobu11pk.a.building_b.name_b = False
        Formnobu11pk.a.building_b.build_b = False
        Formnobu11pk.a.building_b.solidity_b = False
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(s As Object, e As PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case e.ChangedItem.Label
            Case "00 生产"
                Formnobu11pk.a.building_b.build_b = True
            Case "01 建筑"
                Formnobu11pk.a.building_b.name_b = True
            Case "02 耐久"
                Formnobu11pk.a.building_b.solidity_b = True
        End Select
    End Sub

End Class
