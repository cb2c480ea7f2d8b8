''' <summary>
''' Two IComparer classes that sort ListView items by the text of one subitem column, 0 unless
''' another is given; ListViewItemComparer orders ascending and ListViewItemComparer1 descending.
''' </summary>
Class ListViewItemComparer
    Implements IComparer

    Private col As Integer
    Public Sub New()
        col = 0
    End Sub
    Public Sub New(ByVal column As Integer)
        col = column
    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Compare = [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
    End Function

End Class
Class ListViewItemComparer1
    Implements IComparer

    Private col As Integer
    Public Sub New()
        col = 0
    End Sub
    Public Sub New(ByVal column As Integer)
        col = column
    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' Passing y before x negates String.Compare, so "b" sorts before "a".
        Compare = [String].Compare(CType(y, ListViewItem).SubItems(col).Text, CType(x, ListViewItem).SubItems(col).Text)
    End Function

End Class
