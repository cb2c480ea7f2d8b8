''' <summary>
''' Edits the money and transfer balance of the club at Formpes.a.userow(0). On load the dialog sets
''' its labels by language, fills both boxes from that club and clears the two changed flags. Each
''' edit writes the parsed value into Formpes.a.modifiedclub and sets its flag. Only OK sets the
''' club write type and starts Formpes.Timerpes.
''' </summary>
Public Class Dialogclub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Formpes.a.writetype.club = 2

        '是否需要写修改
        Formpes.Timerpes.Enabled = True

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()



    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Dialogclub_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on OK, Cancel and the close box alike, so the main form is always re-enabled.
        Formpes.Enabled = True
    End Sub

    Private Sub Dialogclub_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        '语言
        Select Case Formpes.a.language
            Case "Chinese"
                Labelmlmoney.Text = "资金"
                Labeltransfer.Text = "转会余额"
                OK_Button.Text = "确定"
                Cancel_Button.Text = "取消"
            Case "English"
                Labelmlmoney.Text = "Money"
                Labeltransfer.Text = "Transfer"
                OK_Button.Text = "Ok"
                Cancel_Button.Text = "Cancel"
        End Select
        '提示
        ToolTip1.SetToolTip(TextBoxtransfer, "0-255")

        '选项
        TextBoxmlmoney.Text = Formpes.a.club(Formpes.a.userow(0)).mlmoney
        TextBoxtransfer.Text = Formpes.a.club(Formpes.a.userow(0)).numberoftransfer

        ' Filling the boxes above fires their TextChanged handlers, so the flags are cleared only
        ' after that.
        Formpes.a.club_mlmoney_b = False
        Formpes.a.club_transfer_b = False
    End Sub

    Private Sub TextBoxmlmoney_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxmlmoney.TextChanged

        ' Val reads the leading number, so "12abc" gives 12 and an empty box gives 0.
        Formpes.a.modifiedclub.mlmoney = Val(TextBoxmlmoney.Text)
        Formpes.a.club_mlmoney_b = True

    End Sub

    Private Sub TextBoxtransfer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxtransfer.TextChanged

        Formpes.a.modifiedclub.numberoftransfer = Val(TextBoxtransfer.Text)
        Formpes.a.club_transfer_b = True

    End Sub
End Class
