' Menu handlers for the main form, which show club and squad data from the shared object a in the
' reused grid DataGridViewpes, open editing dialogs, patch bytes in the game process and open help
' files. Each grid handler branches on game_choice for the row count, column layout and where
' values come from, and on a.language for header text. It also sets a.modifytype to the kind of
' table now shown. The squad view reads the club chosen by a.userow(0), so that index must already
' be valid. The training toggle stores the game's original bytes in a.rude when checked and writes
' them back when unchecked, so the checked branch has to run before the restore means anything.
Partial Public Class Formpes
    Inherits System.Windows.Forms.Form

#Region "全局菜单2013"
    ''' <summary>
    ''' Fills the grid with one row per club. The pes5, pes6 and we2007 branch writes 80 rows: it
    ''' hides the name column, fills abbreviation, money and transfer count, and marks the
    ''' controlled club. The pes2008 branch writes 100 rows with full names and hides the
    ''' abbreviation and control columns.
    ''' </summary>
    Private Sub 球队信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 球队信息ToolStripMenuItem.Click
        Select Case game_choice
            Case "pes5", "pes6", "we2007"

                a.modifytype = "club"
                ' The loop below writes rows 0 to 79, so this count must match it. Writing to an
                ' index past RowCount makes Item throw.
                DataGridViewpes.RowCount = 80
                DataGridViewpes.ColumnCount = 6
                DataGridViewpes.Columns(0).Width = 60
                DataGridViewpes.Columns(1).Width = 200
                Select Case a.language
                    Case "Chinese"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "序号"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "球队"
                        ' The grid is reused by every handler, so this visibility stays set until
                        ' another handler changes it. The squad handler sets column 1 back to
                        ' Visible = True for that reason.
                        DataGridViewpes.Columns(1).Visible = False
                        DataGridViewpes.Columns(2).HeaderCell.Value = "缩写"
                        DataGridViewpes.Columns(3).HeaderCell.Value = "资金"
                        DataGridViewpes.Columns(4).HeaderCell.Value = "转会余额"
                        DataGridViewpes.Columns(5).HeaderCell.Value = "控制"
                    Case "English"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "Number"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "Club"
                        DataGridViewpes.Columns(1).Visible = False
                        DataGridViewpes.Columns(2).HeaderCell.Value = "Abbreviate"
                        DataGridViewpes.Columns(3).HeaderCell.Value = "Money"
                        DataGridViewpes.Columns(4).HeaderCell.Value = "Transfer"
                        DataGridViewpes.Columns(5).HeaderCell.Value = "Control"
                End Select
                ' Column 1 gets an empty string here because the name column is hidden in this
                ' layout.
                For i As Short = 0 To 79
                    DataGridViewpes.Item(0, i).Value = i
                    DataGridViewpes.Item(1, i).Value = ""
                    DataGridViewpes.Item(2, i).Value = a.club(i).abbreviate
                    DataGridViewpes.Item(3, i).Value = a.club(i).mlmoney
                    DataGridViewpes.Item(4, i).Value = a.club(i).numberoftransfer
                    ' A club is marked Ο only when its abbreviation equals a.rude.controlclub as a
                    ' string. Every other club gets ×. If two clubs share that abbreviation, both
                    ' are marked.
                    If a.club(i).abbreviate = a.rude.controlclub Then
                        DataGridViewpes.Item(5, i).Value = "Ο"
                    Else
                        DataGridViewpes.Item(5, i).Value = "×"
                    End If
                Next
            ' All three pes2008 versions share one layout. It has 100 clubs instead of 80, and
            ' each row shows a full name instead of an abbreviation.
            Case "pes2008 v1.1", "pes2008 v1.0", "pes2008 v1.2"
                a.modifytype = "club"
                DataGridViewpes.RowCount = 100
                DataGridViewpes.ColumnCount = 6
                DataGridViewpes.Columns(0).Width = 60
                DataGridViewpes.Columns(1).Width = 200
                Select Case a.language
                    Case "Chinese"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "序号"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "球队"
                        DataGridViewpes.Columns(2).HeaderCell.Value = "缩写"
                        ' Abbreviation and control are hidden because this branch never fills
                        ' them. The matching English branch does the same for both columns.
                        DataGridViewpes.Columns(2).Visible = False
                        DataGridViewpes.Columns(3).HeaderCell.Value = "资金"
                        DataGridViewpes.Columns(4).HeaderCell.Value = "转会余额"
                        DataGridViewpes.Columns(5).HeaderCell.Value = "控制"
                        DataGridViewpes.Columns(5).Visible = False
                    Case "English"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "Number"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "Club"
                        DataGridViewpes.Columns(2).HeaderCell.Value = "Abbreviate"
                        DataGridViewpes.Columns(2).Visible = False
                        DataGridViewpes.Columns(3).HeaderCell.Value = "Money"
                        DataGridViewpes.Columns(4).HeaderCell.Value = "Transfer"
                        DataGridViewpes.Columns(5).HeaderCell.Value = "Control"
                        DataGridViewpes.Columns(5).Visible = False
                End Select
                ' Only columns 0, 1, 3 and 4 are written per row. Columns 2 and 5 are the hidden
                ' ones set above.
                For i As Short = 0 To 99
                    DataGridViewpes.Item(0, i).Value = i
                    DataGridViewpes.Item(1, i).Value = a.club(i).fullname
                    DataGridViewpes.Item(3, i).Value = a.club(i).mlmoney
                    DataGridViewpes.Item(4, i).Value = a.club(i).numberoftransfer
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Show opens the dialog modelessly, so disabling this form is what keeps input on the dialog.
    ''' This handler never re-enables the form.
    ''' </summary>
    Private Sub 球队修改ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 球队修改ToolStripMenuItem.Click
        Dialogclub.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Lists the 32 squad slots of club a.userow(0): player name, raw id, state, tire, physical
    ''' force, contract and wage. pes5, pes6 and we2007 resolve names from two id ranges. pes2008
    ''' maps ids through the a.id table.
    ''' </summary>
    Private Sub 成员修改ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 成员信息ToolStripMenuItem.Click
        Select Case game_choice
            Case "pes5"
                a.modifytype = "club_member"
                ' A squad is always shown as 32 rows here, matching the 0 to 31 loop. Empty slots
                ' still get a row.
                DataGridViewpes.RowCount = 32
                DataGridViewpes.ColumnCount = 8
                DataGridViewpes.Columns(0).Width = 60
                DataGridViewpes.Columns(1).Width = 200
                Select Case a.language
                    Case "Chinese"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "序号"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "球员"
                        ' Column 1 may still be hidden from the club view, so it is made visible
                        ' again here.
                        DataGridViewpes.Columns(1).Visible = True
                        DataGridViewpes.Columns(2).HeaderCell.Value = "ID"
                        DataGridViewpes.Columns(3).HeaderCell.Value = "状态"
                        DataGridViewpes.Columns(4).HeaderCell.Value = "疲劳"
                        DataGridViewpes.Columns(5).HeaderCell.Value = "体能"
                        DataGridViewpes.Columns(6).HeaderCell.Value = "合同"
                        DataGridViewpes.Columns(7).HeaderCell.Value = "工资"
                    Case "English"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "Number"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "Player"
                        DataGridViewpes.Columns(1).Visible = True
                        DataGridViewpes.Columns(2).HeaderCell.Value = "ID"
                        DataGridViewpes.Columns(3).HeaderCell.Value = "State"
                        DataGridViewpes.Columns(4).HeaderCell.Value = "Tire"
                        DataGridViewpes.Columns(5).HeaderCell.Value = "Physicalforce"
                        DataGridViewpes.Columns(6).HeaderCell.Value = "Compact"
                        DataGridViewpes.Columns(7).HeaderCell.Value = "Wage"
                End Select

                For i As Short = 0 To 31
                    DataGridViewpes.Item(0, i).Value = i
                    ' An id of 0 is an empty slot and leaves the name blank. Ids from 1 up to
                    ' &H6FFF index a.oldman one below the id, so id 5 reads oldman(4). Ids of
                    ' &H7000 and above index a.newman from zero, so &H7003 reads newman(3).
                    If a.club(a.userow(0)).id(i) = 0 Then
                        DataGridViewpes.Item(1, i).Value = ""
                    ElseIf a.club(a.userow(0)).id(i) < &H7000 Then
                        DataGridViewpes.Item(1, i).Value = a.oldman(a.club(a.userow(0)).id(i) - 1).name
                    Else
                        DataGridViewpes.Item(1, i).Value = a.newman(a.club(a.userow(0)).id(i) - &H7000).name
                    End If
                    ' The raw id is shown unchanged, so the user sees the same value used for the
                    ' lookup above.
                    DataGridViewpes.Item(2, i).Value = a.club(a.userow(0)).id(i)
                    DataGridViewpes.Item(3, i).Value = a.club(a.userow(0)).state(i)
                    DataGridViewpes.Item(4, i).Value = a.club(a.userow(0)).tire(i)
                    DataGridViewpes.Item(5, i).Value = a.club(a.userow(0)).physicalforce(i)
                    ' Contract is shown as the stored value divided by 4 with integer division. A
                    ' stored 10 shows as 2 and a stored 3 shows as 0, so the low two bits never
                    ' appear in the grid.
                    DataGridViewpes.Item(6, i).Value = a.club(a.userow(0)).compact(i) \ 4
                    DataGridViewpes.Item(7, i).Value = a.club(a.userow(0)).wage(i)
                Next
            ' Same layout and id ranges as the pes5 branch. Only the game_choice values that
            ' select it differ.
            Case "pes6", "we2007"
                a.modifytype = "club_member"
                DataGridViewpes.RowCount = 32
                DataGridViewpes.ColumnCount = 8
                DataGridViewpes.Columns(0).Width = 60
                DataGridViewpes.Columns(1).Width = 200
                Select Case a.language
                    Case "Chinese"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "序号"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "球员"
                        DataGridViewpes.Columns(1).Visible = True
                        DataGridViewpes.Columns(2).HeaderCell.Value = "ID"
                        DataGridViewpes.Columns(3).HeaderCell.Value = "状态"
                        DataGridViewpes.Columns(4).HeaderCell.Value = "疲劳"
                        DataGridViewpes.Columns(5).HeaderCell.Value = "体能"
                        DataGridViewpes.Columns(6).HeaderCell.Value = "合同"
                        DataGridViewpes.Columns(7).HeaderCell.Value = "工资"
                    Case "English"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "Number"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "Player"
                        DataGridViewpes.Columns(1).Visible = True
                        DataGridViewpes.Columns(2).HeaderCell.Value = "ID"
                        DataGridViewpes.Columns(3).HeaderCell.Value = "State"
                        DataGridViewpes.Columns(4).HeaderCell.Value = "Tire"
                        DataGridViewpes.Columns(5).HeaderCell.Value = "Physicalforce"
                        DataGridViewpes.Columns(6).HeaderCell.Value = "Compact"
                        DataGridViewpes.Columns(7).HeaderCell.Value = "Wage"
                End Select

                ' The name rules match the pes5 branch: 0 is blank, below &H7000 reads oldman at
                ' id minus 1, and anything higher reads newman at id minus &H7000.
                For i As Short = 0 To 31
                    DataGridViewpes.Item(0, i).Value = i
                    If a.club(a.userow(0)).id(i) = 0 Then
                        DataGridViewpes.Item(1, i).Value = ""
                    ElseIf a.club(a.userow(0)).id(i) < &H7000 Then
                        DataGridViewpes.Item(1, i).Value = a.oldman(a.club(a.userow(0)).id(i) - 1).name
                    Else
                        DataGridViewpes.Item(1, i).Value = a.newman(a.club(a.userow(0)).id(i) - &H7000).name
                    End If
                    DataGridViewpes.Item(2, i).Value = a.club(a.userow(0)).id(i)
                    DataGridViewpes.Item(3, i).Value = a.club(a.userow(0)).state(i)
                    DataGridViewpes.Item(4, i).Value = a.club(a.userow(0)).tire(i)
                    DataGridViewpes.Item(5, i).Value = a.club(a.userow(0)).physicalforce(i)
                    DataGridViewpes.Item(6, i).Value = a.club(a.userow(0)).compact(i) \ 4
                    DataGridViewpes.Item(7, i).Value = a.club(a.userow(0)).wage(i)
                Next
            ' pes2008 uses narrower columns and explicitly re-shows columns 1 to 6. The club view
            ' had hidden column 2, and the squad's ID column must appear again.
            Case "pes2008 v1.1", "pes2008 v1.0", "pes2008 v1.2"
                a.modifytype = "club_member"
                DataGridViewpes.RowCount = 32
                DataGridViewpes.ColumnCount = 8
                DataGridViewpes.Columns(0).Width = 30
                DataGridViewpes.Columns(1).Width = 100
                DataGridViewpes.Columns(3).Width = 50
                DataGridViewpes.Columns(4).Width = 50
                DataGridViewpes.Columns(5).Width = 50
                DataGridViewpes.Columns(6).Width = 50
                DataGridViewpes.Columns(7).Width = 50
                Select Case a.language
                    Case "Chinese"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "序号"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "球员"
                        DataGridViewpes.Columns(1).Visible = True
                        DataGridViewpes.Columns(2).HeaderCell.Value = "ID"
                        DataGridViewpes.Columns(2).Visible = True
                        DataGridViewpes.Columns(3).HeaderCell.Value = "状态"
                        DataGridViewpes.Columns(3).Visible = True
                        DataGridViewpes.Columns(4).HeaderCell.Value = "疲劳"
                        DataGridViewpes.Columns(4).Visible = True
                        DataGridViewpes.Columns(5).HeaderCell.Value = "体能"
                        DataGridViewpes.Columns(5).Visible = True
                        DataGridViewpes.Columns(6).HeaderCell.Value = "合同"
                        DataGridViewpes.Columns(6).Visible = True
                        DataGridViewpes.Columns(7).HeaderCell.Value = "工资"
                    Case "English"
                        DataGridViewpes.Columns(0).HeaderCell.Value = "Number"
                        DataGridViewpes.Columns(1).HeaderCell.Value = "Player"
                        DataGridViewpes.Columns(1).Visible = True
                        DataGridViewpes.Columns(2).HeaderCell.Value = "ID"
                        DataGridViewpes.Columns(2).Visible = True
                        DataGridViewpes.Columns(3).HeaderCell.Value = "State"
                        DataGridViewpes.Columns(3).Visible = True
                        DataGridViewpes.Columns(4).HeaderCell.Value = "Tire"
                        DataGridViewpes.Columns(4).Visible = True
                        DataGridViewpes.Columns(5).HeaderCell.Value = "Physicalforce"
                        DataGridViewpes.Columns(5).Visible = True
                        DataGridViewpes.Columns(6).HeaderCell.Value = "Compact"
                        DataGridViewpes.Columns(6).Visible = True
                        DataGridViewpes.Columns(7).HeaderCell.Value = "Wage"
                End Select

                For i As Short = 0 To 31
                    DataGridViewpes.Item(0, i).Value = i
                    ' Names resolve only for ids from 1 to &HFFFF. There a.id(id) gives the
                    ' a.oldman index, so no offset arithmetic is needed, unlike the older games.
                    ' And evaluates both comparisons. Ids of 0 or &H10000 and up leave the name
                    ' blank.
                    If a.club(a.userow(0)).id(i) > 0 And a.club(a.userow(0)).id(i) < &H10000 Then
                        DataGridViewpes.Item(1, i).Value = a.oldman(a.id(a.club(a.userow(0)).id(i))).name
                    Else
                        DataGridViewpes.Item(1, i).Value = ""
                    End If
                    DataGridViewpes.Item(2, i).Value = a.club(a.userow(0)).id(i)
                    DataGridViewpes.Item(3, i).Value = a.club(a.userow(0)).state(i)
                    DataGridViewpes.Item(4, i).Value = a.club(a.userow(0)).tire(i)
                    DataGridViewpes.Item(5, i).Value = a.club(a.userow(0)).physicalforce(i)
                    ' The same divide-by-4 contract display as in the older games.
                    DataGridViewpes.Item(6, i).Value = a.club(a.userow(0)).compact(i) \ 4
                    DataGridViewpes.Item(7, i).Value = a.club(a.userow(0)).wage(i)
                Next
        End Select

    End Sub
#End Region

#Region "全局菜单"
    ''' <summary>
    ''' Like the club editor, this opens the dialog modelessly and disables the main form while it
    ''' is in use.
    ''' </summary>
    Private Sub 成员修改ToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles 成员修改ToolStripMenuItem.Click
        Dialogclub_member.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' Acts on the Checked state the menu item has when the click event runs. When checked, it
    ''' saves two adjacent league-date bytes into a.rude and writes fixed values over them. When
    ''' unchecked, it writes the saved bytes back.
    ''' </summary>
    Private Sub 进入训练ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 进入训练ToolStripMenuItem.Click
        Select Case game_choice
            Case "pes5", "pes6", "we2007"
                ' The league date's two adjacent bytes, where 内存读取 reads them for each game.
                Dim d As Integer = If(game_choice = "pes6", 63584820, If(game_choice = "we2007", 63562932, &H3ADF4B8))
                If 进入训练ToolStripMenuItem.Checked Then
                    ' mldate01 pairs with the lower address and mldate02 with the higher one.
                    ReadProcessMemory(a.phandle, d, a.rude.mldate02, 1, 0)
                    ' Both reads must come before the writes below. Otherwise a.rude would capture
                    ' the patched values and a later uncheck could not restore the originals.
                    ReadProcessMemory(a.phandle, d - 1, a.rude.mldate01, 1, 0)
                    ' Only one byte is written at each address (size 1). The higher address gets
                    ' &H26 and the lower one &H25.
                    WriteProcessMemory(a.phandle, d, &H26, 1, 0)
                    WriteProcessMemory(a.phandle, d - 1, &H25, 1, 0)
                Else
                    ' Restores whatever a.rude holds. If this path runs without an earlier checked
                    ' pass, those fields keep whatever values they last held.
                    WriteProcessMemory(a.phandle, d, a.rude.mldate02, 1, 0)
                    WriteProcessMemory(a.phandle, d - 1, a.rude.mldate01, 1, 0)
                End If
            ' pes2008 finds the date bytes relative to a.addr_pes2008 rather than at a fixed
            ' address. With a base of &H1000000, the pair would sit at &H1056EF0 and &H1056EEF.
            Case "pes2008 v1.0"
                If 进入训练ToolStripMenuItem.Checked Then
                    ReadProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, a.rude.mldate02, 1, 0)
                    ReadProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, a.rude.mldate01, 1, 0)
                    ' pes2008 writes &H2D and &H2C, different from the older games' &H26 and &H25,
                    ' using the same save-then-overwrite order.
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, &H2D, 1, 0)
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, &H2C, 1, 0)
                Else
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, a.rude.mldate02, 1, 0)
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, a.rude.mldate01, 1, 0)
                End If
            ' v1.1 uses the same offset and values as v1.0.
            Case "pes2008 v1.1"
                If 进入训练ToolStripMenuItem.Checked Then
                    ReadProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, a.rude.mldate02, 1, 0)
                    ReadProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, a.rude.mldate01, 1, 0)
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, &H2D, 1, 0)
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, &H2C, 1, 0)
                Else
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, a.rude.mldate02, 1, 0)
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, a.rude.mldate01, 1, 0)
                End If
            ' v1.2 uses the same offset and values as v1.0 and v1.1.
            Case "pes2008 v1.2"
                If 进入训练ToolStripMenuItem.Checked Then
                    ReadProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, a.rude.mldate02, 1, 0)
                    ReadProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, a.rude.mldate01, 1, 0)
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, &H2D, 1, 0)
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, &H2C, 1, 0)
                Else
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0, a.rude.mldate02, 1, 0)
                    WriteProcessMemory(a.phandle, a.addr_pes2008 + &H50000 + &H6EF0 - 1, a.rude.mldate01, 1, 0)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Opens the remaining settings dialog and locks the main form, the same way as the other
    ''' editors.
    ''' </summary>
    Private Sub 其它ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 其它ToolStripMenuItem.Click
        Dialogother.Show()
        Me.Enabled = False
    End Sub
