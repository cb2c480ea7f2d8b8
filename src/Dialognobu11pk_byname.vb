''' <summary>
''' A dialog that edits the byname of the entry at userow(0). Load copies that entry into
''' modifiedbyname, shows it and clears byname_b. Each edit stores at most 8 characters and sets
''' byname_b. OK sets writetype.byname to 2 and starts Formnobu11pk's Timer1. Every close re-enables
''' Formnobu11pk.
''' </summary>
Public Class Dialognobu11pk_byname

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Formnobu11pk.a.writetype.byname = 2
        Formnobu11pk.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialognobu11pk_byname_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formnobu11pk.Enabled = True
    End Sub

    Private Sub Dialognobu11pk_byname_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.Text = Modulecommon.game_choice

        Formnobu11pk.a.modifiedbyname = Formnobu11pk.a.byname(Formnobu11pk.a.userow(0))

        TextBoxbyname.Text = Formnobu11pk.a.modifiedbyname.byname

        ' Filling the text box above can raise TextChanged, which sets this flag, so it is cleared
        ' afterwards.
        Formnobu11pk.a.byname_b = False

    End Sub

    Private Sub TextBoxbyname_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxbyname.TextChanged

        ' Left keeps at most 8 characters, so "ABCDEFGHIJ" is stored as "ABCDEFGH".
        Formnobu11pk.a.modifiedbyname.byname = Microsoft.VisualBasic.Left(TextBoxbyname.Text, 8)

        Formnobu11pk.a.byname_b = True

    End Sub
End Class
