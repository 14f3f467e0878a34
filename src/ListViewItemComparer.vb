''' <summary>
''' Sorts ListView items by the text of one sub-item: as dates where both are dates, else as text.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer
    Private iColumn As Integer

    Public Sub New(ByVal iColumn As Integer)
        Me.iColumn = iColumn
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim strX As String = fcnSubItemText(CType(x, ListViewItem))
        Dim strY As String = fcnSubItemText(CType(y, ListViewItem))

        If IsDate(strX) And IsDate(strY) Then
            Return Date.Compare(CDate(strX), CDate(strY))
        End If
        Return String.Compare(strX, strY)
    End Function

    ''' <summary>
    ''' An item is sorted as it is added, before its sub-items are: a missing one counts as empty.
    ''' </summary>
    Private Function fcnSubItemText(ByVal lstItem As ListViewItem) As String
        If lstItem.SubItems.Count <= iColumn Then Return ""
        Return lstItem.SubItems(iColumn).Text
    End Function
End Class
