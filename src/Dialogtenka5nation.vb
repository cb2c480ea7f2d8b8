''' <summary>
''' A dialog that edits one nation record held in Formtenka5.a. On load it copies the nation
''' selected by userow(0) into modifiednation, fills the host and main-city pickers, and clears nine
''' NATION_*_b change flags. Picker and property-grid edits then write into that state and set the
''' matching flags. OK sets writetype.nation to 2 and enables Formtenka5.Timertenka5. Any close
''' re-enables Formtenka5.
''' </summary>
Public Class Dialogtenka5nation

    Private flag_propertygrid1 As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The dialog does not write the record itself; it leaves the edits and flags in
        ' Formtenka5.a, sets the write kind to 2 and starts the owner's timer.
        Formtenka5.a.writetype.nation = 2
        Formtenka5.Timertenka5.Enabled = True

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogtenka5nation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs for OK, Cancel and any other close, so the owner form is re-enabled however
        ' the dialog ends.
        Formtenka5.Enabled = True
    End Sub

    Private Sub Dialogtenka5nation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Me.Text = game_choice
        PropertyGrid1.SelectedObject = Formtenka5.a_nation

        Formtenka5.a.modifiednation = Formtenka5.a.nation(Formtenka5.a.userow(0))

        ' Each item is laid out as index, tab, name, so the selection handlers can read the index
        ' back from the leading characters.
        For i = 0 To 2999
            ComboBoxhost.Items.Add(CStr(i) + Chr(9) + Formtenka5.a.man(i).fullname)
        Next
        ' The extra 65535 entry lets a host value outside 0–2999 be picked and shown as a plain
        ' number.
        ComboBoxhost.Items.Add(65535)
        For i = 0 To 599
            ComboBoxmaincity.Items.Add(CStr(i) + Chr(9) + Formtenka5.a.city(i).name)
        Next
        ComboBoxmaincity.Items.Add(65535)
        ' A host of 3000 or more has no man entry to look up, so only the raw number is shown.
        If Formtenka5.a.modifiednation.host < 3000 Then
            ComboBoxhost.Text = Formtenka5.a.modifiednation.host & Chr(9) & Formtenka5.a.man(Formtenka5.a.modifiednation.host).fullname
        Else
            ComboBoxhost.Text = Formtenka5.a.modifiednation.host
        End If
        If Formtenka5.a.modifiednation.maincity < 600 Then
            ComboBoxmaincity.Text = Formtenka5.a.modifiednation.maincity & Chr(9) & Formtenka5.a.city(Formtenka5.a.modifiednation.maincity).name
        Else
            ComboBoxmaincity.Text = Formtenka5.a.modifiednation.maincity
        End If

        ' These flags are cleared after the combo texts are set, because setting Text can select a
        ' matching item and raise SelectedIndexChanged, which would leave host or maincity marked
        ' as edited.
        Formtenka5.a.NATION_firstname_b = False
        Formtenka5.a.NATION_host_b = False
        Formtenka5.a.NATION_maincity_b = False
        Formtenka5.a.NATION_standing_b = False
        Formtenka5.a.NATION_officialtitle_b = False
        Formtenka5.a.NATION_militaryrank_b = False
        Formtenka5.a.NATION_money_b = False
        Formtenka5.a.NATION_cachet_b = False
        Formtenka5.a.NATION_cp_b = False

    End Sub

    Private Sub ComboBoxhost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxhost.SelectedIndexChanged
        ' Five characters cover up to four digits plus the tab; for example, "2999" followed by a
        ' tab gives Val = 2999.
        Formtenka5.a.modifiednation.host = Val(Microsoft.VisualBasic.Left(ComboBoxhost.Text, 5))
        Formtenka5.a.NATION_host_b = True
    End Sub

    Private Sub ComboBoxmaincity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxmaincity.SelectedIndexChanged
        Formtenka5.a.modifiednation.maincity = Val(Microsoft.VisualBasic.Left(ComboBoxmaincity.Text, 5))
        Formtenka5.a.NATION_maincity_b = True
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Dim selectRowLabel As String = e.ChangedItem.Label
        ' Only these five labels set a flag; any other changed row leaves every flag as it was.
        Select Case selectRowLabel
            Case "00 威信"
                Formtenka5.a.NATION_cachet_b = True
            Case "01 势力名"
                Formtenka5.a.NATION_firstname_b = True
            Case "02 资金"
                Formtenka5.a.NATION_money_b = True
            Case "03 地位"
                Formtenka5.a.NATION_standing_b = True
            Case "04 CP"
                Formtenka5.a.NATION_cp_b = True
        End Select
    End Sub
End Class
