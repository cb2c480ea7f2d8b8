''' <summary>
''' Edits one nation record of the loaded game data through a dialog. On load it points
''' Formnobu11pk.a.modifiednation at the entry chosen by userow(0), fills combo boxes, a
''' PropertyGrid and a relations ListView from it, and then clears every nation_b flag. Each later
''' edit writes into modifiednation and sets the matching _b flag, so the flags record which fields
''' the user touched. OK sets writetype.nation to 2 and enables the main form's Timer1, which leaves
''' the rest of the work to the main form. Closing by either button re-enables the main form.
''' </summary>
Public Class Dialognobu11pk_nation
  Dim flag_propertygrid1 As Boolean
  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    Formnobu11pk.a.writetype.nation = &H2
    Formnobu11pk.Timer1.Enabled = True
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub Dialognobu11pk_nation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    ' Runs on every close, whether through OK, Cancel or the window's close box.
    Formnobu11pk.Enabled = True
  End Sub

  Private Sub Dialognobu11pk_nation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim I As Short
    Me.Text = game_choice
    ' Every later edit goes through modifiednation, so it is assigned before any control is
    ' filled.
    Formnobu11pk.a.modifiednation = Formnobu11pk.a.nation(Formnobu11pk.a.userow(0))

    ' Each man's ID is his index plus 577, so the 2016 entries cover IDs 577 to 2592. The tab
    ' separates the numeric prefix that the change handlers read back.
    For I = 0 To 2015
      ComboBoxhost.Items.Add(CStr(I + 577) + Chr(&H9) + Formnobu11pk.a.man(I).fullname)
    Next
    ' This extra last entry, at index 2016, stands for any value outside the known ID range.
    ComboBoxhost.Items.Add(65535)
    For I = 0 To 99
      ' Nation IDs are index plus 77 (77 to 176) and city IDs are index plus 277 (277 to 376).
      ComboBoxbelongtonation.Items.Add(CStr(I + 77) + Chr(&H9) + Formnobu11pk.a.nation(I).name)
      ComboBoxtogethermaster.Items.Add(CStr(I + 77) + Chr(&H9) + Formnobu11pk.a.nation(I).name)
      ComboBoxtogetheraim.Items.Add(CStr(I + 77) + Chr(&H9) + Formnobu11pk.a.nation(I).name)
      ComboBoxmaincity.Items.Add(CStr(I + 277) + Chr(&H9) + Formnobu11pk.a.city(I).name)
    Next
    ComboBoxbelongtonation.Items.Add(65535)
    ComboBoxtogethermaster.Items.Add(65535)
    ComboBoxtogetheraim.Items.Add(65535)
    ComboBoxmaincity.Items.Add(65535)
    PropertyGrid1.SelectedObject = Formnobu11pk.a_nation
    PropertyGrid1.CollapseAllGridItems()
    ' An in-range ID maps straight to its index, so host 600 selects index 23. Any other value
    ' selects the trailing 65535 entry. Setting SelectedIndex fires the change handlers, which
    ' write the value back and set the _b flags.
    If Formnobu11pk.a.modifiednation.host >= 577 And Formnobu11pk.a.modifiednation.host <= 2592 Then
      ComboBoxhost.SelectedIndex = Formnobu11pk.a.modifiednation.host - 577
    Else
      ComboBoxhost.SelectedIndex = 2016
    End If
    If Formnobu11pk.a.modifiednation.belongtonation >= 77 And Formnobu11pk.a.modifiednation.belongtonation <= 176 Then
      ComboBoxbelongtonation.SelectedIndex = Formnobu11pk.a.modifiednation.belongtonation - 77
    Else
      ComboBoxbelongtonation.SelectedIndex = 100
    End If
    If Formnobu11pk.a.modifiednation.together_master >= 77 And Formnobu11pk.a.modifiednation.together_master <= 176 Then
      ComboBoxtogethermaster.SelectedIndex = Formnobu11pk.a.modifiednation.together_master - 77
    Else
      ComboBoxtogethermaster.SelectedIndex = 100
    End If
    If Formnobu11pk.a.modifiednation.together_aim >= 77 And Formnobu11pk.a.modifiednation.together_aim <= 176 Then
      ComboBoxtogetheraim.SelectedIndex = Formnobu11pk.a.modifiednation.together_aim - 77
    Else
      ComboBoxtogetheraim.SelectedIndex = 100
    End If
    If Formnobu11pk.a.modifiednation.maincity >= 277 And Formnobu11pk.a.modifiednation.maincity <= 376 Then
      ComboBoxmaincity.SelectedIndex = Formnobu11pk.a.modifiednation.maincity - 277
    Else
      ComboBoxmaincity.SelectedIndex = 100
    End If

    ' Five columns are shown, but each row gets six subitems. The last, unseen subitem holds the
    ' padded sort key used by ColumnClick.
    ListView1.Clear()
    ListView1.Columns.Add("序号", 50)
    ListView1.Columns.Add("势力", 100)
    ListView1.Columns.Add("对本家友好", 100)
    ListView1.Columns.Add("同盟", 50)
    ListView1.Columns.Add("婚姻", 50)
    For I = 0 To 99
      ' The row text is the nation ID, not its index. The handlers below subtract 77 to get back
      ' to the array index.
      ListView1.Items.Add(CStr((I) + 77))
      ListView1.Items(I).SubItems.Add(Formnobu11pk.a.nation(I).name)
      ListView1.Items(I).SubItems.Add(Formnobu11pk.a.modifiednation.amity(I))
      ListView1.Items(I).SubItems.Add(Formnobu11pk.a.modifiednation.league(I))
      ListView1.Items(I).SubItems.Add(Formnobu11pk.a.modifiednation.marriage1(I))
      ListView1.Items(I).SubItems.Add("")
      ListView1.Items(I).SubItems.Add("")
    Next

    ' This reset must come after the SelectedIndex assignments above. Those fire the change
    ' handlers and set host_b and the other flags, and without this reset the initial state would
    ' be reported as user edits.
    Formnobu11pk.a.nation_b.id_b = False
    Formnobu11pk.a.nation_b.badgea_b = False
    Formnobu11pk.a.nation_b.badgeb_b = False
    Formnobu11pk.a.nation_b.host_b = False
    Formnobu11pk.a.nation_b.amity_b = False
    Formnobu11pk.a.nation_b.flag_league_b = False
    Formnobu11pk.a.nation_b.league_b = False
    Formnobu11pk.a.nation_b.marriage_b = False
    Formnobu11pk.a.nation_b.belongtonation_b = False
    Formnobu11pk.a.nation_b.together_master_b = False
    Formnobu11pk.a.nation_b.together_aim_b = False
    Formnobu11pk.a.nation_b.together_b = False
    Formnobu11pk.a.nation_b.cachet_b = False
    Formnobu11pk.a.nation_b.status_b = False
    Formnobu11pk.a.nation_b.maxstatus_b = False
    Formnobu11pk.a.nation_b.maincity_b = False
    Formnobu11pk.a.nation_b.contribution_b = False
  End Sub

  Private Sub PropertyGrid1_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
    ' Matching is on the exact grid label text, so renaming a property in the a_nation object
    ' breaks the flag here. Labels not listed set no flag.
    Select Case e.ChangedItem.Label
      Case "01 家徽"
        Formnobu11pk.a.nation_b.badgea_b = True
      Case "02 家旗"
        Formnobu11pk.a.nation_b.badgeb_b = True
      Case "03 共斗期间"
        Formnobu11pk.a.nation_b.together_b = True
      Case "04 威望"
        Formnobu11pk.a.nation_b.cachet_b = True
      Case "05 现在地位"
        Formnobu11pk.a.nation_b.status_b = True
      Case "06 曾经达到过的最高地位"
        Formnobu11pk.a.nation_b.maxstatus_b = True
      Case "07 朝廷贡献"
        Formnobu11pk.a.nation_b.contribution_b = True
    End Select
  End Sub

  Private Sub ComboBoxhost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxhost.SelectedIndexChanged
    ' Val reads the leading number and stops at the tab, so "600<tab>name" gives 600 and the
    ' sentinel entry gives 65535. Left limits the read to the first 8 characters.
    Formnobu11pk.a.modifiednation.host = Val(Microsoft.VisualBasic.Left(ComboBoxhost.Text, 8))
    Formnobu11pk.a.nation_b.host_b = True
  End Sub

  Private Sub ComboBoxbelongtonation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxbelongtonation.SelectedIndexChanged
    Formnobu11pk.a.modifiednation.belongtonation = Val(Microsoft.VisualBasic.Left(ComboBoxbelongtonation.Text, 8))
    Formnobu11pk.a.nation_b.belongtonation_b = True
  End Sub

  Private Sub ComboBoxtogethermaster_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxtogethermaster.SelectedIndexChanged
    Formnobu11pk.a.modifiednation.together_master = Val(Microsoft.VisualBasic.Left(ComboBoxtogethermaster.Text, 8))
    Formnobu11pk.a.nation_b.together_master_b = True
  End Sub

  Private Sub ComboBoxtogetheraim_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxtogetheraim.SelectedIndexChanged
    Formnobu11pk.a.modifiednation.together_aim = Val(Microsoft.VisualBasic.Left(ComboBoxtogetheraim.Text, 8))
    Formnobu11pk.a.nation_b.together_aim_b = True
  End Sub

  Private Sub ComboBoxmaincity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxmaincity.SelectedIndexChanged
    Formnobu11pk.a.modifiednation.maincity = Val(Microsoft.VisualBasic.Left(ComboBoxmaincity.Text, 8))
    Formnobu11pk.a.nation_b.maincity_b = True
  End Sub

  ''' <summary>
  ''' Shared by every column. Each click flips it, so successive clicks alternate between the two
  ''' comparer types whatever column is clicked.
  ''' </summary>
  Dim flag As Boolean
  Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
    Dim I As Short
    Select Case e.Column
      ' For the numeric columns, the clicked value is written into the unseen sixth subitem (index
      ' Columns.Count, which is 5) as an 8-digit zero-padded string. Text order then matches
      ' numeric order: 85 becomes 00000085 and sorts before 00000100.
      Case 0, 2, 3, 4
        For I = 0 To ListView1.Items.Count - 1
          ListView1.Items(I).SubItems.Item(ListView1.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(ListView1.Items(I).SubItems.Item(e.Column).Text)))
        Next
        Select Case flag
          Case 0
            flag = True
            ListView1.ListViewItemSorter = New ListViewItemComparer(ListView1.Columns.Count)
          Case True
            flag = False
            ListView1.ListViewItemSorter = New ListViewItemComparer1(ListView1.Columns.Count)
        End Select
      Case Else
        Select Case flag
          Case 0
            flag = True
            ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
          Case True
            flag = False
            ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
        End Select
    End Select
    ' Assigning ListViewItemSorter sorts the list right away. Clearing it afterwards keeps the new
    ' order without re-sorting when rows change later.
    ListView1.ListViewItemSorter = Nothing
  End Sub

  Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
    If ListView1.SelectedItems.Count > 0 Then
      ' Only the first selected row feeds the text boxes. The row text minus 77 gives the array
      ' index, so row 80 reads amity(3).
      TextBoxamity.Text = Formnobu11pk.a.modifiednation.amity(Val(ListView1.SelectedItems(0).Text) - 77)
      TextBoxleague.Text = Formnobu11pk.a.modifiednation.league(Val(ListView1.SelectedItems(0).Text) - 77)
      TextBoxmarriage.Text = Formnobu11pk.a.modifiednation.marriage1(Val(ListView1.SelectedItems(0).Text) - 77)
    End If
  End Sub

  Private Sub Buttonamity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonamity.Click
    Dim I As Short
    If ListView1.SelectedItems.Count > 0 Then
      ' The same text box value goes to every selected row, both into the visible cell and into
      ' the array at the index taken from the row's ID.
      For I = 0 To ListView1.SelectedItems.Count - 1
        ListView1.SelectedItems(I).SubItems(2).Text = TextBoxamity.Text
        Formnobu11pk.a.modifiednation.amity(Val(ListView1.SelectedItems(I).Text) - 77) = Val(TextBoxamity.Text)
      Next
      Formnobu11pk.a.nation_b.amity_b = True
    End If
  End Sub

  Private Sub Buttonleague_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonleague.Click
    Dim I As Short
    If ListView1.SelectedItems.Count > 0 Then
      For I = 0 To ListView1.SelectedItems.Count - 1
        ListView1.SelectedItems(I).SubItems(3).Text = TextBoxleague.Text
        Formnobu11pk.a.modifiednation.league(Val(ListView1.SelectedItems(I).Text) - 77) = Val(TextBoxleague.Text)
        ' flag_league follows the league value: 0 clears it, and any nonzero value sets it to 1.
        If Val(TextBoxleague.Text) = 0 Then
          Formnobu11pk.a.modifiednation.flag_league(Val(ListView1.SelectedItems(I).Text) - 77) = 0
        Else
          Formnobu11pk.a.modifiednation.flag_league(Val(ListView1.SelectedItems(I).Text) - 77) = 1
        End If
      Next
      Formnobu11pk.a.nation_b.league_b = True
    End If
  End Sub

  Private Sub Buttonmarrige_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonmarrige.Click
    Dim I As Short
    If ListView1.SelectedItems.Count > 0 Then
      For I = 0 To ListView1.SelectedItems.Count - 1
        ' Writes to marriage1, the same array the ListView's last visible column was filled from.
        ListView1.SelectedItems(I).SubItems(4).Text = TextBoxmarriage.Text
        Formnobu11pk.a.modifiednation.marriage1(Val(ListView1.SelectedItems(I).Text) - 77) = Val(TextBoxmarriage.Text)
      Next
      Formnobu11pk.a.nation_b.marriage_b = True
    End If
  End Sub
End Class
