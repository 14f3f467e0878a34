' Splits one register transaction into several described, categorised amounts. On load the
' category drop-down column is filled from the Categories table. Each validated amount refreshes
' the split total and the remainder against lblTransTotal. Save copies each kept grid row into
' datatblSplitEntry and then switches the deposit or payment category on frmCheckRegister to a
' split, or back to unspecified. Save reads lblAcctGUID, lblTransactionGUID and lblTransType,
' which this form never sets itself.
Imports System.Windows.Forms

Public Class frmSplitEntry

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves datatblSplitEntry and the register form untouched, so any grid edits are
        ' simply dropped.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmSplitEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Takes the main window's colour so the dialog matches it.
        Me.BackColor = mdiMain.BackColor

        Me.hlpProvider.HelpNamespace = strHelpNamespace

        Dim datatblCategories As DataTable
        Dim datarowCategories As DataRow

        datatblCategories = fcnBuildDataTable("Select CategoryDescription from Categories Order by CategoryDescription")
        ' No cell is being edited while the list fills: Mono refreshes an open combo editor with no
        ' selection by looking up Nothing, which throws. The edit is cancelled, not committed: the
        ' editor opened before the list was filled and shows no category.
        grdSplitEntry.CancelEdit()

        For Each datarowCategories In datatblCategories.Rows
            colSplitCategory.Items.Add(datarowCategories.Item("CategoryDescription"))
        Next

        datatblCategories.Dispose()
        datatblCategories = Nothing

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Mono raises CellValidated before it stores the typed amount, so the total is taken again here.
        subCalculateSplitTotal()
        ' The table is emptied first, so each save replaces the whole earlier split rather than
        ' appending to it.
        datatblSplitEntry.Rows.Clear()

        Dim datagridrowSplit As DataGridViewRow

        For Each datagridrowSplit In grdSplitEntry.Rows
            ' Rows whose amount text is empty or exactly "0.00" are skipped; the grid's blank
            ' new-entry row has no amount, so it never reaches the table.
            If datagridrowSplit.Cells("colSplitAmount").FormattedValue.ToString <> "" And datagridrowSplit.Cells("colSplitAmount").FormattedValue.ToString <> "0.00" Then
                datatblSplitEntry.Rows.Add()
                datatblSplitEntry.Rows(datatblSplitEntry.Rows.Count - 1).Item("AcctGUID") = lblAcctGUID.Text
                If lblTransactionGUID.Text <> "" Then datatblSplitEntry.Rows(datatblSplitEntry.Rows.Count - 1).Item("TransactionGUID") = lblTransactionGUID.Text
                datatblSplitEntry.Rows(datatblSplitEntry.Rows.Count - 1).Item("Description") = datagridrowSplit.Cells("colSplitDescription").Value
                ' The amount is stored with two decimals, so a typed 12.5 is kept as 12.50.
                datatblSplitEntry.Rows(datatblSplitEntry.Rows.Count - 1).Item("Amount") = FormatNumber(datagridrowSplit.Cells("colSplitAmount").Value, 2)
                datatblSplitEntry.Rows(datatblSplitEntry.Rows.Count - 1).Item("Category") = datagridrowSplit.Cells("colSplitCategory").Value
            End If
        Next

        ' With no rows kept there is no split, so the register's category box is re-enabled and
        ' reset to "(Unspecified)".
        If datatblSplitEntry.Rows.Count = 0 Then
            Select Case lblTransType.Text
                Case "Deposit"
                    frmCheckRegister.lblDepositSplitTransaction.Visible = False
                    frmCheckRegister.cmbDepositCategory.Enabled = True
                    frmCheckRegister.cmbDepositCategory.Text = "(Unspecified)"
                Case "Payment"
                    frmCheckRegister.lblPaymentSplitTransaction.Visible = False
                    frmCheckRegister.cmbPaymentCategory.Enabled = True
                    frmCheckRegister.cmbPaymentCategory.Text = "(Unspecified)"
            End Select
        Else
            Select Case lblTransType.Text
                Case "Deposit"
                    frmCheckRegister.lblDepositSplitTransaction.Visible = True
                    frmCheckRegister.cmbDepositCategory.Enabled = False
                    frmCheckRegister.cmbDepositCategory.Text = "Split Transaction"
                    ' The split total only fills an empty amount box; an amount already typed on
                    ' the register is kept even when it differs from the split.
                    If frmCheckRegister.txtDepositAmount.Text = "" Then
                        frmCheckRegister.txtDepositAmount.Text = lblSplitTotal.Text
                    End If
                Case "Payment"
                    frmCheckRegister.lblPaymentSplitTransaction.Visible = True
                    frmCheckRegister.cmbPaymentCategory.Enabled = False
                    frmCheckRegister.cmbPaymentCategory.Text = "Split Transaction"
                    If frmCheckRegister.txtPaymentAmount.Text = "" Then
                        frmCheckRegister.txtPaymentAmount.Text = lblSplitTotal.Text
                    End If
            End Select
        End If

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub grdSplitEntry_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSplitEntry.CellValidated
        Select Case e.ColumnIndex
            Case 3 'Amount
                ' Comparing the text with Nothing treats Nothing as an empty string, so a blank
                ' amount is neither reformatted nor totalled.
                If grdSplitEntry.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString() <> Nothing Then
                    ' Rewrites the amount as currency text, so 12.5 shows as $12.50 under a US
                    ' culture.
                    grdSplitEntry.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(grdSplitEntry.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, 2)
                    Call subCalculateSplitTotal()
                End If
        End Select
    End Sub

    Sub subCalculateSplitTotal()

        Dim dblSplitTotal As Double
        Dim datagridrowSplit As DataGridViewRow

        For Each datagridrowSplit In grdSplitEntry.Rows
            ' Every non-empty amount is added, so rows of $10.00 and $2.50 give a total of 12.5.
            If datagridrowSplit.Cells("colSplitAmount").FormattedValue.ToString <> "" Then dblSplitTotal = dblSplitTotal + datagridrowSplit.Cells("colSplitAmount").Value
        Next

        lblSplitTotal.Text = FormatCurrency(dblSplitTotal, 2)

        ' With a transaction total of $20.00 and splits of $12.50, the remainder is $7.50. With no
        ' transaction total, the total is set to $0.00, so the remainder becomes the negative
        ' split total.
        If lblTransTotal.Text <> "" And lblSplitTotal.Text <> "" Then
            lblRemaining.Text = FormatCurrency(lblTransTotal.Text - lblSplitTotal.Text, 2)
        Else
            lblTransTotal.Text = "$0.00"
            lblRemaining.Text = FormatCurrency(lblTransTotal.Text - lblSplitTotal.Text, 2)
        End If
    End Sub

    Private Sub grdSplitEntry_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdSplitEntry.CellValidating

        ' The blank new-entry row is exempt, so focus can leave it without a numeric check.
        If Me.grdSplitEntry.Rows(e.RowIndex).IsNewRow Then
            Exit Sub
        End If

        Select Case CInt(e.ColumnIndex)
            Case 3 'Amount Column
                ' An empty string is not numeric, so a cleared amount on an existing row is
                ' rejected as well. Cancelling keeps focus in the cell, and BeginEdit(True)
                ' reopens its editor with the text selected.
                If Not IsNumeric(e.FormattedValue) Then
                    MsgBox("Value must be numeric.")
                    e.Cancel = True
                    grdSplitEntry.BeginEdit(True)
                End If
        End Select

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The grid's new-entry row cannot be removed, so it and a missing current row are ignored;
        ' the totals are refreshed either way.
        If grdSplitEntry.CurrentRow IsNot Nothing AndAlso Not grdSplitEntry.CurrentRow.IsNewRow Then
            grdSplitEntry.Rows.Remove(grdSplitEntry.CurrentRow)
        End If
        Call subCalculateSplitTotal()
    End Sub

    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.Click
        ' Clearing every row brings the split total back to $0.00 when it is recalculated.
        grdSplitEntry.Rows.Clear()
        Call subCalculateSplitTotal()
    End Sub

End Class
