''' <summary>
''' Edits one character record chosen in Formnobu11pk. The PropertyGrid edits Formnobu11pk.a_man
''' directly, while thirteen combo boxes pick the numeric ids that tie the record in a.modifiedman
''' to other characters, a byname entry, nations and a city. Load fills each list so that an item's
''' position equals its id minus a fixed base, selects the current ids, and then clears every change
''' flag in a.man_b. After that, each grid edit or combo selection raises one flag, and each combo
''' also writes the id parsed from its item text into a.modifiedman. OK sets a.writetype.man to 2
''' and enables Formnobu11pk.Timer1, and every way of closing re-enables Formnobu11pk.
''' </summary>
Public Class Dialognobu11pk_man
Dim flag_propertygrid1 As Boolean
''' <summary>
''' OK is the only path that sets writetype.man and enables Timer1. The ids and flags that the
''' change handlers already stored are not written anywhere by this method itself.
''' </summary>
Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

 

    Formnobu11pk.a.writetype.man = 2
    Formnobu11pk.Timer1.Enabled = True
    Me.DialogResult = Windows.Forms.DialogResult.OK
    Me.Close()
End Sub

''' <summary>
''' Cancel only closes the dialog. Ids the combo handlers already stored in a.modifiedman, grid
''' edits to a_man and raised a.man_b flags stay as they are, so Cancel differs from OK only in
''' leaving writetype.man and Timer1 untouched.
''' </summary>
Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
End Sub

Private Sub Dialognobu11pk_man_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' This runs for OK, Cancel and the window's own close button alike, so Formnobu11pk is
    ' re-enabled on every exit.
    Formnobu11pk.Enabled = True

End Sub

