''' <summary>
''' Edits the hold value of one military rank entry and records which of its fields changed. On load
''' the dialog copies the rank at Formnobu11pk.a.userow(0) into modifiedmilitaryrank, fills the
''' combo box with nation and person codes, and clears the three change flags. Property grid edits
''' and combo selections then set those flags. OK sets writetype.militaryrank to 2 and enables the
''' main form's Timer1, and every close re-enables the main form.
''' </summary>
Public Class Dialognobu11pk_militaryrank
    Private flag_propertygrid1 As Boolean

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Formnobu11pk.a.writetype.militaryrank = 2
        Formnobu11pk.Timer1.Enabled = True
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub Dialognobu11pk_militaryrank_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Formnobu11pk.Enabled = True
    End Sub

    Private Sub Dialognobu11pk_militaryrank_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        Formnobu11pk.a.modifiedmilitaryrank = Formnobu11pk.a.militaryrank(Formnobu11pk.a.userow(0))
        Dim i As Short
        ' Nation i gets code i+77, so the 100 nations cover codes 77 to 176.
        For i = 0 To 99
            ComboBoxhold.Items.Add(i + 77 & vbTab & Formnobu11pk.a.nation(i).name)
        Next
        ' Person i gets code i+577, so the 2016 people cover codes 577 to 2592.
        For i = 0 To 2015
            ComboBoxhold.Items.Add(i + 577 & vbTab & Formnobu11pk.a.man(i).fullname)
        Next
        ComboBoxhold.Items.Add(65535)
        PropertyGrid1.SelectedObject = Formnobu11pk.a_militaryrank
        Dim job_place As UInteger = Formnobu11pk.a.modifiedmilitaryrank.hold
        ' This reverses the code mapping. For example, hold 580 shows man(3).fullname, and any
        ' code outside both ranges shows 65535.
        If job_place >= 77 AndAlso job_place <= 176 Then
            ComboBoxhold.Text = Formnobu11pk.a.modifiedmilitaryrank.hold & vbTab & Formnobu11pk.a.nation(Formnobu11pk.a.modifiedmilitaryrank.hold - 77).name
        ElseIf job_place >= 577 AndAlso job_place <= 2592 Then
            ComboBoxhold.Text = Formnobu11pk.a.modifiedmilitaryrank.hold & vbTab & Formnobu11pk.a.man(Formnobu11pk.a.modifiedmilitaryrank.hold - 577).fullname
        Else
            ComboBoxhold.Text = 65535
        End If

        ' The flags are cleared after the combo text is set, so a selection fired while showing
        ' the stored value is not counted as a change.
        Formnobu11pk.a.militaryrank_b.name_b = False
        Formnobu11pk.a.militaryrank_b.rank_b = False
        Formnobu11pk.a.militaryrank_b.hold_b = False
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(s As Object, e As PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' Changes are matched on the grid's display labels, so renaming a label stops that field
        ' from being flagged.
        Select Case e.ChangedItem.Label
            Case "00 等级"
                Formnobu11pk.a.militaryrank_b.rank_b = True
            Case "01 役职"
                Formnobu11pk.a.militaryrank_b.name_b = True
        End Select
    End Sub



    Private Sub ComboBoxhold_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxhold.SelectedIndexChanged
        ' Val reads the leading number before the tab, so "580<tab>name" gives 580 and the 65535
        ' entry gives 65535.
        Formnobu11pk.a.modifiedmilitaryrank.hold = Val(Microsoft.VisualBasic.Left(ComboBoxhold.Text, 8))
        Formnobu11pk.a.militaryrank_b.hold_b = True
    End Sub

End Class
