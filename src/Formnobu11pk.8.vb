Partial Public Class Formnobu11pk
    Inherits System.Windows.Forms.Form

    Private Sub 建筑修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 建筑修改ToolStripMenuItem.Click
        Dim g As Int16, c As Int16
        ' With nothing selected, userow and userow_count keep their earlier values.
        If ListView1.SelectedItems.Count > 0 Then
            ReDim a.userow(CInt(ListView1.SelectedItems.Count - 1))
            a.userow_count = CUInt(ListView1.SelectedItems.Count)
            c = Convert.ToInt16(a.userow_count - 1)
            For g = 0 To c
                ' The first column holds a 1-based row number, stored 0-based; text reading below
                ' 1 makes CUInt throw.
                a.userow(g) = CUInt(Val(ListView1.SelectedItems(g).SubItems(0).Text) - 1)
            Next
        End If
        Dialognobu11pk_building.Show()
        Me.Enabled = False
    End Sub

    Private Sub 攻方最大ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 攻方最大ToolStripMenuItem.Click
        WriteProcessMemory(a.phandle, a.startaddr_marale_attack, 100, 4, 0)
    End Sub

    Private Sub 守方最大ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 守方最大ToolStripMenuItem.Click
        WriteProcessMemory(a.phandle, a.startaddr_marale_defence, 100, 4, 0)
    End Sub

End Class
