''' <summary>
''' Sorts ListView rows by the text of one column: as numbers when both cells are numbers, as dates
''' when both are dates, otherwise as text (case-insensitive). Descending reverses the order.
''' </summary>
Public Class ListViewComparer
    Implements IComparer

    Private iColumn As Integer
    Private eOrder As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        iColumn = column
        eOrder = order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim iResult As Integer = 0
        Try
            Dim sX As String = CellText(x)
            Dim sY As String = CellText(y)
            Dim dblX, dblY As Double
            Dim dX, dY As Date

            ' Numbers are tried first, so a count such as "12" is never read as a date.
            If Double.TryParse(sX, dblX) AndAlso Double.TryParse(sY, dblY) Then
                iResult = dblX.CompareTo(dblY)
            ElseIf Date.TryParse(sX, dX) AndAlso Date.TryParse(sY, dY) Then
                iResult = Date.Compare(dX, dY)
            Else
                iResult = String.Compare(sX, sY, True)
            End If

            If eOrder = SortOrder.Descending Then iResult = -iResult
        Catch ex As Exception
            iResult = 0
        End Try
        Return iResult
    End Function

    ''' <summary>
    ''' The row's text in the sort column; "" when the row has fewer columns.
    ''' </summary>
    Private Function CellText(ByVal oItem As Object) As String
        Try
            Dim lvItem As ListViewItem = CType(oItem, ListViewItem)
            If iColumn < lvItem.SubItems.Count Then Return lvItem.SubItems(iColumn).Text
        Catch ex As Exception
        End Try
        Return ""
    End Function

End Class
