''' <summary>
''' Edits one record (the general block, the leading actor, one officer or one city) in a
''' PropertyGrid and marks which of its fields the user actually changed. On load it copies the
''' current record from Formtaige.a into the matching modified record, binds the grid to a display
''' object and clears that record's boolean change flags. Each grid edit sets the flag for the
''' changed field, or for a whole card or skill group. OK encodes any name text to code page 950
''' bytes, sets the writetype entry for the record to 2 and enables Formtaige.Timer1; both buttons
''' and the close box pass through FormClosing, which re-enables Formtaige.
''' </summary>
Public Class Dialogtaigeman

    ''' <summary>
    ''' Commit path: modifytype chooses which writetype entry is set to 2, and only leading actor
    ''' and officer edits need byte conversion because only they carry name text.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Select Case (Formtaige.a.modifytype)
            Case "general" : Formtaige.a.writetype.general = 2
            Case "leadingactor"
                Select Case (Formtaige.a.language)
                    ' Under "chinese-gbk" the shop name is first converted to Traditional Chinese
                    ' characters with locale 0, then taken as UTF-16 bytes; a language value other
                    ' than the two listed leaves myshopname0_byte unchanged.
                    Case "chinese-gbk" : Formtaige.a.modifiedleadingactor.myshopname0_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(Formtaige.a.modifiedleadingactor.myshopname, VbStrConv.TraditionalChinese, 0))
                    ' Under "chinese-big5" the text is used as typed, with no character
                    ' conversion.
                    Case "chinese-big5" : Formtaige.a.modifiedleadingactor.myshopname0_byte = System.Text.Encoding.Unicode.GetBytes(Formtaige.a.modifiedleadingactor.myshopname)
                End Select
                ' Both language paths end here: the UTF-16 bytes are re-encoded to code page 950
                ' (Big5), so the stored name bytes are always Big5 whatever the language setting.
                Formtaige.a.modifiedleadingactor.myshopname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), Formtaige.a.modifiedleadingactor.myshopname0_byte)
                ' Set only after the bytes are ready, so whatever reads writetype sees the
                ' converted name.
                Formtaige.a.writetype.leadingactor = 2
            Case "man"
                Select Case (Formtaige.a.language)
                    Case "chinese-gbk"
                        ' First and last names follow the same two-step conversion as the shop
                        ' name.
                        Formtaige.a.modifiedman.firstname0_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(Formtaige.a.modifiedman.firstname, VbStrConv.TraditionalChinese, 0))
                        Formtaige.a.modifiedman.lastname0_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(Formtaige.a.modifiedman.lastname, VbStrConv.TraditionalChinese, 0))
                    Case "chinese-big5"
                        Formtaige.a.modifiedman.firstname0_byte = System.Text.Encoding.Unicode.GetBytes(Formtaige.a.modifiedman.firstname)
                        Formtaige.a.modifiedman.lastname0_byte = System.Text.Encoding.Unicode.GetBytes(Formtaige.a.modifiedman.lastname)
                End Select
                ' Each name is converted separately, so each stored byte array holds only its own
                ' name.
                Formtaige.a.modifiedman.firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), Formtaige.a.modifiedman.firstname0_byte)
                Formtaige.a.modifiedman.lastname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), Formtaige.a.modifiedman.lastname0_byte)
                ' Officer records are marked for writing even if only numeric fields changed; the
                ' change flags in man_b say which ones.
                Formtaige.a.writetype.man = 2
            Case "city"
                ' City values are numeric and go straight through with no encoding step.
                Formtaige.a.writetype.city = 2
            Case Else

        End Select
        ' Enabled for every modifytype, including values that match no case above.
        Formtaige.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cancel leaves writetype untouched, so nothing is marked for writing, although change flags
    ''' set during editing remain as they are.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on OK, Cancel and the window's close box alike, so Formtaige is re-enabled on every
    ''' exit path.
    ''' </summary>
    Private Sub Dialogtaigeman_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Formtaige.Enabled = True
        ' For the leading actor only, modifytype is replaced by the value held in the dialog's
        ' Tag.
        If Formtaige.a.modifytype = "leadingactor" Then Formtaige.a.modifytype = Me.Tag
    End Sub
    ''' <summary>
    ''' Each case pairs a modified record with a grid object and resets that record's change flags,
    ''' so flags left over from an earlier edit cannot mark fields for writing.
    ''' </summary>
    Private Sub Dialogtaigeman_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case (Formtaige.a.modifytype)
            Case "general"
                ' The grid shows a_general while changes are read back through modifiedgeneral, so
                ' both must refer to the same data for edits to land.
                Formtaige.a.modifiedgeneral = Formtaige.a.general
                Me.PropertyGrid1.SelectedObject = Formtaige.a_general
                Formtaige.a.general_b.leadingactor = False : Formtaige.a.general_b.year = False : Formtaige.a.general_b.month = False : Formtaige.a.general_b.day = False
            Case "leadingactor"
                Formtaige.a.modifiedleadingactor = Formtaige.a.leadingactor
                Me.PropertyGrid1.SelectedObject = Formtaige.a_leadingactor
                ' The card group value starts at 2, the baseline that PropertyValueChanged
                ' compares against.
                Formtaige.a_leadingactor.card = 2
                Formtaige.a.leadingactor_b.money = False : Formtaige.a.leadingactor_b.bank = False : Formtaige.a.leadingactor_b.jiaruli = False : Formtaige.a.leadingactor_b.myshopname = False
                ' Bounds (5, 8) give 6 rows of 9 columns, one flag per card entry; the change
                ' handler only writes column 0 of each row.
                Formtaige.a.leadingactor_b.card = New Boolean(5, 8) { {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}}
            Case "man"
                ' The first entry of userow picks which officer is edited; a record chosen in
                ' several rows is still edited alone.
                Formtaige.a.modifiedman = Formtaige.a.man(Formtaige.a.userow(0))
                Me.PropertyGrid1.SelectedObject = Formtaige.a_man
                ' When wife is 0 to 726, the display text becomes the wife index, a tab and
                ' that officer's full name. Otherwise it is the index and a tab only.
                Select Case Formtaige.a.modifiedman.wife
                    Case 0 To 726 : Formtaige.a.modifiedman.str_wife = Formtaige.a.modifiedman.wife & vbTab & Formtaige.a.man(Formtaige.a.modifiedman.wife).fullname
                    Case Else : Formtaige.a.modifiedman.str_wife = Formtaige.a.modifiedman.wife & vbTab
                End Select
                ' The title shows the officer's full name read from the source record, not the
                ' modified copy.
                Me.Text = Formtaige.a.man(Formtaige.a.userow(0)).fullname
                ' Skill and card group values start at 4 and 2; a later edit that lowers a group
                ' value below these flags the whole group.
                Formtaige.a_man.skill_all = 4
                Formtaige.a_man.card_lineup = 2 : Formtaige.a_man.card_fight = 2 : Formtaige.a_man.card_wrestle = 2 : Formtaige.a_man.card_designnation = 2
                Formtaige.a.man_b.firstname = False : Formtaige.a.man_b.lastname = False
                Formtaige.a.man_b.orders = False : Formtaige.a.man_b.force = False : Formtaige.a.man_b.politics = False : Formtaige.a.man_b.diplomacy = False : Formtaige.a.man_b.charm = False
                Formtaige.a.man_b.wage = False : Formtaige.a.man_b.contribution = False
                Formtaige.a.man_b.wife = False
                ' 4 skill rows by 5 columns, matching the 0 To 3 and 0 To 4 loops in the change
                ' handler.
                Formtaige.a.man_b.skill = New Boolean(3, 4) {{False, False, False, False, False}, _
                {False, False, False, False, False}, _
                {False, False, False, False, False}, _
                {False, False, False, False, False}}
                ' 2 formation rows by 9 columns.
                Formtaige.a.man_b.card_lineup = New Boolean(1, 8) {{False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}}
                ' 5 fight-card rows by 9 columns.
                Formtaige.a.man_b.card_fight = New Boolean(4, 8) {{False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}}
                ' 11 rows by 9 columns: rows 0 to 3 serve the wrestle cards and rows 4 to 10 serve
                ' the title cards, which the change handler offsets by 4.
                Formtaige.a.man_b.card_wrestle = New Boolean(10, 8) {{False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}, _
                {False, False, False, False, False, False, False, False, False}}
                Formtaige.a.man_b.capacity = False : Formtaige.a.man_b.age = False
            Case "city"
                ' Like officers, the city is chosen by the first entry of userow.
                Formtaige.a.modifiedcity = Formtaige.a.city(Formtaige.a.userow(0))
                Me.PropertyGrid1.SelectedObject = Formtaige.a_city
                Formtaige.a.city_b.host = False : Formtaige.a.city_b.soldier = False : Formtaige.a.city_b.morale = False : Formtaige.a.city_b.training = False
                Formtaige.a.city_b.food = False : Formtaige.a.city_b.money = False : Formtaige.a.city_b.gun = False : Formtaige.a.city_b.horse = False : Formtaige.a.city_b.cannon = False
                Formtaige.a.city_b.population = False : Formtaige.a.city_b.crop = False : Formtaige.a.city_b.crop_uplimit = False : Formtaige.a.city_b.mine = False : Formtaige.a.city_b.mine_uplimit = False
                Formtaige.a.city_b.defence = False : Formtaige.a.city_b.peoplehonor = False : Formtaige.a.city_b.battle = False
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Maps the changed grid label to a flag; labels begin with a two-digit order number, so
    ''' matching needs the exact label text including that prefix.
    ''' </summary>
    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As System.Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        Select Case (Formtaige.a.modifytype)
            Case "general"
                Select Case (e.ChangedItem.Label)
                    ' The leading actor is chosen as display text, an index followed by a tab and
                    ' a name; Val reads the leading digits of the first 8 characters, so "35"
                    ' followed by a tab and a name gives 35.
                    Case "00 主角" : Formtaige.a.general_b.leadingactor = True : Formtaige.a.modifiedgeneral.leadingactor = Val(Strings.Left(Formtaige.a.modifiedgeneral.str_leadingactor, 8))
                    Case "01 年" : Formtaige.a.general_b.year = True
                    Case "02 月" : Formtaige.a.general_b.month = True
                    Case "03 日" : Formtaige.a.general_b.day = True
                    Case Else
                End Select
            Case "leadingactor"
                ' Leading actor items are told apart by their category label first, then by their
                ' own label.
                Select Case (e.ChangedItem.Parent.Label)
                    Case "一般属性"
                        Select Case (e.ChangedItem.Label)
                            Case "00 金钱" : Formtaige.a.leadingactor_b.money = True
                            Case "01 储蓄" : Formtaige.a.leadingactor_b.bank = True
                            Case "02 加入里" : Formtaige.a.leadingactor_b.jiaruli = True
                            Case "03 店铺名" : Formtaige.a.leadingactor_b.myshopname = True
                            Case Else
                        End Select
                    Case "卡片"
                        Select Case (True)
                            ' A card label whose third character is a digit names a single entry:
                            ' the first character is the row, so label "3-1..." flags row 3,
                            ' column 0 only.
                            Case System.Text.RegularExpressions.Regex.IsMatch(Mid(e.ChangedItem.Label, 3, 1), "\d") : Formtaige.a.leadingactor_b.card(Val(Strings.Left(e.ChangedItem.Label, 1)), 0) = True
                            ' Otherwise the group item itself changed; a value below the starting
                            ' 2 flags column 0 of all 6 rows.
                            Case e.ChangedItem.Value < 2
                                Dim rol As Integer
                                For rol = 0 To 5
                                    Formtaige.a.leadingactor_b.card(rol, 0) = True
                                Next rol
                        End Select
                    Case Else
                End Select
            Case "man"

                ' Officer items also go through the category label first, since card and skill
                ' labels reuse the same numbering inside each category.
                Select Case e.ChangedItem.Parent.Label
                    Case "一般属性"
                        Select Case (e.ChangedItem.Label)
                            ' The spouse is read back from its display text like the leading
                            ' actor; for wife, Load builds that text from the index, a tab and the
                            ' name.
                            Case "00 配偶" : Formtaige.a.man_b.wife = True : Formtaige.a.modifiedman.wife = Val(Strings.Left(Formtaige.a.modifiedman.str_wife, 8))
                            Case "01 姓" : Formtaige.a.man_b.firstname = True
                            Case "02 名" : Formtaige.a.man_b.lastname = True
                            Case "03 统率" : Formtaige.a.man_b.orders = True
                            Case "04 武力" : Formtaige.a.man_b.force = True
                            Case "05 内政" : Formtaige.a.man_b.politics = True
                            Case "06 外交" : Formtaige.a.man_b.diplomacy = True
                            Case "07 魅力" : Formtaige.a.man_b.charm = True
                            Case "08 功勋" : Formtaige.a.man_b.contribution = True
                            Case "09 俸禄" : Formtaige.a.man_b.wage = True
                            Case "10 身份" : Formtaige.a.man_b.capacity = True
                            Case Else
                        End Select
                    Case "技能等级"
                        Select Case (True)
                            Case System.Text.RegularExpressions.Regex.IsMatch(Mid(e.ChangedItem.Label, 3, 1), "\d")
                                ' The first character of the label gives the row and the third the
                                ' column, so "2-3..." flags skill(2, 3); column 0 of the row is
                                ' also flagged, marking the row as touched.
                                Formtaige.a.man_b.skill(Val(Strings.Left(e.ChangedItem.Label, 1)), Val(Mid(e.ChangedItem.Label, 3, 1))) = True
                                Formtaige.a.man_b.skill(Val(Strings.Left(e.ChangedItem.Label, 1)), 0) = True
                            ' A skill group value below its starting 4 flags every column of all 4
                            ' rows.
                            Case e.ChangedItem.Value < 4
                                Dim rol As Integer
                                For rol = 0 To 3
                                    For c As Integer = 0 To 4 : Formtaige.a.man_b.skill(rol, c) = True : Next
                                Next rol
                        End Select
                    Case "卡片：阵型"
                        Select Case (True)
                            Case System.Text.RegularExpressions.Regex.IsMatch(Mid(e.ChangedItem.Label, 3, 1), "\d")
                                ' Same row and column parsing as the skills, on a 2-row table.
                                Formtaige.a.man_b.card_lineup(Val(Strings.Left(e.ChangedItem.Label, 1)), Val(Mid(e.ChangedItem.Label, 3, 1))) = True
                                Formtaige.a.man_b.card_lineup(Val(Strings.Left(e.ChangedItem.Label, 1)), 0) = True
                            ' A group value below the starting 2 flags every entry of both
                            ' formation rows.
                            Case e.ChangedItem.Value < 2
                                Dim rol As Integer
                                For rol = 0 To 1
                                    For c As Integer = 0 To 8 : Formtaige.a.man_b.card_lineup(rol, c) = True : Next
                                Next rol
                        End Select
                    Case "卡片：战斗"
                        Select Case (True)
                            Case System.Text.RegularExpressions.Regex.IsMatch(Mid(e.ChangedItem.Label, 3, 1), "\d")
                                ' Fight card labels map directly onto rows 0 to 4.
                                Formtaige.a.man_b.card_fight(Val(Strings.Left(e.ChangedItem.Label, 1)), Val(Mid(e.ChangedItem.Label, 3, 1))) = True
                                Formtaige.a.man_b.card_fight(Val(Strings.Left(e.ChangedItem.Label, 1)), 0) = True
                            Case e.ChangedItem.Value < 2
                                Dim rol As Integer
                                For rol = 0 To 4
                                    For c As Integer = 0 To 8 : Formtaige.a.man_b.card_fight(rol, c) = True : Next
                                Next rol
                        End Select
                    Case "卡片：格斗"
                        Select Case (True)
                            Case System.Text.RegularExpressions.Regex.IsMatch(Mid(e.ChangedItem.Label, 3, 1), "\d")
                                ' Wrestle cards use rows 0 to 3 of card_wrestle.
                                Formtaige.a.man_b.card_wrestle(Val(Strings.Left(e.ChangedItem.Label, 1)), Val(Mid(e.ChangedItem.Label, 3, 1))) = True
                                Formtaige.a.man_b.card_wrestle(Val(Strings.Left(e.ChangedItem.Label, 1)), 0) = True
                            Case e.ChangedItem.Value < 2
                                Dim rol As Integer
                                For rol = 0 To 3
                                    For c As Integer = 0 To 8 : Formtaige.a.man_b.card_wrestle(rol, c) = True : Next
                                Next rol
                        End Select
                    Case "卡片：称号"
                        Select Case (True)
                            Case System.Text.RegularExpressions.Regex.IsMatch(Mid(e.ChangedItem.Label, 3, 1), "\d")
                                ' Title cards share card_wrestle with rows offset by 4, so label
                                ' row 0 lands on row 4 and label row 6 on row 10.
                                Formtaige.a.man_b.card_wrestle(Val(Strings.Left(e.ChangedItem.Label, 1)) + 4, Val(Mid(e.ChangedItem.Label, 3, 1))) = True
                                Formtaige.a.man_b.card_wrestle(Val(Strings.Left(e.ChangedItem.Label, 1)) + 4, 0) = True
                            Case e.ChangedItem.Value < 2
                                Dim rol As Integer
                                ' The group reset covers only the title rows 4 to 10, leaving the
                                ' wrestle rows alone.
                                For rol = 4 To 10
                                    For c As Integer = 0 To 8 : Formtaige.a.man_b.card_wrestle(rol, c) = True : Next
                                Next rol
                        End Select
                    Case Else
                End Select
            Case "city"
                Select Case (e.ChangedItem.Label)
                    ' The city lord is read back from display text in the same way: Val on the
                    ' first 8 characters, stopping at the first non-digit after the index.
                    Case "00 城主" : Formtaige.a.city_b.host = True : Formtaige.a.modifiedcity.host = Val(Strings.Left(Formtaige.a.modifiedcity.str_host, 8))
                    Case "01 士兵" : Formtaige.a.city_b.soldier = True
                    Case "02 士气" : Formtaige.a.city_b.morale = True
                    Case "03 训练" : Formtaige.a.city_b.training = True
                    Case "04 军粮" : Formtaige.a.city_b.food = True
                    Case "05 资金" : Formtaige.a.city_b.money = True
                    Case "06 洋枪" : Formtaige.a.city_b.gun = True
                    Case "07 军马" : Formtaige.a.city_b.horse = True
                    Case "08 大筒" : Formtaige.a.city_b.cannon = True
                    Case "09 人口" : Formtaige.a.city_b.population = True
                    Case "10 收成" : Formtaige.a.city_b.crop = True
                    Case "11 收成上限" : Formtaige.a.city_b.crop_uplimit = True
                    Case "12 矿山" : Formtaige.a.city_b.mine = True
                    Case "13 矿山上限" : Formtaige.a.city_b.mine_uplimit = True
                    Case "14 防御" : Formtaige.a.city_b.defence = True
                    Case "15 民心" : Formtaige.a.city_b.peoplehonor = True
                    Case "16 交战" : Formtaige.a.city_b.battle = True
                    Case Else
                End Select

            Case Else
        End Select
    End Sub
End Class
