'A list item with the column it is sorted by, for sorting lstView's items in an ArrayList.
Public Class SortWrapper
    Public sortItem As ListViewItem
    Public sortColumn As Integer

    Public Sub New(ByVal item As ListViewItem, ByVal column As Integer)
        sortItem = item
        sortColumn = column
    End Sub

    'orders wrappers by their column's text, reversed when not ascending
    Public Class SortComparer
        Implements IComparer

        Private ascending As Boolean

        Public Sub New(ByVal asc As Boolean)
            ascending = asc
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim xItem As SortWrapper = CType(x, SortWrapper)
            Dim yItem As SortWrapper = CType(y, SortWrapper)
            Dim result As Integer = String.Compare(xItem.sortItem.SubItems(xItem.sortColumn).Text, yItem.sortItem.SubItems(yItem.sortColumn).Text)
            If ascending Then
                Return result
            End If
            Return -result
        End Function
    End Class
End Class