#End Region

#Region "ML编辑"
    ''' <summary>
    ''' Both ML menu entries open the same formpesman window and disable this form.
    ''' </summary>
    Private Sub 全体球员能力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ML能力ToolStripMenuItem.Click
        formpesman.Show()
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' This handler duplicates the one above, so either menu path reaches formpesman.
    ''' </summary>
    Private Sub 能力修改准备ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 转到ML能力ToolStripMenuItem.Click
        formpesman.Show()
        Me.Enabled = False
    End Sub

#End Region

#Region "菜单栏"
    ''' <summary>
    ''' This form is not disabled here, unlike the editor dialogs, so the main form stays usable
    ''' while the process dialog is open.
    ''' </summary>
    Private Sub 游戏进程ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 游戏进程ToolStripMenuItem.Click
        Dialogprocessofgame.Show()
    End Sub

    Private Sub 使用说明ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 使用说明ToolStripMenuItem.Click
        ' Builds the path from game_choice. For "pes6" that is the application folder plus
        ' \readme\KONAMI\pes6\readme.txt, and for "pes2008 v1.1" the folder name contains a space.
        ' Process.Start opens the file with its associated program and throws if the file does not
        ' exist.
        Process.Start(My.Application.Info.DirectoryPath & "\readme\KONAMI\" & game_choice & "\readme.txt")

    End Sub

    Private Sub 更新历史ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 更新历史ToolStripMenuItem.Click
        ' Opens history.txt from the application folder with its associated program.
        Process.Start(My.Application.Info.DirectoryPath & "\history.txt")
    End Sub

    Private Sub 关于ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 关于ToolStripMenuItem.Click

        ' Opens about.txt from the application folder the same way as the history file.
        Process.Start(My.Application.Info.DirectoryPath & "\about.txt")
    End Sub
#End Region

    ''' <summary>
    ''' For pes2008 only, writes &amp;HFFFFFF (16777215) as a 4-byte value at a.addr_pes2008 +
    ''' &amp;H2385C, so the top byte becomes 0. The other games fall through the Select and nothing
    ''' is written.
    ''' </summary>
    Private Sub ML新建球队初始资金ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ML新建球队初始资金ToolStripMenuItem.Click
        Select Case game_choice
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                WriteProcessMemory(a.phandle, a.addr_pes2008 + &H20000 + &H385C, &HFFFFFF, 4, 0)
        End Select
    End Sub
End Class
