Public Class Dialognobu11pk_treasure

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Formnobu11pk.a.writetype.treasure = 2
        Formnobu11pk.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Dialognobu11pk_treasure_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formnobu11pk.Enabled = True
    End Sub
    Private Sub Dialognobu11pk_treasure_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim i As Short
        Dim num2 As UInt32
        Me.Text = game_choice
        Formnobu11pk.a.modifiedtreasure = Formnobu11pk.a.treasure(Formnobu11pk.a.userow(0))
        For i = 0 To 99
            ComboBoxhold.Items.Add(CStr(i + 77) & Chr(9) & Formnobu11pk.a.nation(i).name)
        Next
        For i = 0 To 2015
            ComboBoxhold.Items.Add(CStr(i + 577) & Chr(9) & Formnobu11pk.a.man(i).fullname)
        Next
        ComboBoxhold.Items.Add(65535)

        PropertyGrid1.SelectedObject = Formnobu11pk.a_treasure

        num2 = Formnobu11pk.a.modifiedtreasure.hold
        If num2 >= 77 And num2 <= 176 Then
            ComboBoxhold.Text = CStr(num2) & Chr(9) & Formnobu11pk.a.nation(num2 - 77).name
        ElseIf num2 >= 577 And num2 <= 2592 Then
            ComboBoxhold.Text = CStr(num2) & Chr(9) & Formnobu11pk.a.man(num2 - 577).fullname
        Else
            ComboBoxhold.Text = 65535
        End If

        ' Cleared after the holder text is set, which can raise SelectedIndexChanged.
        Formnobu11pk.a.treasure_b.name_b = False
        Formnobu11pk.a.treasure_b.kind_b = False
        Formnobu11pk.a.treasure_b.rank_b = False
        Formnobu11pk.a.treasure_b.picture_b = False
        Formnobu11pk.a.treasure_b.fromarea_b = False
        Formnobu11pk.a.treasure_b.appear_b = False
        Formnobu11pk.a.treasure_b.hold_b = False
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case e.ChangedItem.Label
            Case "00 种类"
                Formnobu11pk.a.treasure_b.kind_b = True
            Case "01 家宝"
                Formnobu11pk.a.treasure_b.name_b = True
            Case "02 等级"
                Formnobu11pk.a.treasure_b.rank_b = True
            Case "03 图像代号"
                Formnobu11pk.a.treasure_b.picture_b = True
            Case "04 产地"
                Formnobu11pk.a.treasure_b.fromarea_b = True
            Case "05 是否登场"
                Formnobu11pk.a.treasure_b.appear_b = True
        End Select
    End Sub

    Private Sub ComboBoxhold_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxhold.SelectedIndexChanged
        Formnobu11pk.a.modifiedtreasure.hold = CUInt(Val(Microsoft.VisualBasic.Left(ComboBoxhold.Text, 8)))
        Formnobu11pk.a.treasure_b.hold_b = True
    End Sub
End Class
