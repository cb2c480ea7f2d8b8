' Handles events for ListView1 and the file menu, each branching on the shared a.modifytype string
' that selects which kind of record the list shows. A column-header click sorts the rows. Numeric
' columns are first copied, zero-padded, into an extra subitem past the last column so that a text
' comparison orders them by number. The sorter alternates between ListViewItemComparer and
' ListViewItemComparer1 through the shared a.flag_listview1. A mouse-down swaps in the context
' menu for the current mode, and hovering the file menu enables or disables items according to
' a.readnobu.
Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sorting is a side effect of assigning ListViewItemSorter, which makes the ListView re-sort
    ''' at once, and the sorter is cleared again at the end. Modes with no case here, such as
    ''' "general", sort nothing and leave a.flag_listview1 as it was.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' The mode decides which column indexes count as numeric, so each index list below must
        ' match the column layout loaded for that mode.
        Select Case a.modifytype
            Case "nation"
                ' The listed columns hold numbers and are sorted through the padded copy, while
                ' every other column goes to the comparer with its own text.
                Select Case e.Column
                    Case 0, 3, 4, 8, 9, 13
                        ' With no items the range 0 To -1 is empty and the loop does not run; the
                        ' Short index limits this to item counts that fit in a Short.
                        For i As Short = 0 To CShort(ListView1.Items.Count - 1)
                            ' This writes into the subitem whose index equals Columns.Count, one
                            ' past the last visible column, so every item must already carry that
                            ' extra subitem or the index throws. Val reads the leading number of
                            ' the cell text and CLng rounds it to a whole number. "{0:d8}" then
                            ' pads it to eight digits: "123" becomes "00000123" and an empty cell
                            ' becomes "00000000". As text, "00000123" now sorts before "00001000",
                            ' whereas "123" would sort after "1000".
                            ListView1.Items(i).SubItems(Me.ListView1.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(Me.ListView1.Items(i).SubItems(e.Column).Text)))
                        Next
                        'ListViewItemComparer要求Compare函数只能返回-1、0、1，不能随意返回数字或字符串
                        '我们可以再创建一个类，这个类只比较最后添加的一列
                        Select Case a.flag_listview1
                            ' The flag is shared by all columns and modes, so successive clicks
                            ' alternate between the two comparer types whichever column is
                            ' clicked. For example, with the flag False, clicking column 3 uses
                            ' ListViewItemComparer and sets the flag True; a following click on
                            ' column 5 then uses ListViewItemComparer1.
                            Case False
                                a.flag_listview1 = True
                                ' Passing Columns.Count points the comparer at the padded helper
                                ' subitem rather than at the clicked column.
                                ListView1.ListViewItemSorter = New ListViewItemComparer(Me.ListView1.Columns.Count)
                            Case True
                                a.flag_listview1 = False
                                ListView1.ListViewItemSorter = New ListViewItemComparer1(Me.ListView1.Columns.Count)
                        End Select
                    Case Else
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                ' Columns outside the numeric list are compared on the clicked
                                ' column's own text, with no padding step.
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                            Case True
                                a.flag_listview1 = False
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                        End Select
                End Select
            ' Same scheme as "nation" with eight-digit padding; here only columns 1 to 3 are
            ' compared on their own text.
            Case "city"
                Select Case e.Column
                    Case 0, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13
                        For i As Short = 0 To CShort(ListView1.Items.Count - 1)
                            ListView1.Items(i).SubItems(Me.ListView1.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(Me.ListView1.Items(i).SubItems(e.Column).Text)))
                        Next
                        'ListViewItemComparer要求Compare函数只能返回-1、0、1，不能随意返回数字或字符串
                        '我们可以再创建一个类，这个类只比较最后添加的一列
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                ListView1.ListViewItemSorter = New ListViewItemComparer(Me.ListView1.Columns.Count)
                            Case True
                                a.flag_listview1 = False
                                ListView1.ListViewItemSorter = New ListViewItemComparer1(Me.ListView1.Columns.Count)
                        End Select
                    Case Else
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                            Case True
                                a.flag_listview1 = False
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                        End Select
                End Select
            ' This mode pads to four digits instead of eight.
            Case "man"
                Select Case e.Column
                    Case 0, 1, 6, 7, 8, 9, 10, 11, 12, 13, 14, 16, 17, 20, 21, 22, 23, 24, 25, 26
                        For i As Short = 0 To CShort(ListView1.Items.Count - 1)
                            ' "{0:d4}" pads to at least four digits, so 7 becomes "0007"; a longer
                            ' value such as 12345 is kept whole, not cut.
                            ListView1.Items(i).SubItems(Me.ListView1.Columns.Count).Text = String.Format("{0:d4}", CLng(Val(Me.ListView1.Items(i).SubItems(e.Column).Text)))
                        Next
                        'ListViewItemComparer要求Compare函数只能返回-1、0、1，不能随意返回数字或字符串
                        '我们可以再创建一个类，这个类只比较最后添加的一列
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                ListView1.ListViewItemSorter = New ListViewItemComparer(Me.ListView1.Columns.Count)
                            Case True
                                a.flag_listview1 = False
                                ListView1.ListViewItemSorter = New ListViewItemComparer1(Me.ListView1.Columns.Count)
                        End Select
                    Case Else
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                            Case True
                                a.flag_listview1 = False
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                        End Select
                End Select
            ' Columns 0 and 2 to 6 go through the four-digit padded copy, and column 1 is compared
            ' on its own text.
            Case "treasure"
                Select Case e.Column
                    Case 0, 2, 3, 4, 5, 6
                        For i As Short = 0 To CShort(ListView1.Items.Count - 1)
                            ListView1.Items(i).SubItems(Me.ListView1.Columns.Count).Text = String.Format("{0:d4}", CLng(Val(Me.ListView1.Items(i).SubItems(e.Column).Text)))
                        Next
                        'ListViewItemComparer要求Compare函数只能返回-1、0、1，不能随意返回数字或字符串
                        '我们可以再创建一个类，这个类只比较最后添加的一列
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                ListView1.ListViewItemSorter = New ListViewItemComparer(Me.ListView1.Columns.Count)
                            Case True
                                a.flag_listview1 = False
                                ListView1.ListViewItemSorter = New ListViewItemComparer1(Me.ListView1.Columns.Count)
                        End Select
                    Case Else
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                            Case True
                                a.flag_listview1 = False
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                        End Select
                End Select
            ' Both modes share one column layout, in which columns 0 and 2 are numeric and padded
            ' to four digits.
            Case "officialtitle", "militaryrank"
                Select Case e.Column
                    Case 0, 2
                        For i As Short = 0 To CShort(ListView1.Items.Count - 1)
                            ListView1.Items(i).SubItems(Me.ListView1.Columns.Count).Text = String.Format("{0:d4}", CLng(Val(Me.ListView1.Items(i).SubItems(e.Column).Text)))
                        Next
                        'ListViewItemComparer要求Compare函数只能返回-1、0、1，不能随意返回数字或字符串
                        '我们可以再创建一个类，这个类只比较最后添加的一列
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                ListView1.ListViewItemSorter = New ListViewItemComparer(Me.ListView1.Columns.Count)
                            Case True
                                a.flag_listview1 = False
                                ListView1.ListViewItemSorter = New ListViewItemComparer1(Me.ListView1.Columns.Count)
                        End Select
                    Case Else
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                            Case True
                                a.flag_listview1 = False
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                        End Select
                End Select
            ' Only column 0 is treated as numeric here, padded to eight digits; every other column
            ' is compared on its own text.
            Case "byname"
                Select Case e.Column
                    Case 0
                        For i As Short = 0 To CShort(ListView1.Items.Count - 1)
                            ListView1.Items(i).SubItems(Me.ListView1.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(Me.ListView1.Items(i).SubItems(e.Column).Text)))
                        Next
                        'ListViewItemComparer要求Compare函数只能返回-1、0、1，不能随意返回数字或字符串
                        '我们可以再创建一个类，这个类只比较最后添加的一列
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                ListView1.ListViewItemSorter = New ListViewItemComparer(Me.ListView1.Columns.Count)
                            Case True
                                a.flag_listview1 = False
                                ListView1.ListViewItemSorter = New ListViewItemComparer1(Me.ListView1.Columns.Count)
                        End Select
                    Case Else
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                            Case True
                                a.flag_listview1 = False
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                        End Select
                End Select
            ' Columns 0, 1 and 3 are numeric with eight-digit padding; the rest are compared on
            ' their own text.
            Case "building"
                Select Case e.Column
                    Case 0, 1, 3
                        For i As Short = 0 To CShort(ListView1.Items.Count - 1)
                            ListView1.Items(i).SubItems(Me.ListView1.Columns.Count).Text = String.Format("{0:d8}", CLng(Val(Me.ListView1.Items(i).SubItems(e.Column).Text)))
                        Next
                        'ListViewItemComparer要求Compare函数只能返回-1、0、1，不能随意返回数字或字符串
                        '我们可以再创建一个类，这个类只比较最后添加的一列
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                ListView1.ListViewItemSorter = New ListViewItemComparer(Me.ListView1.Columns.Count)
                            Case True
                                a.flag_listview1 = False
                                ListView1.ListViewItemSorter = New ListViewItemComparer1(Me.ListView1.Columns.Count)
                        End Select
                    Case Else
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                            Case True
                                a.flag_listview1 = False
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                        End Select
                End Select
            ' Columns 0, 3 to 9 and 18 go through the four-digit padded copy.
            Case "save_newmen"
                Select Case e.Column
                    Case 0, 3, 4, 5, 6, 7, 8, 9, 18
                        For i As Short = 0 To CShort(ListView1.Items.Count - 1)
                            ListView1.Items(i).SubItems(Me.ListView1.Columns.Count).Text = String.Format("{0:d4}", CLng(Val(Me.ListView1.Items(i).SubItems(e.Column).Text)))
                        Next
                        'ListViewItemComparer要求Compare函数只能返回-1、0、1，不能随意返回数字或字符串
                        '我们可以再创建一个类，这个类只比较最后添加的一列
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                ListView1.ListViewItemSorter = New ListViewItemComparer(Me.ListView1.Columns.Count)
                            Case True
                                a.flag_listview1 = False
                                ListView1.ListViewItemSorter = New ListViewItemComparer1(Me.ListView1.Columns.Count)
                        End Select
                    Case Else
                        Select Case a.flag_listview1
                            Case False
                                a.flag_listview1 = True
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                            Case True
                                a.flag_listview1 = False
                                Me.ListView1.ListViewItemSorter = New ListViewItemComparer1(e.Column)
                        End Select
                End Select
        End Select
        ' The assignment above has already reordered the items, so clearing the sorter keeps that
        ' order. It also means the list does not re-sort itself when items are added or changed
        ' later, and the next header click must assign a sorter again.
        Me.ListView1.ListViewItemSorter = Nothing

    End Sub

    ''' <summary>
    ''' The context menu is chosen on mouse down from a.modifytype, so the list's right-click menu
    ''' offers the commands for the kind of record currently shown. A mode not listed here keeps
    ''' whichever menu was assigned before.
    ''' </summary>
    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        Select Case a.modifytype
            Case "general"
                ListView1.ContextMenuStrip = ContextMenuStripgeneral
            Case "nation"
                ListView1.ContextMenuStrip = ContextMenuStripnation
            Case "city"
                ListView1.ContextMenuStrip = ContextMenuStripcity
            Case "man"
                ListView1.ContextMenuStrip = ContextMenuStripman
            Case "treasure"
                ListView1.ContextMenuStrip = ContextMenuStriptreasure
            Case "officialtitle"
                ListView1.ContextMenuStrip = ContextMenuStripofficialtitle
            Case "militaryrank"
                ListView1.ContextMenuStrip = ContextMenuStripmilitaryrank
            Case "byname"
                ListView1.ContextMenuStrip = ContextMenuStripbyname
            Case "building"
                ListView1.ContextMenuStrip = ContextMenuStripbuilding
            ' The "save_newmen" mode uses ContextMenuStripnewmen, whose name does not follow the
            ' mode string.
            Case "save_newmen"
                ListView1.ContextMenuStrip = ContextMenuStripnewmen
        End Select
    End Sub

    ''' <summary>
    ''' This runs each time the pointer enters the file menu, so the items' Enabled state follows
    ''' the current value of a.readnobu whenever the menu is opened.
    ''' </summary>
    Private Sub 文件ToolStripMenuItem_MOUSEENTER(ByVal sender As Object, ByVal e As System.EventArgs) Handles 文件ToolStripMenuItem.MouseEnter
        ' When a.readnobu is True, 内存写入ToolStripMenuItem is enabled and 保存新武将存档ToolStripMenuItem
        ' is disabled.
        If a.readnobu = True Then
            Me.内存写入ToolStripMenuItem.Enabled = True
            Me.保存新武将存档ToolStripMenuItem.Enabled = False
        Else
            ' Only 内存写入ToolStripMenuItem is changed on this path; 保存新武将存档ToolStripMenuItem keeps
            ' whatever Enabled state it already had.
            Me.内存写入ToolStripMenuItem.Enabled = False
        End If
    End Sub
End Class
