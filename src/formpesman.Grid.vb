' Manages the player grid on this form: a mouse press attaches the ability context menu, each
' selection change copies the first-cell values of the selected rows into Formpes.a, and the menu
' command opens an editing dialog chosen by game_choice and then disables this form and Formpes.
Partial Public Class formpesman
    Inherits System.Windows.Forms.Form

    Private Sub DataGridViewpesman_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridViewpesman.MouseDown

        DataGridViewpesman.ContextMenuStrip = Me.ContextMenuStripability
    End Sub
    Private Sub DataGridViewpesman_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridViewpesman.SelectionChanged
        Dim i As Int16
        ' The count is stored separately because entries in userow2 beyond it keep old values, so
        ' only the first userow2_count entries are current.
        Formpes.a.userow2_count = DataGridViewpesman.SelectedRows.Count
        For i = 0 To DataGridViewpesman.SelectedRows.Count - 1
            Formpes.a.userow2(i) = DataGridViewpesman.Rows(DataGridViewpesman.SelectedRows(i).Index).Cells(0).Value

        Next
    End Sub


    Private Sub 能力修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ML能力修改ToolStripMenuItem.Click


        Select Case game_choice



            ' All three pes2008 versions share Dialogpesman2008, and every other game_choice value
            ' uses Dialogpesman.
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                Dialogpesman2008.Show()

            Case Else

                Dialogpesman.Show()
        End Select


        ' Show opens the dialog without blocking, so both forms are disabled here to keep them
        ' from being used while it is open.
        Me.Enabled = False


        Formpes.Enabled = False


    End Sub


End Class
