''' <summary>
''' Lets the user edit one person record and queue it for saving. On load, the record at userow(0)
''' is copied into a working record, the city list is filled and every change flag in save_newmen_b
''' is cleared. Edits in the property grid, the city box and the history box update the working
''' record and set matching flags. OK encodes the names and history into bytes in the code page
''' chosen by game_choice, builds fullname, sets writetype to 2 and starts the main form's Timer1.
''' Any close re-enables the main form.
''' </summary>
Public Class Dialognobu11pk_save_newmen
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'unicode转换码表
        Formnobu11pk.a.modifiedsave_newmen.firstname0_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(Formnobu11pk.a.modifiedsave_newmen.firstname, VbStrConv.TraditionalChinese))
        Formnobu11pk.a.modifiedsave_newmen.lastname0_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(Formnobu11pk.a.modifiedsave_newmen.lastname, VbStrConv.TraditionalChinese))
        Formnobu11pk.a.modifiedsave_newmen.firstname_pronunciation0_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(Formnobu11pk.a.modifiedsave_newmen.firstname_pronunciation, VbStrConv.TraditionalChinese))
        Formnobu11pk.a.modifiedsave_newmen.lastname_pronunciation0_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(Formnobu11pk.a.modifiedsave_newmen.lastname_pronunciation, VbStrConv.TraditionalChinese))
        Formnobu11pk.a.modifiedsave_newmen.history0_byte = System.Text.Encoding.Unicode.GetBytes(StrConv(Formnobu11pk.a.modifiedsave_newmen.history, VbStrConv.TraditionalChinese))
        ' A name part is cut at its first NUL only when that NUL sits at index 1 to 3, because
        ' IndexOf minus 1 must fall in 0..2. For firstname "AB" followed by NULs, IndexOf gives 2,
        ' the case value is 1, and Left keeps "AB". With no NUL (value -2), or a NUL at index 0 or
        ' at 4 or later, the whole string, NULs included, is used.
        Select Case Formnobu11pk.a.modifiedsave_newmen.firstname.IndexOf(Chr(0)) - 1
            Case 0, 1, 2
                ' The same NUL rule is applied to lastname, and the two results are joined with
                ' firstname first.
                Select Case Formnobu11pk.a.modifiedsave_newmen.lastname.IndexOf(Chr(0)) - 1
                    Case 0, 1, 2
                        Formnobu11pk.a.modifiedsave_newmen.fullname = Microsoft.VisualBasic.Left(Formnobu11pk.a.modifiedsave_newmen.firstname, Formnobu11pk.a.modifiedsave_newmen.firstname.IndexOf(Chr(0))) + Microsoft.VisualBasic.Left(Formnobu11pk.a.modifiedsave_newmen.lastname, Formnobu11pk.a.modifiedsave_newmen.lastname.IndexOf(Chr(0)))
                    Case Else
                        Formnobu11pk.a.modifiedsave_newmen.fullname = Microsoft.VisualBasic.Left(Formnobu11pk.a.modifiedsave_newmen.firstname, Formnobu11pk.a.modifiedsave_newmen.firstname.IndexOf(Chr(0))) + Formnobu11pk.a.modifiedsave_newmen.lastname
                End Select
            Case Else
                Select Case Formnobu11pk.a.modifiedsave_newmen.lastname.IndexOf(Chr(0)) - 1
                    Case 0, 1, 2
                        Formnobu11pk.a.modifiedsave_newmen.fullname = Formnobu11pk.a.modifiedsave_newmen.firstname + Microsoft.VisualBasic.Left(Formnobu11pk.a.modifiedsave_newmen.lastname, Formnobu11pk.a.modifiedsave_newmen.lastname.IndexOf(Chr(0)))
                    Case Else
                        Formnobu11pk.a.modifiedsave_newmen.fullname = Formnobu11pk.a.modifiedsave_newmen.firstname + Formnobu11pk.a.modifiedsave_newmen.lastname
                End Select
        End Select
        ' Only these two game_choice values fill the final byte arrays: 950 is the Big5 code page
        ' and 932 is Shift-JIS. The traditional-Chinese branch leaves the pronunciation bytes
        ' unchanged. Any other game_choice leaves every *_byte field as it was.
        Select Case game_choice
            Case "nobu11pktc"
                Formnobu11pk.a.modifiedsave_newmen.firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), Formnobu11pk.a.modifiedsave_newmen.firstname0_byte)
                Formnobu11pk.a.modifiedsave_newmen.lastname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), Formnobu11pk.a.modifiedsave_newmen.lastname0_byte)
                Formnobu11pk.a.modifiedsave_newmen.history_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(950), Formnobu11pk.a.modifiedsave_newmen.history0_byte)
            Case "nobu11pk"
                Formnobu11pk.a.modifiedsave_newmen.firstname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), Formnobu11pk.a.modifiedsave_newmen.firstname0_byte)
                Formnobu11pk.a.modifiedsave_newmen.lastname_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), Formnobu11pk.a.modifiedsave_newmen.lastname0_byte)
                Formnobu11pk.a.modifiedsave_newmen.firstname_pronunciation_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), Formnobu11pk.a.modifiedsave_newmen.firstname_pronunciation0_byte)
                Formnobu11pk.a.modifiedsave_newmen.lastname_pronunciation_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), Formnobu11pk.a.modifiedsave_newmen.lastname_pronunciation0_byte)
                Formnobu11pk.a.modifiedsave_newmen.history_byte = System.Text.Encoding.Convert(System.Text.Encoding.Unicode, System.Text.Encoding.GetEncoding(932), Formnobu11pk.a.modifiedsave_newmen.history0_byte)
        End Select
        ' Setting save_newmen to 2 and enabling the main form's Timer1 hands the working record
        ' back to Formnobu11pk. This dialog writes nothing into save_newmen itself.
        Formnobu11pk.a.writetype.save_newmen = 2
        Formnobu11pk.Timer1.Enabled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel only closes the dialog. Edits already made to modifiedsave_newmen and the flags stay
    ''' as they are, but writetype and Timer1 are not touched.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs on every close path (OK, Cancel or the window's close box), so the main form is
    ''' re-enabled each time.
    ''' </summary>
    Private Sub Dialognobu11pk_save_newmen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Formnobu11pk.Enabled = True
    End Sub

    Private Sub Dialognobu11pk_save_newmen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        ' The working record is taken from save_newmen at the index held in userow(0).
        Formnobu11pk.a.modifiedsave_newmen = Formnobu11pk.a.save_newmen(Formnobu11pk.a.userow(0))
        ' Items 0 to 99 hold city codes 177 to 276, each followed by a tab and cityname(i). So an
        ' item's index equals its code minus 177.
        For i As Int16 = 0 To 99
            ComboBoxbelongtocity.Items.Add(CStr((i + 177)) & vbTab & Formnobu11pk.a.cityname(i))
        Next
        ' Item 100 is the value &HFFFF, shown as "65535", which is the no-city value tested below.
        ComboBoxbelongtocity.Items.Add(&HFFFF)
        PropertyGrid1.SelectedObject = Formnobu11pk.a_save_newmen
        TextBoxhistory.Text = Formnobu11pk.a.modifiedsave_newmen.history
        ' The stored code is mapped to an item index: code 180 selects item 3, and &HFFFF selects
        ' item 100.
        If Formnobu11pk.a.modifiedsave_newmen.belongtocity = &HFFFF Then
            ComboBoxbelongtocity.SelectedIndex = 100
        Else
            ComboBoxbelongtocity.SelectedIndex = Formnobu11pk.a.modifiedsave_newmen.belongtocity - 177
        End If
        ' The flags are cleared last because setting TextBoxhistory.Text and SelectedIndex above
        ' can raise their change handlers. Those handlers set history_b and belongtocity_b to
        ' True, and clearing afterwards makes every flag start False.
        Formnobu11pk.a.save_newmen_b.appearstate_b = False
        Formnobu11pk.a.save_newmen_b.dipositionman_b = False
        Formnobu11pk.a.save_newmen_b.diposition_b = False
        Formnobu11pk.a.save_newmen_b.name_b = False
        Formnobu11pk.a.save_newmen_b.name_pronunciation_b = False
        Formnobu11pk.a.save_newmen_b.history_b = False
        Formnobu11pk.a.save_newmen_b.cg_b = False
        Formnobu11pk.a.save_newmen_b.birthyear_b = False
        Formnobu11pk.a.save_newmen_b.dieyear_b = False
        Formnobu11pk.a.save_newmen_b.sex_b = False
        Formnobu11pk.a.save_newmen_b.background_b = False
        Formnobu11pk.a.save_newmen_b.belief_b = False
        Formnobu11pk.a.save_newmen_b.father_b = False
        Formnobu11pk.a.save_newmen_b.politics_b = False
        Formnobu11pk.a.save_newmen_b.orders_b = False
        Formnobu11pk.a.save_newmen_b.intelligence_b = False
        Formnobu11pk.a.save_newmen_b.educate_b = False
        Formnobu11pk.a.save_newmen_b.acrobatics_b = False
        Formnobu11pk.a.save_newmen_b.belongtocity_b = False
        Formnobu11pk.a.save_newmen_b.friends_b = False
        Formnobu11pk.a.save_newmen_b.enemy_b = False
        Formnobu11pk.a.save_newmen_b.justice_b = False
    End Sub


    Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' The match is on the full grid label, two-digit prefix included. Surname and given name
        ' share name_b, both pronunciations share name_pronunciation_b, items 08 and 09 both set
        ' sex_b, and the three 特技 entries share acrobatics_b. Labels not listed here set no flag.
        Select Case e.ChangedItem.Label
            Case "00 登场状态"
                Formnobu11pk.a.save_newmen_b.appearstate_b = True
            Case "01 相性"
                Formnobu11pk.a.save_newmen_b.diposition_b = True
            Case "02 姓", "04 名"
                Formnobu11pk.a.save_newmen_b.name_b = True
            Case "03 姓读音", "05 名读音"
                Formnobu11pk.a.save_newmen_b.name_pronunciation_b = True
            Case "06 出生年份"
                Formnobu11pk.a.save_newmen_b.birthyear_b = True
            Case "07 死亡年份"
                Formnobu11pk.a.save_newmen_b.dieyear_b = True
            Case "08 性别", "09 仕官"
                Formnobu11pk.a.save_newmen_b.sex_b = True
            Case "10 出身"
                Formnobu11pk.a.save_newmen_b.background_b = True
            Case "11 信仰"
                Formnobu11pk.a.save_newmen_b.belief_b = True
            Case "12 政治"
                Formnobu11pk.a.save_newmen_b.politics_b = True
            Case "13 统帅"
                Formnobu11pk.a.save_newmen_b.orders_b = True
            Case "14 智力"
                Formnobu11pk.a.save_newmen_b.intelligence_b = True
            Case "15 教养"
                Formnobu11pk.a.save_newmen_b.educate_b = True
            Case "16 特技一", "17 特技二", "18 特技三"
                Formnobu11pk.a.save_newmen_b.acrobatics_b = True
            Case "19 情义"
                Formnobu11pk.a.save_newmen_b.justice_b = True
        End Select
    End Sub

    Private Sub ComboBoxbelongtocity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtocity.SelectedIndexChanged
        ' Val reads the leading digits of the item text and stops at the tab, so "180", tab, name
        ' gives 180, and the last item "65535" gives &HFFFF.
        Formnobu11pk.a.modifiedsave_newmen.belongtocity = CUInt(Val(Microsoft.VisualBasic.Left(ComboBoxbelongtocity.Text, 8)))
        Formnobu11pk.a.save_newmen_b.belongtocity_b = True
    End Sub

    Private Sub TextBoxhistory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxhistory.TextChanged
        ' Only the first 74 characters of the history are kept, stored in simplified Chinese.
        ' OK_Button_Click converts the history to traditional Chinese again before encoding it.
        Formnobu11pk.a.modifiedsave_newmen.history = StrConv(Microsoft.VisualBasic.Left(TextBoxhistory.Text, 74), VbStrConv.SimplifiedChinese)
        Formnobu11pk.a.modifiedsave_newmen.history0_byte = System.Text.Encoding.Unicode.GetBytes(Formnobu11pk.a.modifiedsave_newmen.history)
        Formnobu11pk.a.save_newmen_b.history_b = True
    End Sub
End Class
