''' <summary>
''' Edits one official title in a dialog. On load it takes the title at userow(0) into
''' modifiedofficialtitle, fills the holder list with nations and people, shows the current holder
''' and clears three change flags. Grid edits and holder picks then set those flags. OK sets the
''' write type to 2 and enables the main form's timer, and every close re-enables the main form.
''' </summary>
Public Class Dialognobu11pk_officialtitle
    Dim flag_propertygrid1 As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only OK sets the write type and enables the timer; Cancel leaves both alone.
        Formnobu11pk.a.writetype.officialtitle = 2
        Formnobu11pk.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Dialognobu11pk_officialtitle_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, OK or Cancel.
        Formnobu11pk.Enabled = True
    End Sub
    Private Sub Dialognobu11pk_officialtitle_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim i As Short
        Dim num1 As Short
        Dim num2 As UInt32
        Me.Text = game_choice
        Formnobu11pk.a.modifiedofficialtitle = Formnobu11pk.a.officialtitle(Formnobu11pk.a.userow(0))
        ' Each entry is "code<Tab>name". Nations take codes 77-176 (i+77), people take 577-2592
        ' (num1+577), and 65535 stands alone.
        For i = 0 To 99
            ComboBoxhold.Items.Add(CStr(i + 77) & Chr(9) & Formnobu11pk.a.nation(i).name)
        Next
        For num1 = 0 To 2015
            ComboBoxhold.Items.Add(CStr(num1 + 577) & Chr(9) & Formnobu11pk.a.man(num1).fullname)
        Next
        ComboBoxhold.Items.Add(65535)

        PropertyGrid1.SelectedObject = Formnobu11pk.a_officialtitle

        num2 = Formnobu11pk.a.modifiedofficialtitle.hold
        ' The same ranges map the stored holder back to its entry: hold 80 shows nation(3), hold
        ' 600 shows man(23), and anything else shows 65535.
        If num2 >= 77 And num2 <= 176 Then
            ComboBoxhold.Text = CStr(Formnobu11pk.a.modifiedofficialtitle.hold) & Chr(9) & Formnobu11pk.a.nation(Formnobu11pk.a.modifiedofficialtitle.hold - 77).name
        ElseIf num2 >= 577 And num2 <= 2592 Then
            ComboBoxhold.Text = CStr(Formnobu11pk.a.modifiedofficialtitle.hold) & Chr(9) & Formnobu11pk.a.man(Formnobu11pk.a.modifiedofficialtitle.hold - 577).fullname
        Else
            ComboBoxhold.Text = 65535
        End If

        ' Flags are cleared after the combo text is set, so a selection event raised while loading
        ' does not leave hold_b set.
        Formnobu11pk.a.officialtitle_b.name_b = False
        Formnobu11pk.a.officialtitle_b.rank_b = False
        Formnobu11pk.a.officialtitle_b.hold_b = False
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Dim lab As String
        lab = e.ChangedItem.Label
        ' Labels are matched literally, so renaming a grid property stops its flag from being set.
        If lab = "00 等级" Then
            Formnobu11pk.a.officialtitle_b.rank_b = True
        ElseIf lab = "01 官位" Then
            Formnobu11pk.a.officialtitle_b.name_b = True
        End If
    End Sub

    Private Sub ComboBoxhold_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxhold.SelectedIndexChanged
        ' Val reads the leading number and stops at the tab, so "600<Tab>name" gives 600.
        Formnobu11pk.a.modifiedofficialtitle.hold = CUInt(Val(Microsoft.VisualBasic.Left(ComboBoxhold.Text, 8)))
        Formnobu11pk.a.officialtitle_b.hold_b = True
    End Sub
End Class
