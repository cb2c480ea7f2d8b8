' Handles startup, shutdown, context menus and column sorting for the game named in game_choice.
' game_choice must be set before the form loads, because it picks the folder under res\KONAMI
' whose game.txt and nation.txt are read. Load fills a.nation and the a.nationid lookup from
' nation.txt, and sets a.language to Chinese; the mouse-down handlers later use a.language to
' label menu items. On each mouse press, both list views get a context menu chosen by game_choice
' and a.modifytype, and by a.modifytype1 as well for ListView2.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    Private Sub ListView2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown

        ' The menu is attached on every press, so a right-click opens the strip for the current
        ' mode; modes with no case here keep whatever strip was set last.
        Select Case game_choice
            Case "pes2009"
                Select Case a.modifytype
                    Case "mlclubplayer"
                        ListView2.ContextMenuStrip = ContextMenuStripmlclubplayer
                End Select
                ' This is checked after a.modifytype, so when both match, the player or team-name
                ' strip replaces the ML club player strip.
                Select Case a.modifytype1
                    Case "all players", "team players"
                        ListView2.ContextMenuStrip = ContextMenuStripplayer
                    Case "teamname"
                        ListView2.ContextMenuStrip = ContextMenuStripteamname
                End Select
            Case "pes2010"
                Select Case a.modifytype
                    Case "blclub", "blclubplayer"
                        ListView2.ContextMenuStrip = ContextMenuStrip2
                        Edit1aToolStripMenuItem.Visible = True
                        Edit2aToolStripMenuItem.Visible = True
                        Edit3aToolStripMenuItem.Visible = True
                        ' Languages other than Chinese and English leave the item texts as they
                        ' were.
                        Select Case a.language
                            Case "Chinese"
                                Edit1aToolStripMenuItem.Text = "修改球员信息"
                                Edit2aToolStripMenuItem.Text = "禁赛"
                                Edit3aToolStripMenuItem.Text = "解除禁赛"
                            Case "English"
                                Edit1aToolStripMenuItem.Text = "Edit Players"
                                Edit2aToolStripMenuItem.Text = "Forbidden"
                                Edit3aToolStripMenuItem.Text = "Remove Forbidden"
                        End Select
                    Case "all edit players", "all edit players +", "edit team", "team edit players", "team edit players +", "edit nation", "nation edit players", "nation edit players +"
                        ListView2.ContextMenuStrip = ContextMenuStrip2
                        Edit1aToolStripMenuItem.Visible = True
                        Edit2aToolStripMenuItem.Visible = True
                        Edit3aToolStripMenuItem.Visible = True
                        Select Case a.language
                            Case "Chinese"
                                Edit1aToolStripMenuItem.Text = "编辑球员"
                                Edit2aToolStripMenuItem.Text = "技能卡"
                                Edit3aToolStripMenuItem.Text = "集体加数"
                            Case "English"
                                Edit1aToolStripMenuItem.Text = "Player"
                                Edit2aToolStripMenuItem.Text = "Player Index"
                                Edit3aToolStripMenuItem.Text = "Group Increase"
                        End Select
                    Case "all ml players", "team ml players"
                        ListView2.ContextMenuStrip = ContextMenuStrip2
                        Edit1aToolStripMenuItem.Visible = True
                        ' In these ML modes only the first item shows; the other two stay hidden
                        ' until one of the modes above makes them visible again.
                        Edit2aToolStripMenuItem.Visible = False
                        Edit3aToolStripMenuItem.Visible = False
                        Select Case a.language
                            Case "Chinese"
                                Edit1aToolStripMenuItem.Text = "编辑球员"
                            Case "English"
                                Edit1aToolStripMenuItem.Text = "Player"
                        End Select
                End Select
        End Select

    End Sub

    Private Sub Formpes2009_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim nation_lines(), nation_line() As String
        a.language = "Chinese"
        Me.Text = game_choice
        ' Both files are read as UTF-16 from a folder named by game_choice, so a missing folder or
        ' file makes the load throw.
        a.process_of_game = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\res\KONAMI\" & game_choice & "\game.txt", System.Text.Encoding.Unicode)
        ' nation.txt: one nation a line, id, Chinese name and English name separated by tabs.
        a.nationfile_str = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\res\KONAMI\" & game_choice & "\nation.txt", System.Text.Encoding.Unicode)
        ' Blank lines are dropped. Each remaining line needs at least three tab-separated fields
        ' and a numeric first field, or the indexing or CUInt below throws.
        nation_lines = a.nationfile_str.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ReDim a.nation(nation_lines.Length - 1)
        ' Sized for ids 0 to 65535 so that an id maps straight to its index in a.nation. Ids not
        ' in the file stay 0, which is also the first nation's index.
        ReDim a.nationid(65535)
        For i = 0 To nation_lines.Length - 1
            nation_line = nation_lines(i).Split(vbTab)
            a.nation(i).id = CUInt(nation_line(0))
            a.nation(i).name_cn = nation_line(1)
            a.nation(i).name_en = nation_line(2)
            a.nation(i).name_cn_str = a.nation(i).id & vbTab & a.nation(i).name_cn
            a.nation(i).name_en_str = a.nation(i).id & vbTab & a.nation(i).name_en
            ' For a line of 5, A and B separated by tabs at index i, id is 5, name_en_str is 5, a
            ' tab and B, and nationid(5) is i. A repeated id keeps the later line's index.
            a.nationid(a.nation(i).id) = i
        Next
    End Sub

    Private Sub Formpes2009_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases a.phandle before bringing SplashScreen1 back.
        CloseHandle(a.phandle)
        SplashScreen1.Show()
    End Sub

    Private Sub Formpes2009_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The two file dialogs are released together with the form.
        openfiledialog.Dispose()
        savefiledialog.Dispose()
    End Sub

    ''' <summary>
    ''' Each item carries blank subitems past its columns; the one at Columns.Count gets the sort
    ''' key, numbers padded to eight digits so that they sort by value, as in Formnobu11pk.
    ''' </summary>
    Private Sub ListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick, ListView2.ColumnClick
        Dim listview As ListView = sender
        Dim flag As Boolean
        For Each item As ListViewItem In listview.Items
            ' For example, 12 becomes 00000012, which sorts before 00000100 as text. CLng rounds
            ' fractional values, and non-numeric text is copied unchanged.
            If IsNumeric(item.SubItems(e.Column).Text) Then
                item.SubItems(listview.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(item.SubItems(e.Column).Text)))
            Else
                item.SubItems(listview.Columns.Count).Text = item.SubItems(e.Column).Text
            End If
        Next
        ' Each list keeps one flag that flips on every click whatever the column, so the two
        ' comparers alternate per list, not per column.
        If listview Is ListView1 Then
            flag_listview1 = Not flag_listview1 : flag = flag_listview1
        Else
            flag_listview2 = Not flag_listview2 : flag = flag_listview2
        End If
        Select Case flag
            Case True
                ' Both comparers get the key subitem's index, Columns.Count, and assigning a
                ' sorter makes the ListView sort at once.
                listview.ListViewItemSorter = New ListViewItemComparer(listview.Columns.Count)
            Case False
                listview.ListViewItemSorter = New ListViewItemComparer1(listview.Columns.Count)
        End Select
        ' Clearing the sorter right after the sort keeps the new order but stops automatic
        ' re-sorting when items are added or changed.
        listview.ListViewItemSorter = Nothing
    End Sub

    Private Sub ListView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        Select Case game_choice
            Case "pes2009"
                Select Case a.modifytype
                    Case "mlclub", "mlclubplayer"
                        ListView1.ContextMenuStrip = ContextMenuStripmlclub
                    ' An empty a.modifytype gets the save-team strip.
                    Case ""
                        ListView1.ContextMenuStrip = ContextMenuStripsaveteam
                End Select
            Case "pes2010"
                Select Case a.modifytype
                    Case "blclub", "blclubplayer", "edit team", "team edit players", "team edit players +", "edit nation", "nation edit players", "nation edit players +", "ml team", "team ml players"
                        ListView1.ContextMenuStrip = ContextMenuStrip1
                        ' Edit2 edits an ML team, and Edit3 has no job.
                        Edit2ToolStripMenuItem.Visible = (a.modifytype = "ml team" Or a.modifytype = "team ml players")
                        Edit3ToolStripMenuItem.Visible = False
                        ' Languages other than Chinese and English keep the previous texts, and
                        ' Edit3 is hidden in every mode here.
                        Select Case a.language
                            Case "Chinese"
                                Edit1ToolStripMenuItem.Text = "球队成员"
                                Edit2ToolStripMenuItem.Text = "球队修改"
                            Case "English"
                                Edit1ToolStripMenuItem.Text = "Members"
                                Edit2ToolStripMenuItem.Text = "Edit Team"
                        End Select
                End Select
        End Select
    End Sub

End Class
