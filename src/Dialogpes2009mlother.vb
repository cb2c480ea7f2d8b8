Public Class Dialogpes2009mlother

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formpes2009.a.writetype.rude = 2
        Formpes2009.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogpes2009mlother_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formpes2009.Enabled = True
    End Sub

    Private Sub Dialogpes2009mlother_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        Select Case Formpes2009.a.language
            Case "Chinese"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
            Case "English"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
        End Select
        Formpes2009.a.modifiedrude = Formpes2009.a.rude
        PropertyGrid1.SelectedObject = Formpes2009.a_rude
        Formpes2009.a.rude_b.substitution_b = False
        Formpes2009.a.rude_b.ml_frequency_b = False
        Formpes2009.a.rude_b.wholetraining_b = False
        Formpes2009.a.rude_b.singletraining_b = False
        Formpes2009.a.rude_b.mldate1_b = False
        Formpes2009.a.rude_b.mldate2_b = False
        Formpes2009.a.rude_b.myteamname_b = False
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case e.ChangedItem.Label
            Case "00 全体训练参数(Wohole Strengthen)" : Formpes2009.a.rude_b.wholetraining_b = True
            Case "01 单项训练参数(Single Strengthen)" : Formpes2009.a.rude_b.singletraining_b = True
            Case "02 周-1?(Week-1?)" : Formpes2009.a.rude_b.mldate1_b = True
            Case "03 周(Week)" : Formpes2009.a.rude_b.mldate2_b = True
            Case "04 本队队名(Name of my club)" : Formpes2009.a.rude_b.myteamname_b = True
            Case "05 转会频率(transfer frequency)" : Formpes2009.a.rude_b.ml_frequency_b = True
        End Select
    End Sub
End Class
