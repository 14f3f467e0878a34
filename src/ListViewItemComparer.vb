''' <summary>
''' Sorts ListView items by the text of one sub-item: as dates where both are dates, else as text.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer
    Private iColumn As Integer

    Public Sub New(ByVal column As Integer)
        iColumn = column
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim strX As String = CType(x, ListViewItem).SubItems(iColumn).Text
        Dim strY As String = CType(y, ListViewItem).SubItems(iColumn).Text

        If IsDate(strX) And IsDate(strY) Then
            Return Date.Compare(CDate(strX), CDate(strY))
        End If
        Return String.Compare(strX, strY)
    End Function
End Class