''' <summary>
''' The lists are filled before anything is selected, because each selection below is an index into
''' them, and the flags are cleared last.
''' </summary>
Private Sub Dialognobu11pk_man_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Dim ii As Short
    Dim ihistory As Short
    Dim i_nation As Short

    Dim dipositionmand1 As UInt32
    Dim fosterfatherd1 As UInt32
    Dim fatherd1 As UInt32
    Dim wifed1 As UInt32
    Dim hostilekingd1 As UInt32
    Dim gotokingd1 As UInt32
    Dim friendsd1 As UInt32
    Dim enemyd1 As UInt32
    Dim belongtonationd1 As UInt32
    Dim belongtocityd1 As UInt32
    Dim hostilenationd1 As UInt32
    Dim gangupnationd1 As UInt32

    Me.Text = game_choice
    ' The record edited here is the a.man entry at the first index of a.userow, and every combo
    ' handler writes its id into it.
    Formnobu11pk.a.modifiedman = Formnobu11pk.a.man(Formnobu11pk.a.userow(0))


    ' There are 2016 character entries, ii 0 to 2015, and each text starts with the id ii + 577,
    ' so a list position is always the id minus 577, covering ids 577 to 2592.
    For ii = 0 To 2015
        ComboBoxdipositionman.Items.Add(ii + 577 & vbTab & Formnobu11pk.a.man(ii).fullname)
        ComboBoxfosterfather.Items.Add(ii + 577 & vbTab & Formnobu11pk.a.man(ii).fullname)
        ComboBoxfather.Items.Add(ii + 577 & vbTab & Formnobu11pk.a.man(ii).fullname)
        ComboBoxwife.Items.Add(ii + 577 & vbTab & Formnobu11pk.a.man(ii).fullname)
        ComboBoxhostileking.Items.Add(ii + 577 & vbTab & Formnobu11pk.a.man(ii).fullname)
        ComboBoxgotoking.Items.Add(ii + 577 & vbTab & Formnobu11pk.a.man(ii).fullname)
        ComboBoxfriends.Items.Add(ii + 577 & vbTab & Formnobu11pk.a.man(ii).fullname)
        ComboBoxenemy.Items.Add(ii + 577 & vbTab & Formnobu11pk.a.man(ii).fullname)
    Next ii
    ' The bare 65535 lands at index 2016 of each character list and stands for any id outside 577
    ' to 2592.
    ComboBoxdipositionman.Items.Add(65535)
    ComboBoxfosterfather.Items.Add(65535)
    ComboBoxfather.Items.Add(65535)
    ComboBoxwife.Items.Add(65535)
    ComboBoxhostileking.Items.Add(65535)
    ComboBoxgotoking.Items.Add(65535)
    ComboBoxfriends.Items.Add(65535)
    ComboBoxenemy.Items.Add(65535)

    ' Byname ids use no base, so item position equals id for 0 to 254, with 255 appended at index
    ' 255.
    For ihistory = 0 To 254
        ComboBoxbyname.Items.Add(CInt(ihistory) & vbTab & Formnobu11pk.a.byname(ihistory).byname)
    Next ihistory
    ComboBoxbyname.Items.Add(255)

    For i_nation = 0 To 99 '100城池
        ' Nation ids run 77 to 176 and city ids 277 to 376, each position being the id minus its
        ' base, and index 100 of these four lists holds 65535.
        ComboBoxbelongtonation.Items.Add(i_nation + 77 & vbTab & Formnobu11pk.a.nation(i_nation).name)
        ComboBoxbelongtocity.Items.Add(i_nation + 277 & vbTab & Formnobu11pk.a.cityname(i_nation))
        ComboBoxhostilenation.Items.Add(i_nation + 77 & vbTab & Formnobu11pk.a.nation(i_nation).name)
        ComboBoxgangupnation.Items.Add(i_nation + 77 & vbTab & Formnobu11pk.a.nation(i_nation).name)

    Next i_nation
    ComboBoxbelongtonation.Items.Add(65535)
    ComboBoxbelongtocity.Items.Add(65535)
    ComboBoxhostilenation.Items.Add(65535)
    ComboBoxgangupnation.Items.Add(65535)

    ' Grid edits go straight into a_man and are tracked only through the flags raised in
    ' PropertyGrid1_PropertyValueChanged.
    PropertyGrid1.SelectedObject = Formnobu11pk.a_man
    PropertyGrid1.CollapseAllGridItems()

    ' Each block below maps a stored id to a list position: an id in range gives the id minus the
    ' base, so a value of 600 selects index 23, and anything else, 0 included, selects the 65535
    ' entry. SelectedIndex starts at -1, so each assignment fires that combo's
    ' SelectedIndexChanged handler, which writes the selected item's id back; an out-of-range id
    ' therefore ends up as 65535 in a.modifiedman.
    dipositionmand1 = Formnobu11pk.a.modifiedman.dipositionman
    If dipositionmand1 >= 577 And dipositionmand1 <= 2592 Then
        ComboBoxdipositionman.SelectedIndex = Formnobu11pk.a.modifiedman.dipositionman - 577
    Else
        ComboBoxdipositionman.SelectedIndex = 2016
    End If

    ' There is no range check here because position and id coincide, so byname_id must lie in 0 to
    ' 255 for this selection to be accepted.
    ComboBoxbyname.SelectedIndex = Formnobu11pk.a.modifiedman.byname_id

    fosterfatherd1 = Formnobu11pk.a.modifiedman.fosterfather
    If fosterfatherd1 >= 577 And fosterfatherd1 <= 2592 Then
        ComboBoxfosterfather.SelectedIndex = Formnobu11pk.a.modifiedman.fosterfather - 577
    Else
        ComboBoxfosterfather.SelectedIndex = 2016
    End If

    fatherd1 = Formnobu11pk.a.modifiedman.father
    If fatherd1 >= 577 And fatherd1 <= 2592 Then
        ComboBoxfather.SelectedIndex = Formnobu11pk.a.modifiedman.father - 577
    Else
        ComboBoxfather.SelectedIndex = 2016
    End If

    wifed1 = Formnobu11pk.a.modifiedman.wife
    If wifed1 >= 577 And wifed1 <= 2592 Then
        ComboBoxwife.SelectedIndex = Formnobu11pk.a.modifiedman.wife - 577
    Else
        ComboBoxwife.SelectedIndex = 2016
    End If

    belongtonationd1 = Formnobu11pk.a.modifiedman.belongtonation
    ' Nations use base 77 with fallback index 100, so a stored 80 selects index 3.
    If belongtonationd1 >= 77 And belongtonationd1 <= 176 Then
        ComboBoxbelongtonation.SelectedIndex = Formnobu11pk.a.modifiedman.belongtonation - 77
    Else
        ComboBoxbelongtonation.SelectedIndex = 100
    End If

    belongtocityd1 = Formnobu11pk.a.modifiedman.belongtocity
    ' Cities use base 277, so 300 selects index 23 and 400 falls back to index 100.
    If belongtocityd1 >= 277 And belongtocityd1 <= 376 Then
        ComboBoxbelongtocity.SelectedIndex = Formnobu11pk.a.modifiedman.belongtocity - 277
    Else
        ComboBoxbelongtocity.SelectedIndex = 100
    End If

    hostilekingd1 = Formnobu11pk.a.modifiedman.hostileking
    If hostilekingd1 >= 577 And hostilekingd1 <= 2592 Then
        ComboBoxhostileking.SelectedIndex = Formnobu11pk.a.modifiedman.hostileking - 577
    Else
        ComboBoxhostileking.SelectedIndex = 2016
    End If

    gotokingd1 = Formnobu11pk.a.modifiedman.gotoking
    If gotokingd1 >= 577 And gotokingd1 <= 2592 Then
        ComboBoxgotoking.SelectedIndex = Formnobu11pk.a.modifiedman.gotoking - 577
    Else
        ComboBoxgotoking.SelectedIndex = 2016
    End If

    gangupnationd1 = Formnobu11pk.a.modifiedman.gangupnation
    If gangupnationd1 >= 77 And gangupnationd1 <= 176 Then
        ComboBoxgangupnation.SelectedIndex = Formnobu11pk.a.modifiedman.gangupnation - 77
    Else
        ComboBoxgangupnation.SelectedIndex = 100
    End If

    hostilenationd1 = Formnobu11pk.a.modifiedman.hostilenation
    If hostilenationd1 >= 77 And hostilenationd1 <= 176 Then
        ComboBoxhostilenation.SelectedIndex = Formnobu11pk.a.modifiedman.hostilenation - 77
    Else
        ComboBoxhostilenation.SelectedIndex = 100
    End If

    friendsd1 = Formnobu11pk.a.modifiedman.friends
    If friendsd1 >= 577 And friendsd1 <= 2592 Then
        ComboBoxfriends.SelectedIndex = Formnobu11pk.a.modifiedman.friends - 577
    Else
        ComboBoxfriends.SelectedIndex = 2016
    End If

    enemyd1 = Formnobu11pk.a.modifiedman.enemy
    If enemyd1 >= 577 And enemyd1 <= 2592 Then
        ComboBoxenemy.SelectedIndex = Formnobu11pk.a.modifiedman.enemy - 577
    Else
        ComboBoxenemy.SelectedIndex = 2016
    End If

    ' The selections above fired every combo handler and raised its flag, so all flags are cleared
    ' here, after them. Moving this reset earlier would leave those flags True even when the user
    ' changes nothing.
    Formnobu11pk.a.man_b.history_b = False
    Formnobu11pk.a.man_b.firstname_b = False
    Formnobu11pk.a.man_b.lastname_b = False
    Formnobu11pk.a.man_b.background_b = False
    Formnobu11pk.a.man_b.belief_b = False
    Formnobu11pk.a.man_b.politics_b = False
    Formnobu11pk.a.man_b.orders_b = False
    Formnobu11pk.a.man_b.educate_b = False
    Formnobu11pk.a.man_b.intelligence_b = False
    Formnobu11pk.a.man_b.experienceofpolitics_b = False
    Formnobu11pk.a.man_b.experienceoforders_b = False
    Formnobu11pk.a.man_b.experienceofintelligence_b = False
    Formnobu11pk.a.man_b.experienceofeducate_b = False
    Formnobu11pk.a.man_b.diposition_b = False
    Formnobu11pk.a.man_b.dipositionman_b = False
    Formnobu11pk.a.man_b.justice_b = False
    Formnobu11pk.a.man_b.honor_b = False
    Formnobu11pk.a.man_b.capacity_b = False
    Formnobu11pk.a.man_b.byname_id_b = False
    Formnobu11pk.a.man_b.headportrait_b = False
    Formnobu11pk.a.man_b.birthyear_b = False
    Formnobu11pk.a.man_b.adultyear_b = False
    Formnobu11pk.a.man_b.dieyear_b = False
    Formnobu11pk.a.man_b.race_b = False
    Formnobu11pk.a.man_b.contributions_b = False
    Formnobu11pk.a.man_b.fosterfather_b = False
    Formnobu11pk.a.man_b.father_b = False
    Formnobu11pk.a.man_b.wife_b = False
    Formnobu11pk.a.man_b.belongtonation_b = False
    Formnobu11pk.a.man_b.belongtocity_b = False
    Formnobu11pk.a.man_b.hostileking_b = False
    Formnobu11pk.a.man_b.gotoking_b = False
    Formnobu11pk.a.man_b.gangupnation_b = False
    Formnobu11pk.a.man_b.hostilenation_b = False
    Formnobu11pk.a.man_b.friend_b = False
    Formnobu11pk.a.man_b.enemy_b = False
    Formnobu11pk.a.man_b.appearstate_b = False
    Formnobu11pk.a.man_b.sex_b = False

