''' <summary>
''' Shows the object in field a of form Formpes in a property grid, titled with game_choice.
''' </summary>
Public Class Formpes2008exe

    Private Sub Formpes2008exe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = game_choice
        PropertyGrid1.SelectedObject = My.Forms.Formpes.a
        ' Collapse after assigning SelectedObject, because the grid items exist only once an
        ' object is assigned.
        PropertyGrid1.CollapseAllGridItems()
    End Sub
End Class
