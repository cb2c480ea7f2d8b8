' Menu handlers on the main form act on the rows selected in ListView1. The edit handlers turn
' each selected row's column 0 into a record index in a.userow, set a.userow_count, then show the
' matching dialog and disable this form. Other handlers write straight into the target process:
' morale of 100 for either side, or every skill bit for the selected officers. A timer can hold
' each city's command value from falling. The Other menu enables its items from a.readnobu each
' time the pointer enters it.
Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    Private Sub 建筑修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 建筑修改ToolStripMenuItem.Click
        Dim g As Int16, c As Int16
        ' With nothing selected, the dialog does not open.
        If ListView1.SelectedItems.Count > 0 Then
            ' The array is sized to exactly one slot per selected row. For three rows it is
            ' userow(0..2), userow_count is 3 and c is 2.
            ReDim a.userow(CInt(ListView1.SelectedItems.Count - 1))
            a.userow_count = CUInt(ListView1.SelectedItems.Count)
            c = Convert.ToInt16(a.userow_count - 1)
            For g = 0 To c
                ' Building rows are numbered from 1, so the text "5" becomes index 4.
                a.userow(g) = CUInt(Val(ListView1.SelectedItems(g).SubItems(0).Text) - 1)
            Next
            Dialognobu11pk_building.Show()
            Me.Enabled = False
        End If
    End Sub

    Private Sub 攻方最大ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 攻方最大ToolStripMenuItem.Click
        ' Writes the value 100 as four bytes at the attacking side's morale address. The defence
        ' handler below does the same at its own address.
        WriteProcessMemory(a.phandle, a.startaddr_marale_attack, 100, 4, 0)
    End Sub

    Private Sub 守方最大ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 守方最大ToolStripMenuItem.Click
        WriteProcessMemory(a.phandle, a.startaddr_marale_defence, 100, 4, 0)
    End Sub

    Private Sub 武将修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 武将修改ToolStripMenuItem.Click
        If (ListView1.SelectedItems.Count > 0) Then
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            a.userow_count = ListView1.SelectedItems.Count
            For i As Integer = 0 To (a.userow_count - 1)
                ' Column 0 shows the officer ID; less 577 it is the index into a.man.
                a.userow(i) = Val(ListView1.SelectedItems(i).SubItems(0).Text) - 577
            Next i
            ' Show returns at once and does not wait for the dialog, so the next line disables
            ' this form while the dialog stays usable.
            Dialognobu11pk_man.Show()
            Me.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The heirloom, title, rank and building lists show a 1-based row number in column 0, the
    ''' nickname list the nickname ID itself.
    ''' </summary>
    Private Sub 家宝修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 家宝修改ToolStripMenuItem.Click
        If (ListView1.SelectedItems.Count > 0) Then
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            a.userow_count = ListView1.SelectedItems.Count
            For i As Integer = 0 To (a.userow_count - 1)
                a.userow(i) = Val(ListView1.SelectedItems(i).SubItems(0).Text) - 1
            Next i
            Dialognobu11pk_treasure.Show()
            Me.Enabled = False
        End If
    End Sub

    Private Sub 官位修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 官位修改ToolStripMenuItem.Click
        If (ListView1.SelectedItems.Count > 0) Then
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            a.userow_count = ListView1.SelectedItems.Count
            For i As Integer = 0 To (a.userow_count - 1)
                a.userow(i) = Val(ListView1.SelectedItems(i).SubItems(0).Text) - 1
            Next i
            Dialognobu11pk_officialtitle.Show()
            Me.Enabled = False
        End If
    End Sub

    Private Sub 役职修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 役职修改ToolStripMenuItem.Click
        If (ListView1.SelectedItems.Count > 0) Then
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            a.userow_count = ListView1.SelectedItems.Count
            For i As Integer = 0 To (a.userow_count - 1)
                a.userow(i) = Val(ListView1.SelectedItems(i).SubItems(0).Text) - 1
            Next i
            Dialognobu11pk_militaryrank.Show()
            Me.Enabled = False
        End If
    End Sub

    Private Sub 异名修改ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 异名修改ToolStripMenuItem.Click
        If (ListView1.SelectedItems.Count > 0) Then
            ReDim a.userow(ListView1.SelectedItems.Count - 1)
            a.userow_count = ListView1.SelectedItems.Count
            For i As Integer = 0 To (a.userow_count - 1)
                ' Unlike the other lists, the nickname ID is stored with no offset, so "12" stays
                ' 12.
                a.userow(i) = Val(ListView1.SelectedItems(i).SubItems(0).Text)
            Next i
            Dialognobu11pk_byname.Show()
            Me.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Gives every selected officer all 19 skills (classnobu11pk_patch.user2, codes 0 to 18, one bit
    ''' each) in the three bytes at startaddr_allteji of its 180-byte record.
    ''' </summary>
    Private Sub 全特技ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 全特技ToolStripMenuItem.Click
        For i As Integer = 0 To ListView1.SelectedItems.Count - 1
            ' Officer ID 580 gives record 3, so the write goes to startaddr_allteji + 540. &H7FFFF
            ' has its low 19 bits set and fills the three bytes. With no selection the loop does
            ' not run.
            WriteProcessMemory(a.phandle, a.startaddr_allteji + 180 * (Val(ListView1.SelectedItems(i).SubItems(0).Text) - 577), &H7FFFF, 3, 0)
        Next
    End Sub

    ''' <summary>
    ''' Runs from the first memory read on. While 城市指令不减 is checked (its click or F3), a city's
    ''' command value that went down since the last tick is put back; one that went up is kept.
    ''' </summary>
    Private Sub Timercommand_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timercommand.Tick
        Dim now1 As UInt32
        ' While unchecked, the stored values are not refreshed. When the item is checked again,
        ' the first tick compares against the values from the last checked tick.
        If 城市指令不减ToolStripMenuItem.Checked = False Then Return
        For h As Integer = 0 To 99
            ' Only one byte is read into the four-byte variable, so clearing it first keeps the
            ' upper bytes zero.
            now1 = 0
            ' There are 100 city records of 1648 bytes each, with the command byte at offset 28.
            ' City 2 is read at startaddr_city + 3324.
            ReadProcessMemory(a.phandle, a.startaddr_city + 28 + 1648 * h, now1, 1, 0)
            ' The comparison uses the converted value, but the write-back uses the raw byte kept
            ' in command1, so the game gets back the exact byte it held before.
            If a.false2true_1byte_command(now1) < a.city(h).command Then
                WriteProcessMemory(a.phandle, a.startaddr_city + 28 + 1648 * h, a.city(h).command1, 1, 0)
            Else
                ' An equal or higher value becomes the new baseline, both as the raw byte and as
                ' the converted value.
                a.city(h).command1 = now1
                a.city(h).command = a.false2true_1byte_command(now1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The enabled state is set again on every hover, so these items follow a.readnobu whenever the
    ''' menu is opened.
    ''' </summary>
    Private Sub 其他ToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 其他ToolStripMenuItem.MouseEnter
        城市指令不减ToolStripMenuItem.Enabled = a.readnobu
        士气ToolStripMenuItem.Enabled = a.readnobu
        内存补丁ToolStripMenuItem.Enabled = a.readnobu
    End Sub

    Private Sub 内存补丁ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 内存补丁ToolStripMenuItem.Click
        ' Unlike the edit dialogs, this form is shown without disabling the main form.
        Formnobu11pk_patch.Show()
    End Sub

End Class
