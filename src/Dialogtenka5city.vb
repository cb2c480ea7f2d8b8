''' <summary>
''' A dialog that edits one city record held by Formtenka5.a. On load it takes the city at index
''' userow(0) as modifiedcity, fills four pickers with "index&lt;Tab&gt;name" entries plus one bare
''' out-of-range value, and fills the sea picker with 0 to 255. Picker changes write the chosen
''' number into modifiedcity, and both picker changes and PropertyGrid edits raise a matching
''' per-field *_b flag. Load clears every flag last, so a flag marks only a field the user touched
''' afterwards. OK records write type 2 and enables Timertenka5 on the owner form, while any way of
''' closing re-enables that form.
''' </summary>
Public Class Dialogtenka5city
    Private flag_propertygrid1 As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' OK leaves the edits in modifiedcity and the raised flags, then records write type 2 and
        ' starts the owner's timer. Cancel skips both steps but does not undo edits or flags
        ' already made.
        Formtenka5.a.writetype.city = 2
        Formtenka5.Timertenka5.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialogtenka5city_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs for OK, Cancel and the window's close box alike, so the owner form is
        ' re-enabled however the dialog ends.
        Formtenka5.Enabled = True
    End Sub

    Private Sub Dialogtenka5city_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = game_choice
        ' The grid edits Formtenka5.a_city directly. Its change handler below only raises flags
        ' and copies nothing into modifiedcity.
        PropertyGrid1.SelectedObject = Formtenka5.a_city

        ' The pickers show modifiedcity, and their handlers write into it. It comes from the city
        ' at the first selected row index.
        Formtenka5.a.modifiedcity = Formtenka5.a.city(Formtenka5.a.userow(0))

        Dim i, j, k, l As Short
        ' Each entry is the index, a tab, then the name, for indexes 0–64. That range matches the
        ' "< 65" test used when the current value is shown.
        For i = 0 To 64
            ComboBoxbelongtocountry.Items.Add(i & vbTab & Formtenka5.a.country(i).name)
        Next
        ' The bare 255 follows the named entries, so a value outside the table can still be picked
        ' and shown.
        ComboBoxbelongtocountry.Items.Add(255)

        For j = 0 To 101
            ComboBoxbelongtonation.Items.Add(j & vbTab & Formtenka5.a.nation(j).firstname)
        Next
        ComboBoxbelongtonation.Items.Add(255)

        For k = 0 To 999
            ComboBoxbelongtomangroup.Items.Add(k & vbTab & Formtenka5.a.mangroup(k).firstname)
        Next
        ' The man-group and host pickers end with 65535 instead, because their indexes go past
        ' 255.
        ComboBoxbelongtomangroup.Items.Add(65535)

        For l = 0 To 2999
            ComboBoxhost.Items.Add(l & vbTab & Formtenka5.a.man(l).fullname)
        Next
        ComboBoxhost.Items.Add(65535)

        ' 水域 is one byte in memory.
        For m As Short = 0 To 255
            ComboBoxsea.Items.Add(m)
        Next

        ' A value inside the table is shown as index, tab and name, e.g. 3 gives "3<Tab>" plus
        ' country 3's name. Any other value, such as 255, is shown as the bare number, matching
        ' the extra item.
        If Formtenka5.a.modifiedcity.belongtocountry < 65 Then
            ComboBoxbelongtocountry.Text = Formtenka5.a.modifiedcity.belongtocountry & vbTab & Formtenka5.a.country(Formtenka5.a.modifiedcity.belongtocountry).name
        Else
            ComboBoxbelongtocountry.Text = Formtenka5.a.modifiedcity.belongtocountry
        End If

        If Formtenka5.a.modifiedcity.belongtonation < 102 Then
            ComboBoxbelongtonation.Text = Formtenka5.a.modifiedcity.belongtonation & vbTab & Formtenka5.a.nation(Formtenka5.a.modifiedcity.belongtonation).firstname
        Else
            ComboBoxbelongtonation.Text = Formtenka5.a.modifiedcity.belongtonation
        End If

        If Formtenka5.a.modifiedcity.belongtomangroup < 1000 Then
            ComboBoxbelongtomangroup.Text = Formtenka5.a.modifiedcity.belongtomangroup & vbTab & Formtenka5.a.mangroup(Formtenka5.a.modifiedcity.belongtomangroup).firstname
        Else
            ComboBoxbelongtomangroup.Text = Formtenka5.a.modifiedcity.belongtomangroup
        End If

        If Formtenka5.a.modifiedcity.host < 3000 Then
            ComboBoxhost.Text = Formtenka5.a.modifiedcity.host & vbTab & Formtenka5.a.man(Formtenka5.a.modifiedcity.host).fullname
        Else
            ComboBoxhost.Text = Formtenka5.a.modifiedcity.host
        End If
        ComboBoxsea.Text = Formtenka5.a.modifiedcity.sea

        ' These resets must come after the Text assignments above. Setting Text to a listed item
        ' selects it and raises SelectedIndexChanged, which would otherwise flag five fields
        ' nobody changed.
        Formtenka5.a.city_name_b = False
        Formtenka5.a.city_belongtocountry_b = False
        Formtenka5.a.city_nature_b = False
        Formtenka5.a.city_defence_b = False
        Formtenka5.a.city_maxdefence_b = False
        Formtenka5.a.city_belongtonation_b = False
        Formtenka5.a.city_belongtomangroup_b = False
        Formtenka5.a.city_host_b = False
        Formtenka5.a.city_food_b = False
        Formtenka5.a.city_field_b = False
        Formtenka5.a.city_maxfield_b = False
        Formtenka5.a.city_unusefield_b = False
        Formtenka5.a.city_shop_b = False
        Formtenka5.a.city_maxshop_b = False
        Formtenka5.a.city_port_b = False
        Formtenka5.a.city_sea_b = False
        Formtenka5.a.city_mine_b = False
        Formtenka5.a.city_maxmine_b = False
        Formtenka5.a.city_peace_b = False
        Formtenka5.a.city_farmersoldier_b = False
        Formtenka5.a.city_maxfarmersoldier_b = False

    End Sub

    Private Sub ComboBoxbelongtonation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtonation.SelectedIndexChanged
        ' Left(Text, 5) keeps at most five characters, enough for 65535, and Val stops at the tab.
        ' So "12<Tab>name" yields 12 and "255" yields 255.
        Formtenka5.a.modifiedcity.belongtonation = Val(Strings.Left(ComboBoxbelongtonation.Text, 5))
        Formtenka5.a.city_belongtonation_b = True
    End Sub

    Private Sub ComboBoxbelongtomangroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtomangroup.SelectedIndexChanged
        Formtenka5.a.modifiedcity.belongtomangroup = Val(Strings.Left(ComboBoxbelongtomangroup.Text, 5))
        Formtenka5.a.city_belongtomangroup_b = True
    End Sub

    Private Sub ComboBoxhost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxhost.SelectedIndexChanged
        Formtenka5.a.modifiedcity.host = Val(Strings.Left(ComboBoxhost.Text, 5))
        Formtenka5.a.city_host_b = True
    End Sub

    Private Sub ComboBoxsea_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxsea.SelectedIndexChanged
        ' Sea items are bare numbers, so Val reads the whole text.
        Formtenka5.a.modifiedcity.sea = Val(ComboBoxsea.Text)
        Formtenka5.a.city_sea_b = True
    End Sub

    Private Sub ComboBoxbelongtocountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtocountry.SelectedIndexChanged
        Formtenka5.a.modifiedcity.belongtocountry = Val(Strings.Left(ComboBoxbelongtocountry.Text, 5))
        Formtenka5.a.city_belongtocountry_b = True
    End Sub

    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As System.Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' Each label must match a grid property's display name exactly, numeric prefix included.
        ' An edit whose label matches no case raises no flag. The country, nation, man-group, host
        ' and sea fields are flagged only by their pickers.
        Select Case e.ChangedItem.Label
            Case "00 属性"
                Formtenka5.a.city_nature_b = True
            Case "01 城名"
                Formtenka5.a.city_name_b = True
            Case "02 城防"
                Formtenka5.a.city_defence_b = True
            Case "03 最大城防"
                Formtenka5.a.city_maxdefence_b = True
            Case "04 兵粮"
                Formtenka5.a.city_food_b = True
            Case "05 石高"
                Formtenka5.a.city_field_b = True
            Case "06 最大石高"
                Formtenka5.a.city_maxfield_b = True
            Case "07 开发可能值"
                Formtenka5.a.city_unusefield_b = True
            Case "08 町"
                Formtenka5.a.city_shop_b = True
            Case "09 最大町"
                Formtenka5.a.city_maxshop_b = True
            Case "10 港口"
                Formtenka5.a.city_port_b = True
            Case "11 矿山"
                Formtenka5.a.city_mine_b = True
            Case "12 最大矿山"
                Formtenka5.a.city_maxmine_b = True
            Case "13 治安"
                Formtenka5.a.city_peace_b = True
            Case "14 农兵"
                Formtenka5.a.city_farmersoldier_b = True
            Case "15 最大农兵"
                Formtenka5.a.city_maxfarmersoldier_b = True
        End Select
    End Sub
End Class