End Sub
 
''' <summary>
''' Each label must match the grid's display name exactly, including the two-digit prefix. A label
''' not listed here raises no flag, and the combo-only flags such as dipositionman_b and byname_id_b
''' are never set from the grid.
''' </summary>
Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As System.Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
    Select Case e.ChangedItem.Label
        Case "00 列传编号"
            Formnobu11pk.a.man_b.history_b = True
        Case "01 姓"
            Formnobu11pk.a.man_b.firstname_b = True
        Case "02 名"
            Formnobu11pk.a.man_b.lastname_b = True
        Case "03 出身"
            Formnobu11pk.a.man_b.background_b = True
        Case "04 信仰"
            Formnobu11pk.a.man_b.belief_b = True
        Case "05 政治"
            Formnobu11pk.a.man_b.politics_b = True
        Case "06 统率"
            Formnobu11pk.a.man_b.orders_b = True
        Case "07 教养"
            Formnobu11pk.a.man_b.educate_b = True
        Case "08 智力"
            Formnobu11pk.a.man_b.intelligence_b = True
        Case "09 政治经验"
            Formnobu11pk.a.man_b.experienceofpolitics_b = True
        Case "10 统率经验"
            Formnobu11pk.a.man_b.experienceoforders_b = True
        ' Label 11 raises the educate-experience flag and label 12 the intelligence-experience
        ' flag, the reverse of the order in which Load clears them.
        Case "11 教养经验"
            Formnobu11pk.a.man_b.experienceofeducate_b = True
        Case "12 智力经验"
            Formnobu11pk.a.man_b.experienceofintelligence_b = True
        Case "13 相性"
            Formnobu11pk.a.man_b.diposition_b = True
        Case "14 情义"
            Formnobu11pk.a.man_b.justice_b = True
        Case "15 忠诚"
            Formnobu11pk.a.man_b.honor_b = True
        Case "16 身份阶级"
            Formnobu11pk.a.man_b.capacity_b = True
        Case "17 头像代号"
            Formnobu11pk.a.man_b.headportrait_b = True
        Case "18 生年"
            Formnobu11pk.a.man_b.birthyear_b = True
        Case "19 成年"
            Formnobu11pk.a.man_b.adultyear_b = True
        Case "20 死年"
            Formnobu11pk.a.man_b.dieyear_b = True
        Case "21 血族"
            Formnobu11pk.a.man_b.race_b = True
        Case "22 功绩"
            Formnobu11pk.a.man_b.contributions_b = True
        Case "23 登场状态"
            Formnobu11pk.a.man_b.appearstate_b = True
        Case "24 性别"
            Formnobu11pk.a.man_b.sex_b = True
    End Select
End Sub

''' <summary>
''' Val reads the id at the start of the item text, so "600", a tab and a name give 600, and the
''' bare "65535" gives 65535; eight characters hold the longest id plus its tab. The flag is raised
''' on every index change, including the ones Load makes.
''' </summary>
Private Sub ComboBoxdipositionman_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxdipositionman.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.dipositionman = Val(Microsoft.VisualBasic.Left(ComboBoxdipositionman.Text, 8))
    Formnobu11pk.a.man_b.dipositionman_b = True

