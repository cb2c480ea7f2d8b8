''' <summary>
''' Lets the user edit one user-defined entry: on load it copies the title, address, value and
''' remark strings from Formuser_defined.a.user_modified into four text boxes, and each box writes
''' its edits straight back there while raising its own flag in user_defined_b. OK sets
''' modify_boolean and starts Formuser_defined's Timer1, and closing by any route re-enables
''' Formuser_defined.
''' </summary>
Public Class Dialoguser_defined

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Cancel sets neither this flag nor the timer, but any text already typed has been written
        ' back into user_modified.
        Formuser_defined.a.modify_boolean = True
        Formuser_defined.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Dialoguser_defined_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs for OK, Cancel and the window's own close button alike, so Formuser_defined is
        ' re-enabled however the dialog closes.
        Formuser_defined.Enabled = True
    End Sub

    Private Sub Dialoguser_defined_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBoxtitle.Text = Formuser_defined.a.user_modified.title_str
        TextBoxaddr.Text = Formuser_defined.a.user_modified.addr_str
        TextBoxvalue.Text = Formuser_defined.a.user_modified.value_str
        TextBoxremark.Text = Formuser_defined.a.user_modified.remark_str
        ' Clearing comes after filling the boxes because assigning Text raises TextChanged, which
        ' sets each flag True; a loaded title "abc" sets title_b True, then this line resets it,
        ' so the flags mark only the user's own edits.
        Formuser_defined.a.user_defined_b.title_b = False
        Formuser_defined.a.user_defined_b.addr_b = False
        Formuser_defined.a.user_defined_b.value_b = False
        Formuser_defined.a.user_defined_b.remark_b = False
    End Sub

    Private Sub TextBoxtitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxtitle.TextChanged
        ' Writes through on every keystroke, so user_modified holds the box's current text.
        Formuser_defined.a.user_modified.title_str = TextBoxtitle.Text
        Formuser_defined.a.user_defined_b.title_b = True
    End Sub

    Private Sub TextBoxaddr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxaddr.TextChanged
        Formuser_defined.a.user_modified.addr_str = TextBoxaddr.Text
        Formuser_defined.a.user_defined_b.addr_b = True
    End Sub

    Private Sub TextBoxvalue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxvalue.TextChanged
        Formuser_defined.a.user_modified.value_str = TextBoxvalue.Text
        Formuser_defined.a.user_defined_b.value_b = True
    End Sub

    Private Sub TextBoxremark_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxremark.TextChanged
        Formuser_defined.a.user_modified.remark_str = TextBoxremark.Text
        Formuser_defined.a.user_defined_b.remark_b = True
    End Sub

End Class
