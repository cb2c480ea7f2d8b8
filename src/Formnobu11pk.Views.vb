' Handles the main window's menus for an editor of game save data held in the shared object a. One
' handler packs the new-officer records into a byte buffer and writes it to a file the user picks.
' The 信息 handlers rebuild ListView1 as a table of one data kind and record that kind in
' a.modifytype. Each table's column 0 holds an ID or row number, which the 修改 handlers turn back
' into array indices in a.userow before opening an edit dialog and disabling this form. IDs stored
' inside records are shown as names only within fixed ranges (clans 77–176, cities 277–376,
' officers 577–2592); any other value shows as an empty cell.
Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies all 950 new-officer records into a.save_newman_byte and then offers to save that
    ''' buffer. Record J's fields sit at fixed offsets added to a base of 283*J, so for J = 2 the
    ''' base is 566 and appearstate lands at byte 598.
    ''' </summary>
    Private Sub 保存新武将存档ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 保存新武将存档ToolStripMenuItem.Click
        For J = 0 To 949
            a.save_newman_byte(32 + 283 * J) = a.save_newmen(J).appearstate
            a.save_newman_byte(293 + 283 * J) = a.save_newmen(J).diposition
            ' Text fields are fixed-width and zero-padded: first name 8 bytes at 64–71, its
            ' pronunciation 18 at 72–89, last name 8 at 90–97, its pronunciation 18 at 98–115,
            ' history 148 at 116–263. Each byte array is expected to fit its width; when it is as
            ' long as the width or longer, the padding loop runs zero times.
            For i = 0 To a.save_newmen(J).firstname_byte.Length - 1
                a.save_newman_byte(64 + i + 283 * J) = a.save_newmen(J).firstname_byte(i)
            Next i
            ' Zero-fills the rest of the 8-byte first-name slot, so a shorter new name leaves no
            ' bytes from an older, longer one behind.
            For g = a.save_newmen(J).firstname_byte.Length To 7
                a.save_newman_byte(64 + g + 283 * J) = 0
            Next g
            For n = 0 To a.save_newmen(J).lastname_byte.Length - 1
                a.save_newman_byte(90 + n + 283 * J) = a.save_newmen(J).lastname_byte(n)
            Next n
            For f = a.save_newmen(J).lastname_byte.Length To 7
                a.save_newman_byte(90 + f + 283 * J) = 0
            Next f

            For k = 0 To a.save_newmen(J).firstname_pronunciation_byte.Length - 1
                a.save_newman_byte(72 + k + 283 * J) = a.save_newmen(J).firstname_pronunciation_byte(k)
            Next k
            For i = a.save_newmen(J).firstname_pronunciation_byte.Length To 17
                a.save_newman_byte(72 + i + 283 * J) = 0
            Next i
            For h = 0 To a.save_newmen(J).lastname_pronunciation_byte.Length - 1
                a.save_newman_byte(98 + h + 283 * J) = a.save_newmen(J).lastname_pronunciation_byte(h)
            Next h
            For p = a.save_newmen(J).lastname_pronunciation_byte.Length To 17
                a.save_newman_byte(98 + p + 283 * J) = 0
            Next p

            For l = 0 To a.save_newmen(J).history_byte.Length - 1
                a.save_newman_byte(116 + l + 283 * J) = a.save_newmen(J).history_byte(l)
            Next
            ' Pads history up to offset 263; a 100-byte history, for example, gets zeros at
            ' relative bytes 100 to 147.
            For m = a.save_newmen(J).history_byte.Length To 147
                a.save_newman_byte(116 + m + 283 * J) = 0
            Next m
            ' Years are stored as two bytes, low byte first. For example, 1534 gives 1534 Mod 256
            ' = 254 and 1534 \ 256 = 5, because 5 * 256 + 254 = 1534.
            a.save_newman_byte(266 + 283 * J) = a.save_newmen(J).birthyear Mod 256
            a.save_newman_byte(267 + 283 * J) = a.save_newmen(J).birthyear \ 256
            a.save_newman_byte(268 + 283 * J) = a.save_newmen(J).dieyear Mod 256
            a.save_newman_byte(269 + 283 * J) = a.save_newmen(J).dieyear \ 256
            ' Rebuilds the packed sex byte from its parts: sex1 fills the low bits and sex2 adds
            ' 128. For example, sex1 = 1 and sex2 = 1 give 129.
            a.save_newmen(J).sex = a.save_newmen(J).sex1 + a.save_newmen(J).sex2 * 128
            a.save_newman_byte(270 + 283 * J) = a.save_newmen(J).sex
            a.save_newman_byte(272 + 283 * J) = a.save_newmen(J).background
            a.save_newman_byte(273 + 283 * J) = a.save_newmen(J).belief
            a.save_newman_byte(280 + 283 * J) = a.save_newmen(J).politics
            a.save_newman_byte(281 + 283 * J) = a.save_newmen(J).orders
            a.save_newman_byte(282 + 283 * J) = a.save_newmen(J).intelligence
            a.save_newman_byte(283 + 283 * J) = a.save_newmen(J).educate
            a.save_newman_byte(284 + 283 * J) = a.save_newmen(J).acrobatics1
            a.save_newman_byte(285 + 283 * J) = a.save_newmen(J).acrobatics2
            a.save_newman_byte(286 + 283 * J) = a.save_newmen(J).acrobatics3
            ' The city ID takes two bytes, low byte first, because it exceeds 255. For example,
            ' 300 is stored as 44 and 1.
            a.save_newman_byte(287 + 283 * J) = a.save_newmen(J).belongtocity Mod 256
            a.save_newman_byte(288 + 283 * J) = a.save_newmen(J).belongtocity \ 256
            a.save_newman_byte(294 + 283 * J) = a.save_newmen(J).justice

        Next J
        ' The save dialog starts with the name of the file that was opened, so accepting it
        ' overwrites that file.
        savefiledialog.FileName = openfiledialog.FileName
        savefiledialog.Filter = "*.11Q|*.11Q|*.*|*.*"
        If (savefiledialog.ShowDialog() = DialogResult.OK) Then
            ' Writes the whole buffer, replacing any existing content because the append flag is
            ' False. Nothing is written when the dialog is cancelled.
            My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, a.save_newman_byte, False)
        End If
        ' This flag is cleared whether or not the file was actually written.
        a.writetype.save_newmen = 0
    End Sub

    Private Sub 修改ToolStripMenuItem_MOUSEENTER(sender As System.Object, e As System.EventArgs) Handles 修改ToolStripMenuItem.MouseEnter
        ' The nine 信息 items are enabled only after a.readnobu is True. They are re-checked each
        ' time the pointer enters the 修改 menu, so they match the current state when the menu
        ' opens.
        If (a.readnobu = True) Then
            全局信息ToolStripMenuItem.Enabled = True
            势力信息ToolStripMenuItem.Enabled = True
            城市信息ToolStripMenuItem.Enabled = True
            武将信息ToolStripMenuItem.Enabled = True
            家宝信息ToolStripMenuItem.Enabled = True
            官位信息ToolStripMenuItem.Enabled = True
            役职信息ToolStripMenuItem.Enabled = True
            异名信息ToolStripMenuItem.Enabled = True
            建筑信息ToolStripMenuItem.Enabled = True
        Else
            全局信息ToolStripMenuItem.Enabled = False
            势力信息ToolStripMenuItem.Enabled = False
            城市信息ToolStripMenuItem.Enabled = False
            武将信息ToolStripMenuItem.Enabled = False
            家宝信息ToolStripMenuItem.Enabled = False
            官位信息ToolStripMenuItem.Enabled = False
            役职信息ToolStripMenuItem.Enabled = False
            异名信息ToolStripMenuItem.Enabled = False
            建筑信息ToolStripMenuItem.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Shows the global state as a single row; 全局修改 always edits row 0.
    ''' </summary>
    Private Sub 全局信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全局信息ToolStripMenuItem.Click
        a.modifytype = "general"
        ListView1.Clear()
        ListView1.Columns.Add("当前年份", 100)
        ListView1.Columns.Add("当前季节", 100)
        ListView1.Columns.Add("行动势力", 100)
        ListView1.Columns.Add("玩家势力", 100)
        ListView1.Columns.Add("可授役职势力", 100)
        ListView1.Columns.Add("朝敌势力", 100)
        ListView1.Columns.Add("朝敌季节", 100)
        ListView1.Columns.Add("佛敌势力", 100)
        ListView1.Columns.Add("佛敌季节", 100)
        ListView1.Items.Add(a.general.nowyear)
        ListView1.Items(0).SubItems.Add(a.general.nowseason)

        ' A clan ID from 77 to 176 maps to a.nation(ID - 77). For example, 80 gives a.nation(3).
        ' Any other value, such as 0, shows as an empty cell instead of indexing out of range.
        If (a.general.nownation >= 77 And a.general.nownation <= 176) Then
            ListView1.Items(0).SubItems.Add(a.nation(a.general.nownation - 77).name)
        Else
            ListView1.Items(0).SubItems.Add("")
        End If

        If (a.general.controlnation >= 77 And a.general.controlnation <= 176) Then
            ListView1.Items(0).SubItems.Add(a.nation(a.general.controlnation - 77).name)
        Else
            ListView1.Items(0).SubItems.Add("")
        End If

        If (a.general.jiangjunnation >= 77 And a.general.jiangjunnation <= 176) Then
            ListView1.Items(0).SubItems.Add(a.nation(a.general.jiangjunnation - 77).name)
        Else
            ListView1.Items(0).SubItems.Add("")
        End If

        If (a.general.chaodination >= 77 And a.general.chaodination <= 176) Then
            ListView1.Items(0).SubItems.Add(a.nation(a.general.chaodination - 77).name)
        Else
            ListView1.Items(0).SubItems.Add("")
        End If
        ' The season values are shown as stored, with no lookup.
        ListView1.Items(0).SubItems.Add(a.general.chaodiseason)

        If (a.general.fodination >= 77 And a.general.fodination <= 176) Then
            ListView1.Items(0).SubItems.Add(a.nation(a.general.fodination - 77).name)
        Else
            ListView1.Items(0).SubItems.Add("")
        End If
        ListView1.Items(0).SubItems.Add(a.general.fodiseason)

        ' Two empty subitems follow the data columns, as in every table this form builds.
        ListView1.Items(0).SubItems.Add("")
        ListView1.Items(0).SubItems.Add("")

    End Sub

    Private Sub 全局修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全局修改ToolStripMenuItem.Click
        ' The global edit ignores the selection and always hands the dialog row 0.
        ReDim a.userow(0)
        a.userow(0) = 0
        Dialognobu11pk_general.Show()
        ' The dialog is opened modelessly with Show, so this form is disabled to stop it from
        ' changing the table or the selection while editing is in progress.
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Lists the 100 clans. Column 0 shows the clan ID, i + 77, which 势力修改 converts back to an
    ''' index. The 势力 column has width 0 and holds only empty strings.
    ''' </summary>
    Private Sub 势力信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 势力信息ToolStripMenuItem.Click
        a.modifytype = "nation"
        ListView1.Clear()
        ListView1.Columns.Add("序号", 60)
        ListView1.Columns.Add("势力", 0)
        ListView1.Columns.Add("大名", 100)
        ListView1.Columns.Add("家徽", 50)
        ListView1.Columns.Add("家旗", 50)
        ListView1.Columns.Add("支配势力", 100)
        ListView1.Columns.Add("共斗盟主", 100)
        ListView1.Columns.Add("共斗目标", 100)
        ListView1.Columns.Add("共斗期间", 80)
        ListView1.Columns.Add("威望", 60)
        ListView1.Columns.Add("现在地位", 80)
        ListView1.Columns.Add("最高地位", 80)
        ListView1.Columns.Add("步武城", 100)
        ListView1.Columns.Add("朝廷贡献", 80)
        For i = 0 To 99
            ListView1.Items.Add(i + 77)
            ListView1.Items(i).SubItems.Add("")

            ' Officer IDs from 577 to 2592 map to a.man(ID - 577). For example, host 600 names
            ' a.man(23).
            If (a.nation(i).host >= 577 And a.nation(i).host <= 2592) Then
                ListView1.Items(i).SubItems.Add(a.man(a.nation(i).host - 577).fullname)
            Else
                ListView1.Items(i).SubItems.Add("")
            End If
            ListView1.Items(i).SubItems.Add(a.nation(i).badgea)
            ListView1.Items(i).SubItems.Add(a.nation(i).badgeb)
            If (a.nation(i).belongtonation >= 77 And a.nation(i).belongtonation <= 176) Then
                ListView1.Items(i).SubItems.Add(a.nation(a.nation(i).belongtonation - 77).name)
            Else
                ListView1.Items(i).SubItems.Add("")
            End If
            If (a.nation(i).together_master >= 77 And a.nation(i).together_master <= 176) Then
                ListView1.Items(i).SubItems.Add(a.nation(a.nation(i).together_master - 77).name)
            Else
                ListView1.Items(i).SubItems.Add("")
            End If

            If (a.nation(i).together_aim >= 77 And a.nation(i).together_aim <= 176) Then
                ListView1.Items(i).SubItems.Add(a.nation(a.nation(i).together_aim - 77).name)
            Else
                ListView1.Items(i).SubItems.Add("")
            End If
            ListView1.Items(i).SubItems.Add(a.nation(i).together)
            ListView1.Items(i).SubItems.Add(a.nation(i).cachet)
            ListView1.Items(i).SubItems.Add(a.nation(i).status)
            ListView1.Items(i).SubItems.Add(a.nation(i).maxstatus)
            ' City IDs from 277 to 376 map to a.city(ID - 277). For example, 300 gives a.city(23).
            If (a.nation(i).maincity >= 277 And a.nation(i).maincity <= 376) Then
                ListView1.Items(i).SubItems.Add(a.city(a.nation(i).maincity - 277).name)
            Else
                ListView1.Items(i).SubItems.Add("")
            End If
            ListView1.Items(i).SubItems.Add(a.nation(i).contribution)

            ListView1.Items(i).SubItems.Add("")
            ListView1.Items(i).SubItems.Add("")
        Next i
    End Sub

    Private Sub 势力修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 势力修改ToolStripMenuItem.Click
        ' With nothing selected, the dialog does not open.
        If (ListView1.SelectedItems.Count > 0) Then
            ' a.userow gets one slot per selected row, and a.userow_count gives the dialog the
            ' count.
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            a.userow_count = ListView1.SelectedItems.Count
            For i = 0 To (a.userow_count - 1)
                ' Val parses the clan ID from column 0 and removes the 77 offset, so a row showing
                ' 80 becomes index 3. The indices follow the order of SelectedItems.
                a.userow(i) = Val(ListView1.SelectedItems(CInt(i)).SubItems(0).Text) - 77
            Next i
            Dialognobu11pk_nation.Show()
            Me.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lists the 100 cities, with ID i + 277 in column 0. The city name column here comes from
    ''' a.cityname rather than a.city(i).name.
    ''' </summary>
    Private Sub 城市信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 城市信息ToolStripMenuItem.Click
        a.modifytype = "city"
        ListView1.Clear()
        ListView1.Columns.Add("序号", 40)
        ListView1.Columns.Add("城市", 80)
        ListView1.Columns.Add("所属势力", 100)
        ListView1.Columns.Add("城主", 100)
        ListView1.Columns.Add("剩余命令", 80)
        ListView1.Columns.Add("钱", 50)
        ListView1.Columns.Add("粮", 50)
        ListView1.Columns.Add("马", 50)
        ListView1.Columns.Add("铁炮", 50)
        ListView1.Columns.Add("大筒", 50)
        ListView1.Columns.Add("士兵", 50)
        ListView1.Columns.Add("治安", 50)
        ListView1.Columns.Add("治水", 50)
        ListView1.Columns.Add("民忠", 50)
        For i = 0 To 99
            ListView1.Items.Add(i + 277)
            ListView1.Items(i).SubItems.Add(a.cityname(i))
            If (a.city(i).belongtonation >= 77 And a.city(i).belongtonation <= 176) Then
                ListView1.Items(i).SubItems.Add(a.nation(a.city(i).belongtonation - 77).name)
            Else
                ListView1.Items(i).SubItems.Add("")
            End If
            If (a.city(i).host >= 577 And a.city(i).host <= 2592) Then
                ListView1.Items(i).SubItems.Add(a.man(a.city(i).host - 577).fullname)
            Else
                ListView1.Items(i).SubItems.Add("")
            End If
            ListView1.Items(i).SubItems.Add(a.city(i).command)
            ListView1.Items(i).SubItems.Add(a.city(i).money)
            ListView1.Items(i).SubItems.Add(a.city(i).food)
            ListView1.Items(i).SubItems.Add(a.city(i).horse)
            ListView1.Items(i).SubItems.Add(a.city(i).gun)
            ListView1.Items(i).SubItems.Add(a.city(i).bulla)
            ListView1.Items(i).SubItems.Add(a.city(i).soldier)
            ListView1.Items(i).SubItems.Add(a.city(i).peace)
            ListView1.Items(i).SubItems.Add(a.city(i).watercontrol)
            ListView1.Items(i).SubItems.Add(a.city(i).peoplehonor)

            ListView1.Items(i).SubItems.Add("")
            ListView1.Items(i).SubItems.Add("")
        Next i


    End Sub

    Private Sub 城市修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 城市修改ToolStripMenuItem.Click
        If (ListView1.SelectedItems.Count > 0) Then
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            a.userow_count = ListView1.SelectedItems.Count
            For i = 0 To (a.userow_count - 1)
                ' Reverses the 277 offset from column 0, so a row showing 300 edits city index 23.
                a.userow(i) = Val(ListView1.SelectedItems(CInt(i)).SubItems(0).Text) - 277
            Next i
            Dialognobu11pk_city.Show()
            Me.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a 40-column table of the 2016 officers. BeginUpdate and EndUpdate hold back
    ''' repainting until every row has been added.
    ''' </summary>
    Private Sub 武将信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 武将信息ToolStripMenuItem.Click
        a.modifytype = "man"
        ListView1.Clear()
        For Each t As String In New String() {"序号", "列传", "姓", "名", "出身", "信仰", "政治", "统率", "教养", "智力", "政治经验", "统率经验", "教养经验", "智力经验", "相性", "相性武将", "情义", "忠诚", "身份阶级", "异名", "特技数", "头像", "生年", "成年", "死年", "血族", "功绩", "养父", "父亲", "配偶", "所属势力", "所在城", "敌对大名", "投靠对象", "独立势力", "敌对势力", "亲近武将", "厌恶武将", "登场状态", "性别"}
            ListView1.Columns.Add(t, 60)
        Next
        ListView1.BeginUpdate()
        For i = 0 To 2015
            ' Column 0 carries the officer ID, which 武将修改 converts back with ID - 577.
            ListView1.Items.Add(i + 577)
            With ListView1.Items(i).SubItems
                .Add(a.man(i).history)
                .Add(a.man(i).firstname)
                .Add(a.man(i).lastname)
                .Add(a.man(i).background)
                .Add(a.man(i).belief)
                .Add(a.man(i).politics)
                .Add(a.man(i).orders)
                .Add(a.man(i).educate)
                .Add(a.man(i).intelligence)
                .Add(a.man(i).experienceofpolitics)
                .Add(a.man(i).experienceoforders)
                .Add(a.man(i).experienceofeducate)
                .Add(a.man(i).experienceofintelligence)
                .Add(a.man(i).diposition)
                ' manname and nationname return an empty string for an ID outside their range, so
                ' cross-references that are unset or invalid still display.
                .Add(manname(a.man(i).dipositionman))
                .Add(a.man(i).justice)
                .Add(a.man(i).honor)
                .Add(a.man(i).capacity)
                ' byname_id is used directly as an index into a.byname without a range check; the
                ' 异名 table lists IDs 0 to 254.
                .Add(a.byname(a.man(i).byname_id).byname)
                .Add(a.false2true_1byte_man(a.man(i).numberofacrobatics1))
                .Add(a.man(i).headportrait)
                .Add(a.man(i).birthyear)
                .Add(a.man(i).adultyear)
                .Add(a.man(i).dieyear)
                .Add(a.man(i).race)
                .Add(a.man(i).contributions)
                .Add(manname(a.man(i).fosterfather))
                .Add(manname(a.man(i).father))
                .Add(manname(a.man(i).wife))
                .Add(nationname(a.man(i).belongtonation))
                ' The home city falls back to an empty cell when its ID is outside 277–376.
                If a.man(i).belongtocity >= 277 And a.man(i).belongtocity <= 376 Then
                    .Add(a.cityname(a.man(i).belongtocity - 277))
                Else
                    .Add("")
                End If
                .Add(manname(a.man(i).hostileking))
                .Add(manname(a.man(i).gotoking))
                .Add(nationname(a.man(i).gangupnation))
                .Add(nationname(a.man(i).hostilenation))
                .Add(manname(a.man(i).friends))
                .Add(manname(a.man(i).enemy))
                .Add(a.man(i).appearstate1)
                ' Only sex1 Mod 4 decides the label: 0 gives 女 and anything else gives 男. For
                ' example, sex1 = 4 shows 女 and sex1 = 1 shows 男.
                .Add(IIf(a.man(i).sex1 Mod 4 = 0, "女", "男"))
                .Add("")
                .Add("")
            End With
        Next i
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' The name of officer ID 577 to 2592 (manname) or of clan ID 77 to 176 (nationname); any other
    ''' ID gives "".
    ''' </summary>
    Private Function manname(ByVal id As UInt32) As String
        ' The parameter is UInt32, so no negative ID can reach the lookup. For example, 577 gives
        ' a.man(0).fullname and 2593 gives "".
        If id >= 577 And id <= 2592 Then Return a.man(id - 577).fullname
        Return ""
    End Function
    Private Function nationname(ByVal id As UInt32) As String
        ' For example, 176 gives a.nation(99).name and 177 gives "".
        If id >= 77 And id <= 176 Then Return a.nation(id - 77).name
        Return ""
    End Function

    ''' <summary>
    ''' Lists the 630 treasures with a 1-based row number in column 0.
    ''' </summary>
    Private Sub 家宝信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 家宝信息ToolStripMenuItem.Click
        a.modifytype = "treasure"
        ListView1.Clear()
        For Each t As String In New String() {"序号", "家宝", "种类", "等级", "图像", "产地", "登场", "持有者"}
            ListView1.Columns.Add(t, 80)
        Next
        ListView1.BeginUpdate()
        For i = 0 To 629
            ' Column 0 carries the 1-based row number; 家宝修改 takes 1 off it.
            ListView1.Items.Add(i + 1)
            With ListView1.Items(i).SubItems
                .Add(a.treasure(i).name)
                .Add(a.treasure(i).kind)
                .Add(a.treasure(i).rank)
                .Add(a.treasure(i).picture)
                .Add(a.treasure(i).fromarea)
                .Add(a.treasure(i).appear)
                ' The holder may be a clan or an officer. The clan range and the officer range do
                ' not overlap, so at most one lookup returns a name. For example, hold = 100
                ' yields a.nation(23).name followed by "".
                .Add(nationname(a.treasure(i).hold) + manname(a.treasure(i).hold))
                .Add("")
                .Add("")
            End With
        Next i
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lists the 350 court titles with a 1-based row number in column 0. The holder is shown the
    ''' same way as for treasures.
    ''' </summary>
    Private Sub 官位信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 官位信息ToolStripMenuItem.Click
        a.modifytype = "officialtitle"
        ListView1.Clear()
        For Each t As String In New String() {"序号", "官位", "等级", "持有者"}
            ListView1.Columns.Add(t, 100)
        Next
        ListView1.BeginUpdate()
        For i = 0 To 349
            ListView1.Items.Add(i + 1)
            With ListView1.Items(i).SubItems
                .Add(a.officialtitle(i).name)
                .Add(a.officialtitle(i).rank)
                ' The same holder value is tried as a clan and as an officer, and the two results
                ' are joined.
                .Add(nationname(a.officialtitle(i).hold) + manname(a.officialtitle(i).hold))
                .Add("")
                .Add("")
            End With
        Next i
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lists the 75 offices with a 1-based row number in column 0.
    ''' </summary>
    Private Sub 役职信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 役职信息ToolStripMenuItem.Click
        a.modifytype = "militaryrank"
        ListView1.Clear()
        For Each t As String In New String() {"序号", "役职", "等级", "持有者"}
            ListView1.Columns.Add(t, 100)
        Next
        ListView1.BeginUpdate()
        For i = 0 To 74
            ListView1.Items.Add(i + 1)
            With ListView1.Items(i).SubItems
                .Add(a.militaryrank(i).name)
                .Add(a.militaryrank(i).rank)
                .Add(nationname(a.militaryrank(i).hold) + manname(a.militaryrank(i).hold))
                .Add("")
                .Add("")
            End With
        Next i
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lists the 255 nicknames by their raw IDs, 0 to 254, with no offset in column 0.
    ''' </summary>
    Private Sub 异名信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 异名信息ToolStripMenuItem.Click
        a.modifytype = "byname"
        ListView1.Clear()
        ListView1.Columns.Add("序号", 60)
        ListView1.Columns.Add("异名", 150)
        ListView1.BeginUpdate()
        For i = 0 To 254
            ' Column 0 carries the nickname ID that an officer's 异名 refers to.
            ListView1.Items.Add(i)
            ListView1.Items(i).SubItems.Add(a.byname(i).byname)
            ListView1.Items(i).SubItems.Add("")
            ListView1.Items(i).SubItems.Add("")
        Next i
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lists the 76 buildings with their production and durability values.
    ''' </summary>
    Private Sub 建筑信息ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 建筑信息ToolStripMenuItem.Click
        a.modifytype = "building"
        ListView1.Clear()
        For Each t As String In New String() {"序号", "建筑", "生产", "耐久"}
            ListView1.Columns.Add(t, 100)
        Next
        ListView1.BeginUpdate()
        For i = 0 To 75
            ' Column 0 carries the 1-based row number; 建筑修改 takes 1 off it.
            ListView1.Items.Add(i + 1)
            With ListView1.Items(i).SubItems
                .Add(a.building(i).name)
                .Add(a.building(i).build)
                .Add(a.building(i).solidity)
                .Add("")
                .Add("")
            End With
        Next i
        ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Selects every row in the current table, so the 修改 handlers, which read SelectedItems,
    ''' receive every index.
    ''' </summary>
    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全选ToolStripMenuItem.Click
        For i = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Sets the check marks from a.language on each hover, so the menu shows the current setting
    ''' even if a.language was changed elsewhere.
    ''' </summary>
    Private Sub 语言选择ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 语言选择ToolStripMenuItem.MouseEnter
        简体中文GBKToolStripMenuItem.Checked = (a.language = "chinese-gbk")
        繁体中文BIG5ToolStripMenuItem.Checked = (a.language = "chinese-big5")
    End Sub
    Private Sub 简体中文GBKToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 简体中文GBKToolStripMenuItem.Click
        简体中文GBKToolStripMenuItem.Checked = True
        繁体中文BIG5ToolStripMenuItem.Checked = False
        ' The two encoding items work as a pair, and this handler changes only a.language.
        a.language = "chinese-gbk"
    End Sub
    Private Sub 繁体中文BIG5ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 繁体中文BIG5ToolStripMenuItem.Click
        简体中文GBKToolStripMenuItem.Checked = False
        繁体中文BIG5ToolStripMenuItem.Checked = True
        a.language = "chinese-big5"
    End Sub

    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        ' Opens about.txt from the application folder with the shell's default program.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\about.txt")
    End Sub
    Private Sub 使用说明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 使用说明ToolStripMenuItem.Click
        ' The readme path includes game_choice as a folder name under readme\KOEI.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\readme\KOEI\" & game_choice & "\readme.txt")
    End Sub
    Private Sub 更新历史ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 更新历史ToolStripMenuItem.Click
        ' Opens history.txt from the application folder with the shell's default program.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\history.txt")
    End Sub

End Class
