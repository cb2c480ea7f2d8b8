Public Class Dialogpes2009teamname

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formpes2009.a.savetype.teamname = 2
        Formpes2009.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogpes2009teamname_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formpes2009.Enabled = True
    End Sub

    Private Sub Dialogpes2009teamname_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        Select Case Formpes2009.a.language
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
        End Select
        Formpes2009.a.modifiedteam = Formpes2009.a.team(Formpes2009.a.userow1(0))
        PropertyGrid1.SelectedObject = Formpes2009.a_teamname
        Formpes2009.a.team_b.name_b = False
        Formpes2009.a.team_b.name0_b = False
        Formpes2009.a.team_b.abbreviate_b = False
        Formpes2009.a.team_b.abbreviate0_b = False
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case e.ChangedItem.Label
            Case "00 队名(Name Of Team)" : Formpes2009.a.team_b.name_b = True
            Case "01 队名0(Name0 Of Team)" : Formpes2009.a.team_b.name0_b = True
            Case "02 缩写(Abbreviate)" : Formpes2009.a.team_b.abbreviate_b = True
            Case "03 缩写0(Abbreviate0)" : Formpes2009.a.team_b.abbreviate0_b = True
        End Select
    End Sub
End Class
