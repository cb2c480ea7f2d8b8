''' <summary>
''' Edits one group record in a dialog. On load it takes the record for the first selected row into
''' Formtenka5.a.modifiedmangroup, fills three combo boxes with numbered name lists, shows the
''' record's current values and clears five change flags. Combo selections and property grid edits
''' then write into that record and raise the matching flag. OK sets writetype.mangroup to 2 and
''' enables Formtenka5's timer, Cancel only closes, and every close re-enables Formtenka5.
''' </summary>
Public Class Dialogtenka5mangroup
    Dim flag_propertygrid1 As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The write type is set before the timer is enabled, so it is already in place when the
        ' timer next ticks.
        Formtenka5.a.writetype.mangroup = 2
        Formtenka5.Timertenka5.Enabled = True　　　　　　　　　　　　　'写回定电器
        Me.DialogResult = System.Windows.Forms.DialogResult.OK 'ここではなくてもよい
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel 'ここではなくてもよい
        Me.Close()
    End Sub

    Private Sub Dialogtenka5mangroup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close path, including OK, Cancel and the title bar button.
        Formtenka5.Enabled = True
    End Sub

    Private Sub Dialogtenka5mangroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim s As Short
        Dim s1 As Short
        Dim s2 As Short
        Text = Modulecommon.game_choice
        PropertyGrid1.SelectedObject = Formtenka5.a_mangroup
        ' Uses only the first entry of userow.
        Formtenka5.a.modifiedmangroup = Formtenka5.a.mangroup(Formtenka5.a.userow(0))
        For s = 0 To 2999
            ' Each item is "index<TAB>name", so the handlers below can recover the index from the
            ' text, e.g. "42<TAB>Kai" yields 42.
            ComboBoxhost.Items.Add(CStr(s) & vbTab & Formtenka5.a.man(s).fullname)
        Next s
        ' This extra item lets the user choose 65535 for host; selecting it stores 65535.
        ComboBoxhost.Items.Add(65535)
        For s1 = 0 To 599
            ComboBoxmaincity.Items.Add(CStr(s1) & vbTab & Formtenka5.a.city(s1).name)
        Next s1
        ComboBoxmaincity.Items.Add(65535)
        For s2 = 0 To 101
            ComboBoxbelongtonation.Items.Add(CStr(s2) & vbTab & Formtenka5.a.nation(s2).firstname)
        Next s2
        ComboBoxbelongtonation.Items.Add(255)
        ' Any value of 3000 or more cannot index man, so it is shown as 65535 whatever its actual
        ' value.
        If Formtenka5.a.modifiedmangroup.host < 3000 Then
            ComboBoxhost.Text = CStr(Formtenka5.a.modifiedmangroup.host) & vbTab & Formtenka5.a.man(Formtenka5.a.modifiedmangroup.host).fullname
        Else
            ComboBoxhost.Text = CStr(65535)
        End If
        If Formtenka5.a.modifiedmangroup.maincity < 600 Then
            ComboBoxmaincity.Text = CStr(Formtenka5.a.modifiedmangroup.maincity) & vbTab & Formtenka5.a.city(Formtenka5.a.modifiedmangroup.maincity).name
        Else
            ComboBoxmaincity.Text = CStr(65535)
        End If
        If Formtenka5.a.modifiedmangroup.belongtonation < 102 Then
            ComboBoxbelongtonation.Text = CStr(Formtenka5.a.modifiedmangroup.belongtonation) & vbTab & Formtenka5.a.nation(Formtenka5.a.modifiedmangroup.belongtonation).firstname
        Else
            ComboBoxbelongtonation.Text = CStr(255)
        End If
        ' Flags are cleared after the combo texts are set, because setting Text to a matching item
        ' can raise SelectedIndexChanged and set a flag during load.
        Formtenka5.a.mangroup_standing_b = False
        Formtenka5.a.mangroup_firstname_b = False
        Formtenka5.a.mangroup_host_b = False
        Formtenka5.a.mangroup_maincity_b = False
        Formtenka5.a.mangroup_belongtonation_b = False
    End Sub

    Private Sub ComboBoxhost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxhost.SelectedIndexChanged
        ' Val reads the leading digits of the first five characters, so "2999<TAB>..." gives 2999
        ' and "65535" gives 65535.
        Formtenka5.a.modifiedmangroup.host = Val(Microsoft.VisualBasic.Left(ComboBoxhost.Text, 5))
        Formtenka5.a.mangroup_host_b = True
    End Sub

    Private Sub ComboBoxmaincity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxmaincity.SelectedIndexChanged
        Formtenka5.a.modifiedmangroup.maincity = Val(Microsoft.VisualBasic.Left(ComboBoxmaincity.Text, 5))
        Formtenka5.a.mangroup_maincity_b = True
    End Sub

    Private Sub ComboBoxbelongtonation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtonation.SelectedIndexChanged
        Formtenka5.a.modifiedmangroup.belongtonation = Val(Microsoft.VisualBasic.Left(ComboBoxbelongtonation.Text, 5))
        Formtenka5.a.mangroup_belongtonation_b = True
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Dim changeditem As String
        changeditem = e.ChangedItem.Label
        ' Matches on the grid's display label, so a changed label stops its flag being set; other
        ' labels set no flag.
        Select Case changeditem
            Case "00 地位"
                Formtenka5.a.mangroup_standing_b = True
            Case "01 豪族名"
                Formtenka5.a.mangroup_firstname_b = True
        End Select
    End Sub
End Class
