''' <summary>
''' Edits one city record held by the main form. On load it copies the city at the first selected
''' row into a working copy, fills two pick lists of nation and person codes, points a property grid
''' at the city data, and clears every per-field changed flag. Later edits set those flags: grid
''' edits by the changed row's label, and pick-list choices by parsing the chosen item's leading
''' code into the working copy. OK sets the city write type to 2 and enables the main form's timer.
''' Any close re-enables the main form. The flags record which fields were touched, so they must
''' start false on each load.
''' </summary>
Public Class Dialognobu11pk_city
    Dim flag_propertygrid1 As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' OK does only two things here: it sets the write type to 2 and starts the main form's
        ' timer. The edits themselves already sit in the working copy and the flags.
        Formnobu11pk.a.writetype.city = 2

        Formnobu11pk.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub Dialognobu11pk_city_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' This runs on every close, whether by OK, Cancel or the window's close box, so the main
        ' form is enabled again in each case.
        Formnobu11pk.Enabled = True
    End Sub

    Private Sub Dialognobu11pk_city_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short, j As Short
        Dim tmp32 As UInt32, tmp32_1 As UInt32

        Me.Text = game_choice

        ' This is the working copy of the city at the first selected row of the main form's list.
        ' Both pick-list handlers read and write it.
        Formnobu11pk.a.modifiedcity = Formnobu11pk.a.city(Formnobu11pk.a.userow(0))

        ' Item i shows code 77 + i, so the 100 nations take codes 77 to 176. The extra 65535 item
        ' at index 100 stands for any code outside that range.
        For i = 0 To 99
            ComboBoxbelongtonation.Items.Add(77 + i & vbTab & Formnobu11pk.a.nation(i).name)
        Next
        ComboBoxbelongtonation.Items.Add(65535)
        ' People use the same scheme. Index j shows code 577 + j, covering 577 to 2592, and 65535
        ' sits at index 2016.
        For j = 0 To 2015
            ComboBoxhost.Items.Add(577 + j & vbTab & Formnobu11pk.a.man(j).fullname)
        Next
        ComboBoxhost.Items.Add(65535)


        Formnobu11pk.a.modifiedcity = Formnobu11pk.a.city(Formnobu11pk.a.userow(0))
        PropertyGrid1.SelectedObject = Formnobu11pk.a_city
        PropertyGrid1.CollapseAllGridItems()

        tmp32 = Formnobu11pk.a.modifiednation.belongtonation
        tmp32_1 = Formnobu11pk.a.modifiedcity.belongtonation


        ' Maps the stored code back to its list index; for example, 80 gives index 3, and any code
        ' outside 77 to 176 selects the 65535 item. Setting the index fires the change handler,
        ' which writes the parsed code back, so an out-of-range code becomes 65535 in the working
        ' copy.
        If (Formnobu11pk.a.modifiedcity.belongtonation >= &H4D) And Formnobu11pk.a.modifiedcity.belongtonation <= &HB0 Then
            ComboBoxbelongtonation.SelectedIndex = Formnobu11pk.a.modifiedcity.belongtonation - &H4D
        Else
            ComboBoxbelongtonation.SelectedIndex = &H64
        End If

        tmp32_1 = Formnobu11pk.a.modifiedcity.host
        ' Same mapping for the person code: 600 gives index 23, and anything outside 577 to 2592
        ' selects index 2016.
        If (Formnobu11pk.a.modifiedcity.host >= &H241) And Formnobu11pk.a.modifiedcity.host <= &HA20 Then
            ComboBoxhost.SelectedIndex = Formnobu11pk.a.modifiedcity.host - &H241
        Else
            ComboBoxhost.SelectedIndex = &H7E0
        End If

        ' The flags are cleared only after the selections above because those selections run the
        ' change handlers. Otherwise the nation and host flags would stay set as if the user had
        ' picked them.
        Formnobu11pk.a.city_b.belongtonation_b = False
        Formnobu11pk.a.city_b.host_b = False
        Formnobu11pk.a.city_b.money_b = False
        Formnobu11pk.a.city_b.food_b = False
        Formnobu11pk.a.city_b.horse_b = False
        Formnobu11pk.a.city_b.gun_b = False
        Formnobu11pk.a.city_b.bulla_b = False
        Formnobu11pk.a.city_b.command_b = False
        Formnobu11pk.a.city_b.soldier_b = False
        Formnobu11pk.a.city_b.peace_b = False
        Formnobu11pk.a.city_b.watercontrol_b = False
        Formnobu11pk.a.city_b.peoplehonor_b = False
        Formnobu11pk.a.city_b.area_village_b = False
        Formnobu11pk.a.city_b.area_businessman_b = False
        Formnobu11pk.a.city_b.area_soldier_b = False
        Formnobu11pk.a.city_b.area_fane_b = False
        Formnobu11pk.a.city_b.area_west_b = False
        Formnobu11pk.a.city_b.area_trade_b = False
        Formnobu11pk.a.city_b.area_official_b = False
        Formnobu11pk.a.city_b.area_hostel_b = False
        Formnobu11pk.a.city_b.area_spy_b = False
        Formnobu11pk.a.city_b.area_gun_b = False
        Formnobu11pk.a.city_b.area_horse_b = False
        Formnobu11pk.a.city_b.area_bigfane_b = False
        Formnobu11pk.a.city_b.area_japonicfane_b = False
        Formnobu11pk.a.city_b.area_japonicsoldier_b = False

        Formnobu11pk.a.city_b.name_b = False

    End Sub


    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' Matches the full label, number and text together, because the numeric prefixes repeat
        ' across grid categories; several rows start with 00, for example. A label not listed here
        ' sets no flag.
        Select Case e.ChangedItem.Label
            Case "00 钱"
                Formnobu11pk.a.city_b.money_b = True
            Case "01 粮"
                Formnobu11pk.a.city_b.food_b = True
            Case "02 马"
                Formnobu11pk.a.city_b.horse_b = True
            Case "03 铁炮"
                Formnobu11pk.a.city_b.gun_b = True
            Case "04 大筒"
                Formnobu11pk.a.city_b.bulla_b = True
            Case "05 士兵"
                Formnobu11pk.a.city_b.soldier_b = True

            Case "00 城名"
                Formnobu11pk.a.city_b.name_b = True
            Case "01 剩余命令"
                Formnobu11pk.a.city_b.command_b = True
            Case "02 治安"
                Formnobu11pk.a.city_b.peace_b = True
            Case "03 治水"
                Formnobu11pk.a.city_b.watercontrol_b = True
            Case "04 民忠"
                Formnobu11pk.a.city_b.peoplehonor_b = True

            Case "00 农村"
                Formnobu11pk.a.city_b.area_village_b = True
            Case "01 商人町"
                Formnobu11pk.a.city_b.area_businessman_b = True
            Case "02 武家町"
                Formnobu11pk.a.city_b.area_soldier_b = True
            Case "03 寺町"
                Formnobu11pk.a.city_b.area_fane_b = True
            Case "04 南蛮町"
                Formnobu11pk.a.city_b.area_west_b = True
            Case "05 贸易町"
                Formnobu11pk.a.city_b.area_trade_b = True
            Case "06 公家町"
                Formnobu11pk.a.city_b.area_official_b = True
            Case "07 宿场町"
                Formnobu11pk.a.city_b.area_hostel_b = True
            Case "08 忍之里"
                Formnobu11pk.a.city_b.area_spy_b = True
            Case "09 锻造村"
                Formnobu11pk.a.city_b.area_gun_b = True
            Case "10 牧场"
                Formnobu11pk.a.city_b.area_horse_b = True
            Case "11 大社"
                Formnobu11pk.a.city_b.area_bigfane_b = True
            Case "12 本愿寺"
                Formnobu11pk.a.city_b.area_japonicfane_b = True
            Case "13 八番宫"
                Formnobu11pk.a.city_b.area_japonicsoldier_b = True


        End Select
    End Sub

    Private Sub ComboBoxbelongtonation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtonation.SelectedIndexChanged
        ' Val reads the number at the start of the item text, which is the code before the tab, or
        ' 65535 for the last item.
        Formnobu11pk.a.modifiedcity.belongtonation = CUInt(Val(Strings.Left(ComboBoxbelongtonation.Text, 8)))
        Formnobu11pk.a.city_b.belongtonation_b = True
    End Sub

    Private Sub ComboBoxhost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxhost.SelectedIndexChanged
        ' Same parse for the person code, with the host flag marking it changed.
        Formnobu11pk.a.modifiedcity.host = CUInt(Val(Strings.Left(ComboBoxhost.Text, 8)))
        Formnobu11pk.a.city_b.host_b = True
    End Sub
End Class
