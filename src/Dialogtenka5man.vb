''' <summary>
''' A modal editor for one entry of Formtenka5.a.man. On load it places the entry at index userow(0)
''' in modifiedman, binds PropertyGrid1 to Formtenka5.a, and fills four combo boxes with
''' "index&lt;Tab&gt;name" lists. It then shows the current values and clears every man_*_b flag.
''' After that, each grid edit or combo selection sets the matching flag, and the combo handlers
''' also write their parsed index into modifiedman. OK stores 2 in writetype.man and enables
''' Timertenka5. Every way of closing the dialog re-enables Formtenka5.
''' </summary>
Public Class Dialogtenka5man
    Dim flag_propertygrid1 As Boolean
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        ' writetype.man is set before Timertenka5 is enabled, so the value is already in place
        ' when the timer first ticks.
        Formtenka5.a.writetype.man = 2
        Formtenka5.Timertenka5.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' FormClosing runs after OK, after Cancel and after a title-bar close, so Formtenka5 is
    ''' enabled again on each of these paths.
    ''' </summary>
    Private Sub Dialogtenka5man_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Formtenka5.Enabled = True
    End Sub
    Private Sub Dialogtenka5man_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        Me.PropertyGrid1.SelectedObject = Formtenka5.a
        ' The grid and the combo handlers below write their edits into modifiedman, not into the
        ' man array directly.
        Formtenka5.a.modifiedman = Formtenka5.a.man(Formtenka5.a.userow(0))
        ' Each item starts with its index, followed by a tab and the name. The
        ' SelectedIndexChanged handlers parse that numeric prefix back out, so the prefix must
        ' stay first. This loop adds indices 0 to 101.
        For i As Int16 = 0 To 101
            Me.ComboBoxbelongtonation.Items.Add(CStr(i) + Chr(9) + Formtenka5.a.nation(i).firstname)
        Next
        ' A bare 255 is added after the named items. The group and city lists get 65535 in the
        ' same place, so a value outside the named range can still be chosen.
        Me.ComboBoxbelongtonation.Items.Add(255)
        For i As Int16 = 0 To 999
            Me.ComboBoxbelongtomangroup.Items.Add(CStr(i) + Chr(9) + Formtenka5.a.mangroup(i).firstname)
        Next
        Me.ComboBoxbelongtomangroup.Items.Add(65535)
        For i As Int16 = 0 To 599
            Me.ComboBoxbelongtocity.Items.Add(CStr(i) + Chr(9) + Formtenka5.a.city(i).name)
            Me.ComboBoxbelongtocity1.Items.Add(CStr(i) + Chr(9) + Formtenka5.a.city(i).name)
        Next
        Me.ComboBoxbelongtocity.Items.Add(65535)
        Me.ComboBoxbelongtocity1.Items.Add(65535)
        ' A value below 102 can be paired with its nation name. Any other value, such as 255, is
        ' shown as the plain number, which matches the appended bare item.
        If Formtenka5.a.modifiedman.belongtonation < 102 Then
            Me.ComboBoxbelongtonation.Text = Formtenka5.a.modifiedman.belongtonation & Chr(9) & Formtenka5.a.nation(Formtenka5.a.modifiedman.belongtonation).firstname
        Else
            Me.ComboBoxbelongtonation.Text = Formtenka5.a.modifiedman.belongtonation
        End If
        ' This follows the nation case: values 0 to 999 are shown with their group name, and
        ' anything else is shown as the number alone.
        If Formtenka5.a.modifiedman.belongtomangroup < 1000 Then
            Me.ComboBoxbelongtomangroup.Text = Formtenka5.a.modifiedman.belongtomangroup & Chr(9) & Formtenka5.a.mangroup(Formtenka5.a.modifiedman.belongtomangroup).firstname
        Else
            Me.ComboBoxbelongtomangroup.Text = Formtenka5.a.modifiedman.belongtomangroup
        End If
        ' Both city boxes use the same bound of 600 because their lists were filled from the same
        ' 0 to 599 loop.
        If Formtenka5.a.modifiedman.belongtocity < 600 Then
            Me.ComboBoxbelongtocity.Text = Formtenka5.a.modifiedman.belongtocity & Chr(9) & Formtenka5.a.city(Formtenka5.a.modifiedman.belongtocity).name
        Else
            Me.ComboBoxbelongtocity.Text = Formtenka5.a.modifiedman.belongtocity
        End If
        If Formtenka5.a.modifiedman.belongtocity1 < 600 Then
            Me.ComboBoxbelongtocity1.Text = Formtenka5.a.modifiedman.belongtocity1 & Chr(9) & Formtenka5.a.city(Formtenka5.a.modifiedman.belongtocity1).name
        Else
            Me.ComboBoxbelongtocity1.Text = Formtenka5.a.modifiedman.belongtocity1
        End If
        ' Setting a combo's Text above can select a matching item, which raises
        ' SelectedIndexChanged and sets a flag. Clearing the flags here, after that step, means
        ' loading marks nothing as changed. Moving this block earlier would leave those flags set.
        Formtenka5.a.man_firstname_b = False
        Formtenka5.a.man_lastname_b = False
        Formtenka5.a.man_belongtonation_b = False
        Formtenka5.a.man_belongtomangroup_b = False
        Formtenka5.a.man_standing_b = False
        Formtenka5.a.man_bloodstate_b = False
        Formtenka5.a.man_belongtocity_b = False
        Formtenka5.a.man_belongtocity1_b = False
        Formtenka5.a.man_wage_b = False
        Formtenka5.a.man_rank_b = False
        Formtenka5.a.man_force_b = False
        Formtenka5.a.man_orders_b = False
        Formtenka5.a.man_intelligence_b = False
        Formtenka5.a.man_politics_b = False
        Formtenka5.a.man_honor_b = False
        Formtenka5.a.man_birthyear_b = False
        Formtenka5.a.man_appearyear_b = False
        Formtenka5.a.man_dieage_b = False
        Formtenka5.a.man_oldage_b = False
        Formtenka5.a.man_quantityofsoldiers_b = False
        Formtenka5.a.man_maxquantityofsoldiers_b = False

    End Sub
    Private Sub ComboBoxbelongtonation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtonation.SelectedIndexChanged
        ' Val reads the leading number from the first five characters. For example, "12<Tab>Name"
        ' gives "12<Tab>Na", and Val returns 12. The bare item "255" returns 255. Five characters
        ' are enough to hold the longest value, 65535.
        Formtenka5.a.modifiedman.belongtonation = Val(Microsoft.VisualBasic.Left(Me.ComboBoxbelongtonation.Text, 5))
        Formtenka5.a.man_belongtonation_b = True
    End Sub
    Private Sub ComboBoxbelongtomangroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtomangroup.SelectedIndexChanged
        ' This is parsed the same way as the nation box. "999<Tab>X" fits in five characters, so
        ' the group index is read whole.
        Formtenka5.a.modifiedman.belongtomangroup = Val(Microsoft.VisualBasic.Left(Me.ComboBoxbelongtomangroup.Text, 5))
        Formtenka5.a.man_belongtomangroup_b = True
    End Sub
    Private Sub ComboBoxbelongtocity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtocity.SelectedIndexChanged
        Formtenka5.a.modifiedman.belongtocity = Val(Microsoft.VisualBasic.Left(Me.ComboBoxbelongtocity.Text, 5))
        Formtenka5.a.man_belongtocity_b = True
    End Sub
    Private Sub ComboBoxbelongtocity1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtocity1.SelectedIndexChanged
        ' The second city box is parsed like the first but sets its own field and flag, so the two
        ' cities are tracked separately.
        Formtenka5.a.modifiedman.belongtocity1 = Val(Microsoft.VisualBasic.Left(Me.ComboBoxbelongtocity1.Text, 5))
        Formtenka5.a.man_belongtocity1_b = True
    End Sub
    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' The match is on the exact label text shown in the grid, including the two-digit prefix.
        ' A label that differs from every string below changes the value but sets no flag.
        Select Case e.ChangedItem.Label
            Case Is = "00 俸禄"
                Formtenka5.a.man_wage_b = True
            Case Is = "01 姓"
                Formtenka5.a.man_firstname_b = True
            Case Is = "02 名"
                Formtenka5.a.man_lastname_b = True
            Case Is = "03 忠"
                Formtenka5.a.man_honor_b = True
            Case Is = "04 评"
                Formtenka5.a.man_rank_b = True
            Case Is = "05 武"
                Formtenka5.a.man_force_b = True
            Case Is = "06 统"
                Formtenka5.a.man_orders_b = True
            Case Is = "07 智"
                Formtenka5.a.man_intelligence_b = True
            Case Is = "08 政"
                Formtenka5.a.man_politics_b = True
            Case Is = "09 出生年份"
                Formtenka5.a.man_birthyear_b = True
            Case Is = "10 登场年份"
                Formtenka5.a.man_appearyear_b = True
            Case Is = "11 寿命"
                Formtenka5.a.man_dieage_b = True
            Case Is = "12 衰老年龄"
                Formtenka5.a.man_oldage_b = True
            Case Is = "13 带兵数量"
                Formtenka5.a.man_quantityofsoldiers_b = True
            Case Is = "14 带兵上限"
                Formtenka5.a.man_maxquantityofsoldiers_b = True
            Case Is = "15 地位"
                Formtenka5.a.man_standing_b = True
            Case Is = "16 与当主的血缘关系"
                Formtenka5.a.man_bloodstate_b = True
        End Select
    End Sub
End Class
