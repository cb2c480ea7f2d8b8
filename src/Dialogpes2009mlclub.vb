Public Class Dialogpes2009mlclub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formpes2009.a.writetype.mlclub = 2
        Formpes2009.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogpes2009mlclub_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formpes2009.Enabled = True
    End Sub

    Private Sub Dialogpes2009mlclub_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        Select Case Formpes2009.a.language
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
        End Select
        Formpes2009.a.modifiedmlclub = Formpes2009.a.mlclub(Formpes2009.a.userow(0))
        PropertyGrid1.SelectedObject = Formpes2009.a_mlclub
        Formpes2009.a.mlclub_b.mlmoney_b = False
        Formpes2009.a.mlclub_b.transfer_b = False
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case e.ChangedItem.Label
            Case "00 资金(P)" : Formpes2009.a.mlclub_b.mlmoney_b = True
            Case "01 转会限额(Transfer)" : Formpes2009.a.mlclub_b.transfer_b = True
        End Select
    End Sub
End Class
