''' <summary>
''' Compares ListView items by the text of one column, numbers as numbers, in the given order.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private col As Integer
    Private order As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        col = column
        Me.order = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim textX As String = CType(x, ListViewItem).SubItems(col).Text
        Dim textY As String = CType(y, ListViewItem).SubItems(col).Text
        Dim result As Integer
        If IsNumeric(textX) And IsNumeric(textY) Then
            result = Val(textX).CompareTo(Val(textY))
        Else
            result = String.Compare(textX, textY)
        End If
        If order = SortOrder.Descending Then result = -result
        Return result
    End Function

End Class