End Sub

''' <summary>
''' This uses the same parsing as the character lists, but position and id coincide here, so index
''' 255 yields 255.
''' </summary>
Private Sub ComboBoxbyname_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxbyname.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.byname_id = Val(Microsoft.VisualBasic.Left(ComboBoxbyname.Text, 8))
    Formnobu11pk.a.man_b.byname_id_b = True
End Sub

Private Sub ComboBoxfosterfather_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxfosterfather.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.fosterfather = Val(Microsoft.VisualBasic.Left(ComboBoxfosterfather.Text, 8))
    Formnobu11pk.a.man_b.fosterfather_b = True
End Sub

Private Sub ComboBoxfather_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxfather.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.father = Val(Microsoft.VisualBasic.Left(ComboBoxfather.Text, 8))
    Formnobu11pk.a.man_b.father_b = True
End Sub

Private Sub ComboBoxwife_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxwife.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.wife = Val(Microsoft.VisualBasic.Left(ComboBoxwife.Text, 8))
    Formnobu11pk.a.man_b.wife_b = True
End Sub

''' <summary>
''' The nation lists yield 77 to 176 or 65535, and the city list yields 277 to 376 or 65535.
''' </summary>
Private Sub ComboBoxbelongtonation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxbelongtonation.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.belongtonation = Val(Microsoft.VisualBasic.Left(ComboBoxbelongtonation.Text, 8))
    Formnobu11pk.a.man_b.belongtonation_b = True
End Sub

Private Sub ComboBoxbelongtocity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxbelongtocity.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.belongtocity = Val(Microsoft.VisualBasic.Left(ComboBoxbelongtocity.Text, 8))
    Formnobu11pk.a.man_b.belongtocity_b = True
End Sub

Private Sub ComboBoxhostileking_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxhostileking.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.hostileking = Val(Microsoft.VisualBasic.Left(ComboBoxhostileking.Text, 8))
    Formnobu11pk.a.man_b.hostileking_b = True
End Sub

Private Sub ComboBoxgotoking_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxgotoking.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.gotoking = Val(Microsoft.VisualBasic.Left(ComboBoxgotoking.Text, 8))
    Formnobu11pk.a.man_b.gotoking_b = True
End Sub

Private Sub ComboBoxgangupnation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxgangupnation.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.gangupnation = Val(Microsoft.VisualBasic.Left(ComboBoxgangupnation.Text, 8))
    Formnobu11pk.a.man_b.gangupnation_b = True
End Sub

Private Sub ComboBoxhostilenation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxhostilenation.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.hostilenation = Val(Microsoft.VisualBasic.Left(ComboBoxhostilenation.Text, 8))
    Formnobu11pk.a.man_b.hostilenation_b = True
End Sub

''' <summary>
''' This raises friend_b, the same flag name Load clears, not a flag named after the combo.
''' </summary>
Private Sub ComboBoxfriends_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxfriends.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.friends = Val(Microsoft.VisualBasic.Left(ComboBoxfriends.Text, 8))
    Formnobu11pk.a.man_b.friend_b = True
End Sub

Private Sub ComboBoxenemy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxenemy.SelectedIndexChanged
    Formnobu11pk.a.modifiedman.enemy = Val(Microsoft.VisualBasic.Left(ComboBoxenemy.Text, 8))
    Formnobu11pk.a.man_b.enemy_b = True
End Sub
End Class
