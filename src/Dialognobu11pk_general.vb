''' <summary>
''' Lets the user edit a set of general values (current year and season, five nation codes and two
''' more seasons) held in Formnobu11pk.a, staging them in a.modifiedgeneral rather than a.general.
''' Load copies a.general into modifiedgeneral, fills the controls, then clears the nine general_b
''' flags. Each later TextChanged or SelectedIndexChanged handler writes its field into
''' modifiedgeneral and sets its flag, so the flags record which fields the user touched. OK sets
''' writetype.general to 2 and starts the main form's Timer1 so the main form can act on the staged
''' values, while Cancel does neither; closing by any route re-enables the main form.
''' </summary>
Public Class Dialognobu11pk_general

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' The value 2 in writetype.general and the enabled timer are the only signals passed back
        ' here; the edited values already sit in modifiedgeneral, put there by the change
        ' handlers.
        Formnobu11pk.a.writetype.general = 2
        Formnobu11pk.Timer1.Enabled = True

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' Whatever the handlers already wrote to modifiedgeneral and general_b stays in place;
        ' only the write request and timer start are skipped.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialognobu11pk_general_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs for OK, Cancel and closing from the title bar alike, so the main form is re-enabled
        ' on every route out of the dialog.
        Formnobu11pk.Enabled = True

    End Sub

    Private Sub Dialognobu11pk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim chushihua_4u As UInteger
        Dim chushihua_2u As UInteger
        Dim chushihua_b As UInteger
        Dim chushihua_19u As UInteger
        Dim chushihua_c As UInteger


        Me.Text = game_choice


        Formnobu11pk.a.modifiedgeneral = Formnobu11pk.a.general

        ' Each list holds codes 77 to 176 at indexes 0 to 99, the text being the code, a tab, then
        ' the nation name, so index i corresponds to code i + 77.
        For i = 0 To 99
            ComboBoxnownation.Items.Add(CStr(i + 77) + Chr(9) + Formnobu11pk.a.nation(i).name)
            ComboBoxcontrolnation.Items.Add(CStr(i + 77) + Chr(9) + Formnobu11pk.a.nation(i).name)
            ComboBoxchaodination.Items.Add(CStr(i + 77) + Chr(9) + Formnobu11pk.a.nation(i).name)
            ComboBoxfodination.Items.Add(CStr(i + 77) + Chr(9) + Formnobu11pk.a.nation(i).name)
            ComboBoxjiangjunnation.Items.Add(CStr(i + 77) + Chr(9) + Formnobu11pk.a.nation(i).name)

        Next
        ' Index 100 is a plain 65535 entry, selected for any stored code outside the listed range.
        ComboBoxnownation.Items.Add(65535)
        ComboBoxcontrolnation.Items.Add(65535)
        ComboBoxchaodination.Items.Add(65535)
        ComboBoxfodination.Items.Add(65535)
        ComboBoxjiangjunnation.Items.Add(65535)

        ' Setting these texts fires the TextChanged handlers, which write the same values back and
        ' set their flags; the flags are cleared at the end of Load for that reason.
        TextBoxnowyear.Text = CStr(Formnobu11pk.a.modifiedgeneral.nowyear)
        TextBoxnowseason.Text = CStr(Formnobu11pk.a.modifiedgeneral.nowseason)
        TextBoxchaodiseason.Text = CStr(Formnobu11pk.a.modifiedgeneral.chaodiseason)
        TextBoxfodiseason.Text = CStr(Formnobu11pk.a.modifiedgeneral.fodiseason)


        ' Example: a stored 80 selects index 3, the "80" entry, while 177 or any value below 77
        ' selects index 100, the 65535 entry.
        chushihua_4u = Formnobu11pk.a.modifiedgeneral.nownation
        If (chushihua_4u >= 77) And (chushihua_4u <= 177) Then
            ComboBoxnownation.SelectedIndex = CInt(Formnobu11pk.a.modifiedgeneral.nownation - 77)
        Else
            ComboBoxnownation.SelectedIndex = 100
        End If

        chushihua_2u = Formnobu11pk.a.modifiedgeneral.controlnation
        If (chushihua_2u >= 77) And (chushihua_2u <= 177) Then
            ComboBoxcontrolnation.SelectedIndex = CInt(Formnobu11pk.a.modifiedgeneral.controlnation - 77)
        Else
            ComboBoxcontrolnation.SelectedIndex = 100
        End If
        chushihua_b = Formnobu11pk.a.modifiedgeneral.chaodination
        If (chushihua_b >= 77) And (chushihua_b <= 177) Then
            ComboBoxchaodination.SelectedIndex = CInt(Formnobu11pk.a.modifiedgeneral.chaodination - 77)
        Else
            ComboBoxchaodination.SelectedIndex = 100
        End If
        chushihua_19u = Formnobu11pk.a.modifiedgeneral.fodination
        If (chushihua_19u >= 77) And (chushihua_19u <= 177) Then
            ComboBoxfodination.SelectedIndex = CInt(Formnobu11pk.a.modifiedgeneral.fodination - 77)
        Else
            ComboBoxfodination.SelectedIndex = 100
        End If
        chushihua_c = Formnobu11pk.a.modifiedgeneral.jiangjunnation
        If (chushihua_c >= 77) And (chushihua_c <= 177) Then
            ComboBoxjiangjunnation.SelectedIndex = CInt(Formnobu11pk.a.modifiedgeneral.jiangjunnation - 77)
        Else
            ComboBoxjiangjunnation.SelectedIndex = 100
        End If
        ' Must stay after every Text and SelectedIndex assignment above, because those fire the
        ' change handlers and would otherwise leave every flag True before the user has edited
        ' anything.
        Formnobu11pk.a.general_b.nowyear_b = False
        Formnobu11pk.a.general_b.nowseason_b = False
        Formnobu11pk.a.general_b.nownation_b = False
        Formnobu11pk.a.general_b.controlnation_b = False
        Formnobu11pk.a.general_b.jiangjunnation_b = False
        Formnobu11pk.a.general_b.chaodination_b = False
        Formnobu11pk.a.general_b.chaodiseason_b = False
        Formnobu11pk.a.general_b.fodination_b = False
        Formnobu11pk.a.general_b.fodiseason_b = False

    End Sub

    Private Sub TextBoxnowyear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxnowyear.TextChanged

        ' Empty or non-numeric text makes Val return 0, so clearing the box stores 0 and still
        ' marks the field as changed.
        Formnobu11pk.a.modifiedgeneral.nowyear = ValToUInt(TextBoxnowyear.Text, Formnobu11pk.a.modifiedgeneral.nowyear)
        Formnobu11pk.a.general_b.nowyear_b = True

    End Sub

    Private Sub TextBoxnowseason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxnowseason.TextChanged
        Formnobu11pk.a.modifiedgeneral.nowseason = ValToUInt(TextBoxnowseason.Text, Formnobu11pk.a.modifiedgeneral.nowseason)
        Formnobu11pk.a.general_b.nowseason_b = True

    End Sub

    Private Sub TextBoxchaodiseason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxchaodiseason.TextChanged
        Formnobu11pk.a.modifiedgeneral.chaodiseason = ValToUInt(TextBoxchaodiseason.Text, Formnobu11pk.a.modifiedgeneral.chaodiseason)
        Formnobu11pk.a.general_b.chaodiseason_b = True

    End Sub

    Private Sub TextBoxfodiseason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxfodiseason.TextChanged
        Formnobu11pk.a.modifiedgeneral.fodiseason = ValToUInt(TextBoxfodiseason.Text, Formnobu11pk.a.modifiedgeneral.fodiseason)
        Formnobu11pk.a.general_b.fodiseason_b = True

    End Sub

    ' Returns the text's value as UInteger, or the current value when it does not fit.
    Private Shared Function ValToUInt(ByVal s As String, ByVal current As UInteger) As UInteger
        ' Val reads the leading number and ignores what follows, so "12ab" gives 12; CUInt rounds
        ' fractions to the nearest integer with ties going to even, so 2.5 gives 2 and 3.5 gives
        ' 4.
        Dim v As Double = Val(s)
        If v < 0 OrElse v > UInteger.MaxValue Then Return current
        Return CUInt(v)
    End Function

    Private Sub ComboBoxnownation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxnownation.SelectedIndexChanged
        ' Left takes at most eight characters and Val reads the code at their start, so an "80",
        ' tab, name item yields 80 and the last item yields 65535; the nation name itself is not
        ' stored.
        Formnobu11pk.a.modifiedgeneral.nownation = CUInt(Val(Microsoft.VisualBasic.Left(ComboBoxnownation.Text, 8)))
        Formnobu11pk.a.general_b.nownation_b = True

    End Sub

    Private Sub ComboBoxcontrolnation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxcontrolnation.SelectedIndexChanged
        Formnobu11pk.a.modifiedgeneral.controlnation = CUInt(Val(Microsoft.VisualBasic.Left(ComboBoxcontrolnation.Text, 8)))
        Formnobu11pk.a.general_b.controlnation_b = True
    End Sub

    Private Sub ComboBoxchaodination_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxchaodination.SelectedIndexChanged
        Formnobu11pk.a.modifiedgeneral.chaodination = CUInt(Val(Microsoft.VisualBasic.Left(ComboBoxchaodination.Text, 8)))
        Formnobu11pk.a.general_b.chaodination_b = True
    End Sub

    Private Sub ComboBoxfodination_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxfodination.SelectedIndexChanged
        Formnobu11pk.a.modifiedgeneral.fodination = CUInt(Val(Microsoft.VisualBasic.Left(ComboBoxfodination.Text, 8)))
        Formnobu11pk.a.general_b.fodination_b = True
    End Sub

    Private Sub ComboBoxjiangjunnation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxjiangjunnation.SelectedIndexChanged
        Formnobu11pk.a.modifiedgeneral.jiangjunnation = CUInt(Val(Microsoft.VisualBasic.Left(ComboBoxjiangjunnation.Text, 8)))
        Formnobu11pk.a.general_b.jiangjunnation_b = True
    End Sub
End Class
