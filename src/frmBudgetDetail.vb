Public Class frmBudgetDetail

    Private Sub frmBudgetDetail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Remove the form from memory
        Me.Dispose()

    End Sub

    Private Sub frmBudgetDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' These keys must match the ones read in Load, or the saved layout is not restored.
        Call subSaveFormAndGridInfo(Me, "BudgetDetailSize", Me.grdBudgetDetail, "BudgetDetailColumns")

    End Sub

    Private Sub frmBudgetDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Set the property for the help namespace
        Me.hlpProvider.HelpNamespace = strHelpNamespace

        Call subLoadFormAndGridInfo(Me, "BudgetDetailSize", Me.grdBudgetDetail, "BudgetDetailColumns")

        'Set the icon for the form
        Me.Icon = mdiMain.Icon
        'set the help namespace
        Me.hlpProvider.HelpNamespace = mdiMain.F1Help.HelpNamespace

        'Set the help for the controls
        Select Case Me.Text
            ' The help keyword depends on the caller setting the caption to exactly one of these
            ' texts. Any other caption leaves no keyword on the controls.
            Case "Budget Detail"
                Me.hlpProvider.SetHelpKeyword(Me.grdBudgetDetail, "370")
                Me.hlpProvider.SetHelpKeyword(Me.btnBudgetDetailClose, "370")
            Case "Spending Detail"
                Me.hlpProvider.SetHelpKeyword(Me.grdBudgetDetail, "450")
                Me.hlpProvider.SetHelpKeyword(Me.btnBudgetDetailClose, "450")
        End Select

    End Sub

    ''' <summary>
    ''' Any tie left by the sorted column is broken by date, and a date tie by description.
    ''' </summary>
    Private Sub grdBudgetDetail_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles grdBudgetDetail.SortCompare

        Select Case e.Column.Name
            Case "colDate"
                'Sort the date
                e.SortResult = Date.Compare(CDate((Me.grdBudgetDetail.Rows(e.RowIndex1).Cells("colDate").Value).ToString), CDate((Me.grdBudgetDetail.Rows(e.RowIndex2).Cells("colDate").Value).ToString))

                'Sort by description if the dates are equal
                If e.SortResult = 0 Then
                    e.SortResult = String.Compare((Me.grdBudgetDetail.Rows(e.RowIndex1).Cells("colDescription").Value).ToString, (Me.grdBudgetDetail.Rows(e.RowIndex2).Cells("colDescription").Value).ToString)
                End If
            Case "colAmount"
                ' Amounts compare numerically so that 9.50 sorts below 10.00.
                e.SortResult = Decimal.Compare(CDec(e.CellValue1), CDec(e.CellValue2))
            Case Else
                ' Flag and number columns compare as text, so False sorts before True and "10"
                ' before "9".
                e.SortResult = String.Compare(CStr(e.CellValue1), CStr(e.CellValue2))
        End Select

        'If this row and the next are equal, sort them by date
        If e.SortResult = 0 Then
            'The rows are equal by the column sorted.  Sort by date next, unless date is the column being sorted on.
            If Not e.Column.Name = "colDate" Then
                e.SortResult = Date.Compare(CDate((Me.grdBudgetDetail.Rows(e.RowIndex1).Cells("colDate").Value).ToString), CDate((Me.grdBudgetDetail.Rows(e.RowIndex2).Cells("colDate").Value).ToString))
            End If
        End If

        ' Without Handled set, the grid ignores SortResult and falls back to its own comparison.
        e.Handled = True

    End Sub

    Private Sub btnBudgetDetailClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBudgetDetailClose.Click

        'Close and dispose of the form
        Me.Close()
        Me.Dispose()

    End Sub
End Class
