Imports System.Data.OleDb

Partial Public Class frmCheckRegister

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Performs a transfer by entering credits and debits to two different accounts
    ''' </summary>

    Public Function fcnPerformTransfer(ByVal strSQLQuery As String, ByVal strPaymentAccountFullName As String, ByVal lngPaymentAccountGUID As Long, ByVal strDepositAccountFullName As String, ByVal lngDepositAccountGUID As Long, ByVal bPaymentReconcile As Boolean) As Long
        Dim dt As New DataTable
        Dim da As OleDbDataAdapter = New OleDbDataAdapter()
        Dim dr As DataRow
        Dim cb As OleDbCommandBuilder
        Dim lngNewGUID As Long

        ' The command builder derives the INSERT that da.Update runs from strSQLQuery. The query
        ' must therefore read a single table that has every column set below.
        da = New OleDb.OleDbDataAdapter(strSQLQuery, modSyreTec.connZalledor)
        cb = New OleDbCommandBuilder(da)

        'Fill the dataset with the desired datatable
        da.Fill(dt)

        'Add a new row
        dr = dt.NewRow()

        'Add the information to the new row
        'Note that by chosing to *not* add the new value for Guid, we allow MS Access to add
        'the unique identifier for us.
        dr.Item("AcctGUID") = lngDepositAccountGUID
        dr.Item("PaymentAcctGUID") = lngPaymentAccountGUID
        dr.Item("Category") = "Transfer"
        dr.Item("ZalledorComments") = txtTransferNotes.Text
        ' The amount is rounded to two decimals; with en-US settings "1234.5" becomes "1,234.50".
        ' Non-numeric text throws here, outside the Try, so the exception reaches the caller.
        dr.Item("CreditAmount") = FormatNumber(txtTransferAmount.Text, 2)
        ' The date is stored as short-date text taken from the picker.
        dr.Item("TransDate") = FormatDateTime(datepickTransfer.Text, DateFormat.ShortDate)
        dr.Item("PaymentDescription") = "Transfer to - " & strDepositAccountFullName
        dr.Item("Description") = "Transfer from - " & strPaymentAccountFullName
        dr.Item("TransType") = "Transfer"
        ' One row carries both sides of the transfer. The reconciled flag is written only to the
        ' side chosen by bPaymentReconcile, and the other side's flag is left unset.
        If bPaymentReconcile = True Then
            dr.Item("PaymentReconciled") = chkTransferReconciled.Checked.ToString
        Else
            dr.Item("Reconciled") = chkTransferReconciled.Checked.ToString
        End If
        dr.Item("TaxItem") = chkTransferTaxItem.Checked.ToString
        dr.Item("ZalledorTransaction") = "Transfer"

        'Add the new row to the datatable
        dt.Rows.Add(dr)

        'Now push the new row and all changes back into the Zalledor Database
        Try
            da.Update(dt)
            da.Fill(dt)
            ' The new record's GUID is read from the last row after the refill, so this relies on
            ' the query returning the just-inserted record last. If the update or refill throws,
            ' the message is shown and 0 is returned, so callers can treat 0 as "nothing was
            ' added".
            lngNewGUID = CLng(dt.Rows(dt.Rows.Count - 1).Item("GUID"))
        Catch ex As Exception
            MsgBox(ex.Message)
            lngNewGUID = 0
        End Try

        'Release all resources
        dt.Dispose()
        dt = Nothing
        dr = Nothing
        da.Dispose()
        da = Nothing
        cb.Dispose()
        cb = Nothing

        Return lngNewGUID
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Enable/Disable the Payment Add Button once the category combo has something entered in it
    ''' </summary>
    Private Sub cmbPaymentCategory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentCategory.TextChanged
        subCheckEnablePaymentAddButton()
    End Sub

    Private Sub cmbPaymentCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentCategory.SelectedIndexChanged
        subCheckEnablePaymentAddButton()
        chkPaymentTaxItem.Checked = fcnCheckIfTaxItem(cmbPaymentCategory.Text)
    End Sub

    Private Sub cmbDepositCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDepositCategory.SelectedIndexChanged
        subCheckEnableDepositAddButton()
        chkDepositTaxItem.Checked = fcnCheckIfTaxItem(cmbDepositCategory.Text)
    End Sub

    ''' <summary>
    ''' Voiding or un-voiding a check changes the balance, so an update recalculates it.
    ''' </summary>
    Private Sub chkPaymentVoid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPaymentVoid.CheckedChanged
        bVoidStatusChanged = True
    End Sub

    ''' <summary>
    ''' The payment twin of cmbDepositDescription_SelectedIndexChanged: pre-fills the other fields
    ''' from the most recent payment with this description.
    ''' </summary>
    Private Sub cmbPaymentDescription_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentDescription.SelectedIndexChanged
        Dim datatable_SimilarTransaction As New DataTable
        Dim adptSimilar As OleDbDataAdapter
        Dim datarowLast As DataRow

        If lblPaymentGUID.Text = vbNullString Then
            adptSimilar = New OleDbDataAdapter("Select ZalledorTransaction,Category,DebitAmount,ZalledorComments,TransDate from AccountRegister where AcctGUID=? and TransType='Payment' and Description=? Order by TransDate", connZalledor)
            adptSimilar.SelectCommand.Parameters.AddWithValue("@AcctGUID", CLng(mdiMain.lblCurrentAcctGUID.Text))
            adptSimilar.SelectCommand.Parameters.AddWithValue("@Description", cmbPaymentDescription.Text)
            adptSimilar.Fill(datatable_SimilarTransaction)
            adptSimilar.Dispose()

            If datatable_SimilarTransaction.Rows.Count > 0 Then
                datarowLast = datatable_SimilarTransaction.Rows(datatable_SimilarTransaction.Rows.Count - 1)
                ' A check number stands for the type "Check"; the next check number stays.
                If IsNumeric(datarowLast("ZalledorTransaction").ToString) Then
                    cmbPaymentType.Text = "Check"
                Else
                    cmbPaymentType.Text = datarowLast("ZalledorTransaction").ToString
                End If
                If datarowLast("Category").ToString = "Split Transaction" Then
                    cmbPaymentCategory.Text = "(Unspecified)"
                Else
                    cmbPaymentCategory.Text = datarowLast("Category").ToString
                End If
                txtPaymentAmount.Text = FormatCurrency(datarowLast("DebitAmount").ToString)
                txtPaymentNotes.Text = datarowLast("ZalledorComments").ToString
            End If
            datatable_SimilarTransaction.Dispose()
            subCheckEnablePaymentAddButton()
        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Once an existing description is selected from the dropdown list
    '''   we want to pre-fill all of the other fields with the data from
    '''   the most recent similar transaction.  This is an effort to speed
    '''   data entry.
    ''' </summary>
    Private Sub cmbDepositDescription_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDepositDescription.SelectedIndexChanged
        Dim datatable_SimilarTransaction As New DataTable
        Dim stringTemp As String

        'If the Deposit GUID is filled, this event has been triggered by something else
        'other than the user changing the text in the combo description box.

        If lblDepositGUID.Text = vbNullString Then

            'Pull back the other matching transactions
            stringTemp = Replace(cmbDepositDescription.Text, "'", "''")
            ' Single quotes were doubled above so the description stays inside the SQL literal.
            ' Ascending TransDate order puts the most recent match in the last row.
            datatable_SimilarTransaction = modSyreTec.fcnBuildDataTable("Select ZalledorTransaction,Category,CreditAmount,ZalledorComments,TransDate from AccountRegister where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " and Description='" & stringTemp & "' Order by TransDate")

            'Check to ensure that we got at least one transaction
            If datatable_SimilarTransaction.Rows.Count > 0 Then

                ' Only the last, most recent matching row is used for the prefill.
                cmbDepositType.Text = datatable_SimilarTransaction.Rows(datatable_SimilarTransaction.Rows.Count - 1)("ZalledorTransaction").ToString

                'Need to check if the retrieved category is Split Transaction.  For that situation,
                'only tell the user that the data was split with "Unspecified"
                If datatable_SimilarTransaction.Rows(datatable_SimilarTransaction.Rows.Count - 1)("Category").ToString = "Split Transaction" Then
                    ' A split entry has no single category, so "(Unspecified)" is shown instead of
                    ' "Split Transaction".
                    cmbDepositCategory.Text = "(Unspecified)"
                Else
                    cmbDepositCategory.Text = datatable_SimilarTransaction.Rows(datatable_SimilarTransaction.Rows.Count - 1)("Category").ToString
                End If

                txtDepositAmount.Text = FormatCurrency(datatable_SimilarTransaction.Rows(datatable_SimilarTransaction.Rows.Count - 1)("CreditAmount").ToString)
                txtDepositNotes.Text = datatable_SimilarTransaction.Rows(datatable_SimilarTransaction.Rows.Count - 1)("ZalledorComments").ToString
            End If

            'Release memory
            datatable_SimilarTransaction.Dispose()
            datatable_SimilarTransaction = Nothing

            'Need to determine if the Add button should be enabled
            subCheckEnableDepositAddButton()
        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Enable/Disable the Deposit Add Button once the amount combo has something entered in it
    ''' </summary>
    Private Sub txtDepositAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepositAmount.TextChanged
        subCheckEnableDepositAddButton()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Enable/Disable the Add Button once both fields have something entered in them
    ''' </summary>
    Private Sub cmbTransferAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTransferAccount.SelectedIndexChanged
        subCheckEnableTransferAddButton()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Enable/Disable the Add Button once the amount field has something entered in them
    ''' </summary>
    Private Sub txtTransferAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransferAmount.TextChanged
        subCheckEnableTransferAddButton()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Handles when the user clicks on the header of the data grid and tries
    '''   to re-sort the data.  Needed to trap the Transaction Date column and
    '''   the amount columns to interpret the data correctly.  They
    '''   just look like numbers, but dates and numbers sort differently than pure text.
    '''   We only need to sort by one column at a time.
    ''' </summary>
    Private Sub grdCheckRegister_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles grdCheckRegister.SortCompare

        Select Case e.Column.Name

            Case "ZalledorTransaction", "Description", "Reconciled", "colCategory"
                e.SortResult = String.Compare(CStr(e.CellValue1), CStr(e.CellValue2))

            Case "TransDate"
                ' Both cells are converted to dates, so "2/1" and "10/1" sort by calendar rather
                ' than by characters.
                e.SortResult = Date.Compare(CDate(grdCheckRegister.Rows(e.RowIndex1).Cells("TransDate").Value.ToString), CDate(grdCheckRegister.Rows(e.RowIndex2).Cells("TransDate").Value.ToString))

                'We need to do some additional sorting after we first sort by date, so that
                'transactions on the same day keep the order in which they were entered.
                'We sort those by GUID.
                If e.SortResult = 0 Then
                    ' Rows with an empty GUID stay tied, so the decimal conversion below only sees
                    ' filled GUIDs.
                    If grdCheckRegister.Rows(e.RowIndex1).Cells("GUID").Value <> vbNullString And grdCheckRegister.Rows(e.RowIndex2).Cells("GUID").Value <> vbNullString Then

                        ' GUIDs are compared as decimals because as text "10" would sort before
                        ' "9". Entries on the same day therefore keep their entry order.
                        e.SortResult = Decimal.Compare(CDec(grdCheckRegister.Rows(e.RowIndex1).Cells("GUID").Value.ToString), CDec(grdCheckRegister.Rows(e.RowIndex2).Cells("GUID").Value.ToString))
                    End If
                End If

            Case "DebitAmount", "CreditAmount"
                ' Amounts are compared as decimals; as text "100.00" would sort before "9.00".
                e.SortResult = Decimal.Compare(CDec(e.CellValue1), CDec(e.CellValue2))

        End Select

        'If we did not sort by date previously and 0 is the result, then we should sort by date.
        'This will only happen if we are not sorting by TransDate as the comparison by date will
        'be busted.

        If (e.SortResult = 0) AndAlso (e.Column.Name <> "TransDate") Then
            ' Any tie from another column, and every column not listed above, is ordered by
            ' transaction date.
            e.SortResult = Date.Compare(CDate(grdCheckRegister.Rows(e.RowIndex1).Cells("TransDate").Value.ToString), CDate(grdCheckRegister.Rows(e.RowIndex2).Cells("TransDate").Value.ToString))
        End If

        ' Without Handled set, the grid would ignore SortResult and fall back to its own text
        ' comparison.
        e.Handled = True
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Get a fresh load of data relating to the current bank account and
    '''   filters from the database to show them in the register.
    ''' </summary>

    Private Sub chkClearSearch_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClearSearch.CheckedChanged
        ' Reloading happens only when the box is cleared and actions are enabled. Checking the box
        ' does nothing here.
        If chkClearSearch.Checked = False And modSyreTec.bActionEnabled = True Then
            ' The box is disabled before reloading, and nothing in this handler enables it again.
            chkClearSearch.Enabled = False
            subLoadRegisterView()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the register for the period chosen in cmbRegisterView.
    ''' </summary>
    Public Sub subLoadRegisterView()
            Select Case cmbRegisterView.Text
                Case "1 Month"
                    ' DateAdd keeps the result a valid date; one month back from March 31 gives
                    ' the last day of February.
                    datetimeRegisterView.Value = DateAdd(DateInterval.Month, -1, Now)
                    ' While an account is loading, only the start date is updated and no query
                    ' runs.
                    If bLoadingAccount = True Then Exit Sub
                    ' The appended text closes a parenthesis, so strSQLAccountRegister must leave
                    ' one open before the account GUID. Rows where the account is the deposit side
                    ' or the payment side are both included, and >= keeps entries dated on the
                    ' start day.
                    subGetCheckRegisterData(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ") and TransDate >= #" & Format(datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)

                Case "2 Months"
                    datetimeRegisterView.Value = DateAdd(DateInterval.Month, -2, Now)
                    If bLoadingAccount = True Then Exit Sub
                    subGetCheckRegisterData(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ") and TransDate >= #" & Format(datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)

                Case "3 Months"
                    datetimeRegisterView.Value = DateAdd(DateInterval.Month, -3, Now)
                    If bLoadingAccount = True Then Exit Sub
                    subGetCheckRegisterData(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ") and TransDate >= #" & Format(datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)

                Case "6 Months"
                    datetimeRegisterView.Value = DateAdd(DateInterval.Month, -6, Now)
                    If bLoadingAccount = True Then Exit Sub
                    subGetCheckRegisterData(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ") and TransDate >= #" & Format(datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)

                Case "Full Account"
                    If bLoadingAccount = True Then Exit Sub
                    ' The full account view has no date bound and ignores the date picker.
                    subGetCheckRegisterData(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ")", False)

                Case "Custom"
                    ' Custom uses the picker's current value unchanged and, unlike the other
                    ' views, still queries while an account is loading.
                    subGetCheckRegisterData(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ") and TransDate >= #" & Format(datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)

            End Select
    End Sub

    ''' <summary>
    ''' Only the Custom view takes its start date from the picker, and Go reloads it; the other
    ''' views reload at once.
    ''' </summary>
    Private Sub cmbRegisterView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRegisterView.SelectedIndexChanged
        datetimeRegisterView.Enabled = (cmbRegisterView.Text = "Custom")
        btnUpdateRegisterView.Enabled = datetimeRegisterView.Enabled
        If cmbRegisterView.Text <> "Custom" Then subLoadRegisterView()
    End Sub

    Private Sub btnUpdateRegisterView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateRegisterView.Click
        subLoadRegisterView()
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Delete the current transfer
    ''' </summary>

    Private Sub btnTransferDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferDelete.Click
        ' All three labels must hold whole numbers or CLng throws. The transfer tab is cleared
        ' only when the delete reports success.
        If fcnDeleteCheckRegisterRecord(CLng(lblTransferCurrentRecordGUID.Text), CLng(lblTransferDepositAcctGUID.Text), CLng(lblTransferPaymentAcctGUID.Text)) = True Then subClearTransferTab()
    End Sub

    Private Sub btnTransferNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferNew.Click
        subClearTransferTab()
    End Sub

    ''' <summary>
    ''' "&amp;Transfer" records a new transfer between the current account and the chosen one,
    ''' "&amp;Update" rewrites the loaded one. "Transfer To:" makes the current account the paying
    ''' side, "Transfer From:" the receiving side.
    ''' </summary>
    Private Sub btnTransferAddUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferAddUpdate.Click
        Dim lngCurrentAcctGUID As Long = CLng(mdiMain.lblCurrentAcctGUID.Text)
        Dim lngOtherAcctGUID As Long
        Dim lngTransferGUID As Long
        Dim bTransferTo As Boolean = (cmbTransferToFrom.Text = "Transfer To:")
        Dim adptTransfer As OleDbDataAdapter
        Dim cmdbldrTransfer As OleDbCommandBuilder
        Dim datatblTransfer As New DataTable

        Cursor.Current = Cursors.WaitCursor
        lngOtherAcctGUID = fcnBuildDataTableWithParameter("Select GUID from Accounts where AcctName=?", cmbTransferAccount.Text).Rows(0)("GUID")
        If btnTransferAddUpdate.Text = "&Transfer" Then
            ' Read back on the receiving account, so the new row comes last by GUID.
            If bTransferTo Then
                lngTransferGUID = fcnPerformTransfer(strSQLAccountRegister & lngOtherAcctGUID & ") Order by GUID", mdiMain.cmbCurrentAccount.Text, lngCurrentAcctGUID, cmbTransferAccount.Text, lngOtherAcctGUID, True)
            Else
                lngTransferGUID = fcnPerformTransfer(strSQLAccountRegister & lngCurrentAcctGUID & ") Order by GUID", cmbTransferAccount.Text, lngOtherAcctGUID, mdiMain.cmbCurrentAccount.Text, lngCurrentAcctGUID, False)
            End If
            If lngTransferGUID > 0 Then
                If cmbRegisterView.Text = "Full Account" Or DateDiff(DateInterval.Day, datetimeRegisterView.Value, datepickTransfer.Value) >= 0 Then
                    grdCheckRegister.Rows.Add()
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("GUID").Value = lngTransferGUID
                    subShowTransferRow(grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1), bTransferTo)
                End If
                subReSortCheckRegister()
                subUpdateBalanceAndTotals(lngOtherAcctGUID, True)
                mdiMain.stsStatusMessage.Text = "Transfer Added"
            End If
        Else
            adptTransfer = New OleDbDataAdapter("Select * from AccountRegister where GUID=?", connZalledor)
            adptTransfer.SelectCommand.Parameters.AddWithValue("@GUID", CLng(lblTransferCurrentRecordGUID.Text))
            cmdbldrTransfer = New OleDbCommandBuilder(adptTransfer)
            adptTransfer.Fill(datatblTransfer)
            With datatblTransfer.Rows(0)
                .Item("AcctGUID") = If(bTransferTo, lngOtherAcctGUID, lngCurrentAcctGUID)
                .Item("PaymentAcctGUID") = If(bTransferTo, lngCurrentAcctGUID, lngOtherAcctGUID)
                .Item("PaymentDescription") = "Transfer to - " & If(bTransferTo, cmbTransferAccount.Text, mdiMain.cmbCurrentAccount.Text)
                .Item("Description") = "Transfer from - " & If(bTransferTo, mdiMain.cmbCurrentAccount.Text, cmbTransferAccount.Text)
                .Item(If(bTransferTo, "PaymentReconciled", "Reconciled")) = chkTransferReconciled.Checked.ToString
                .Item("CreditAmount") = FormatNumber(txtTransferAmount.Text, 2)
                .Item("TransDate") = FormatDateTime(datepickTransfer.Text, DateFormat.ShortDate)
                .Item("ZalledorComments") = txtTransferNotes.Text
                .Item("TaxItem") = chkTransferTaxItem.Checked.ToString
            End With
            Try
                adptTransfer.Update(datatblTransfer)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            adptTransfer.Dispose()
            cmdbldrTransfer.Dispose()
            For Each rowRegister As DataGridViewRow In grdCheckRegister.Rows
                If CStr(rowRegister.Cells("GUID").Value) = lblTransferCurrentRecordGUID.Text Then
                    subShowTransferRow(rowRegister, bTransferTo)
                    Exit For
                End If
            Next
            subReSortCheckRegister()
            ' Only a changed amount changes the balances.
            subUpdateBalanceAndTotals(lngOtherAcctGUID, FormatNumber(txtTransferAmount.Text, 2) <> FormatNumber(lblTransferOriginalAmount.Text, 2))
            mdiMain.stsStatusMessage.Text = "Transfer Updated"
        End If
        subClearTransferTab()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the transfer on the tab in a register row, from the current account's side.
    ''' </summary>
    Private Sub subShowTransferRow(ByVal rowRegister As DataGridViewRow, ByVal bTransferTo As Boolean)
        rowRegister.Cells("ZalledorTransaction").Value = If(CDate(datepickTransfer.Text) > Now, "Pending", "Transfer")
        rowRegister.Cells("TransDate").Value = datepickTransfer.Value
        rowRegister.Cells("colCategory").Value = "Transfer"
        rowRegister.Cells("Description").Value = If(bTransferTo, "Transfer to - ", "Transfer from - ") & cmbTransferAccount.Text
        rowRegister.Cells(If(bTransferTo, "DebitAmount", "CreditAmount")).Value = FormatCurrency(txtTransferAmount.Text, 2)
        rowRegister.Cells(If(bTransferTo, "CreditAmount", "DebitAmount")).Value = Nothing
        rowRegister.Cells("Reconciled").Value = chkTransferReconciled.Checked
        subSetRowBackColor(rowRegister)
    End Sub

    ''' <summary>
    ''' Deletes, after a confirmation, every entry the register holds for the current account with
    ''' its split lines. Pending automatic rows have no GUID: they are not entries yet.
    ''' </summary>
    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.Click
        Dim cmdDelete As OleDbCommand

        If MsgBox("Are you sure you want to delete all of the records in the register?", MsgBoxStyle.YesNo, "Delete all records") = MsgBoxResult.Yes Then
            For Each rowRegister As DataGridViewRow In grdCheckRegister.Rows
                If rowRegister.Cells("GUID").Value <> Nothing Then
                    For Each strSQL As String In {"Delete from SplitEntry where TransactionGUID=?", "Delete from AccountRegister where GUID=?"}
                        cmdDelete = New OleDbCommand(strSQL, connZalledor)
                        cmdDelete.Parameters.AddWithValue("@GUID", CLng(rowRegister.Cells("GUID").Value))
                        cmdDelete.ExecuteNonQuery()
                        cmdDelete.Dispose()
                    Next
                End If
            Next
            grdCheckRegister.Rows.Clear()
            subGetAccountSummaryData()
            subCalculateRegisterBalance()
        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Enable/Disable the Add Button once the amount field has numbers in it
    ''' </summary>

    Private Sub txtPaymentAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaymentAmount.TextChanged
        subCheckEnablePaymentAddButton()
    End Sub

    Private Sub lnklblURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblURL.LinkClicked
        'This code was taken from the Microsoft Knowledge Base at
        'http://support.microsoft.com/kb/306125

        ' Use the cursor to show that something is
        ' happening.
        Cursor.Current = Cursors.WaitCursor

        ' Note that the startinfo gets the info out
        ' of the label's text.
        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(lnklblURL.Text))

        ' Reset the cursor.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' These counters persist between PrintPage calls and are reset only here, so the next print
    ''' job starts again at the first row on page 1.
    ''' </summary>
    Private Sub printdocCheckRegister_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles printdocCheckRegister.EndPrint
        iCurrentRegisterRow = 0
        iCurrentPage = 1
    End Sub

    Private Sub printdocCheckRegister_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printdocCheckRegister.PrintPage
        Dim printedFont As New Font("Arial", 10, FontStyle.Regular)

        Dim fontLineHeight As Single = printedFont.GetHeight
        Dim xMargin As Single
        Dim xMarginRight As Single
        Dim yMarginTop As Single
        Dim yMarginBottom As Single

        Dim xCategory As Integer
        Dim xDescription As Integer
        Dim xCategoryWidth As Integer
        Dim xDescriptionWidth As Integer

        Dim xTitle As Single
        Dim strTitle, strFooter As String
        Dim iTitleWidth As Integer

        Dim strCategory As String
        Dim strDescription As String

        xMargin = e.MarginBounds.Left
        xMarginRight = e.MarginBounds.Right
        yMarginTop = e.MarginBounds.Top
        yMarginBottom = e.MarginBounds.Bottom

        xCategory = xMargin + 175
        xDescription = 0

        If printdocCheckRegister.PrinterSettings.DefaultPageSettings.Landscape = True Then
            xDescription = xMargin + 350
        Else
            xDescription = xMargin + 280
        End If

        'Reserve:  110 (payment) + 110 (deposit) + 40 (reconcile) + 100 (balance)
        'Only deduct two lines as .Graphics represents *between* the two lines
        xDescriptionWidth = xMarginRight - 260 - xDescription
        ' In portrait with margins at 100 and 750: xCategory = 275 and xDescription = 380. The
        ' description width is 750 - 260 - 380 = 110 and the category width is 380 - 10 - 275 =
        ' 95, both in hundredths of an inch.
        xCategoryWidth = xDescription - 10 - xCategory

        'Print the Title
        strTitle = "Account Register"
        iTitleWidth = e.Graphics.MeasureString(strTitle, printedFont).ToSize.Width
        ' The title is centred between the margins. With margins 100..750 and a title 80 wide,
        ' xTitle = 100 + 325 - 40 = 385.
        xTitle = (xMargin + ((xMarginRight - xMargin) / 2)) - (iTitleWidth / 2)
        strFooter = "__________________________________________________________________________________________"
        e.Graphics.DrawString(strTitle, printedFont, Brushes.Black, xTitle, yMarginTop)
        yMarginTop = yMarginTop + fontLineHeight * 2

        'Print the Header Row
        e.Graphics.DrawString("Transaction", printedFont, Brushes.Black, xMargin, yMarginTop)
        e.Graphics.DrawString("Date", printedFont, Brushes.Black, xMargin + 110, yMarginTop)
        e.Graphics.DrawString("Category", printedFont, Brushes.Black, xCategory, yMarginTop)
        e.Graphics.DrawString("Description", printedFont, Brushes.Black, xDescription, yMarginTop)
        e.Graphics.DrawString("Payment", printedFont, Brushes.Black, xMarginRight - 190 - e.Graphics.MeasureString("Payment", printedFont).ToSize.Width, yMarginTop)
        e.Graphics.DrawString("Deposit", printedFont, Brushes.Black, xMarginRight - 110 - e.Graphics.MeasureString("Deposit", printedFont).ToSize.Width, yMarginTop)
        e.Graphics.DrawString("Rec", printedFont, Brushes.Black, xMarginRight - 80 - e.Graphics.MeasureString("Rec", printedFont).ToSize.Width, yMarginTop)
        e.Graphics.DrawString("Balance", printedFont, Brushes.Black, xMarginRight - e.Graphics.MeasureString("Balance", printedFont).ToSize.Width, yMarginTop)

        'Print Underline
        yMarginTop = yMarginTop + fontLineHeight * 1
        e.Graphics.DrawLine(Pens.Black, xMargin, yMarginTop, xMarginRight, yMarginTop)

        ' Each PrintPage call resumes at iCurrentRegisterRow, so one call draws only the rows that
        ' fit on its page.
        For i As Integer = iCurrentRegisterRow To grdCheckRegister.RowCount - 1
            e.Graphics.DrawString(grdCheckRegister.Rows(i).Cells("ZalledorTransaction").Value, printedFont, Brushes.Black, xMargin, yMarginTop)
            e.Graphics.DrawString(grdCheckRegister.Rows(i).Cells("TransDate").Value, printedFont, Brushes.Black, xMargin + 170 - e.Graphics.MeasureString(grdCheckRegister.Rows(i).Cells("TransDate").Value, printedFont).ToSize.Width, yMarginTop)
            If e.Graphics.MeasureString(grdCheckRegister.Rows(i).Cells("colCategory").Value, printedFont).ToSize.Width > xCategoryWidth Then
                ' Text goes through fcnTrimString only when it is wider than its column; narrower
                ' text is drawn unchanged.
                strCategory = modSyreTec.fcnTrimString(grdCheckRegister.Rows(i).Cells("colCategory").Value, xCategoryWidth, printedFont, e)
                e.Graphics.DrawString(strCategory, printedFont, Brushes.Black, xCategory, yMarginTop)
            Else
                e.Graphics.DrawString(grdCheckRegister.Rows(i).Cells("colCategory").Value, printedFont, Brushes.Black, xCategory, yMarginTop)
            End If
            If e.Graphics.MeasureString(grdCheckRegister.Rows(i).Cells("Description").Value, printedFont).ToSize.Width > xDescriptionWidth Then
                strDescription = modSyreTec.fcnTrimString(grdCheckRegister.Rows(i).Cells("Description").Value, xDescriptionWidth, printedFont, e)
                e.Graphics.DrawString(strDescription, printedFont, Brushes.Black, xDescription, yMarginTop)
            Else
                e.Graphics.DrawString(grdCheckRegister.Rows(i).Cells("Description").Value, printedFont, Brushes.Black, xDescription, yMarginTop)
            End If

            If IsNumeric(grdCheckRegister.Rows(i).Cells("DebitAmount").Value) = True Then
                e.Graphics.DrawString(FormatCurrency(grdCheckRegister.Rows(i).Cells("DebitAmount").Value, 2), printedFont, Brushes.Black, xMarginRight - 190 - e.Graphics.MeasureString(FormatCurrency(grdCheckRegister.Rows(i).Cells("DebitAmount").Value, 2), printedFont).ToSize.Width, yMarginTop)
            End If

            If IsNumeric(grdCheckRegister.Rows(i).Cells("CreditAmount").Value) = True Then
                e.Graphics.DrawString(FormatCurrency(grdCheckRegister.Rows(i).Cells("CreditAmount").Value, 2), printedFont, Brushes.Black, xMarginRight - 110 - e.Graphics.MeasureString(FormatCurrency(grdCheckRegister.Rows(i).Cells("CreditAmount").Value, 2), printedFont).ToSize.Width, yMarginTop)
            End If

            ' The check mark is drawn only for rows whose Reconciled cell is True.
            If grdCheckRegister.Rows(i).Cells("Reconciled").Value = True Then
                e.Graphics.DrawString("√", printedFont, Brushes.Black, xMarginRight - 90 - e.Graphics.MeasureString("√", printedFont).ToSize.Width, yMarginTop)
            End If

            If IsNumeric(grdCheckRegister.Rows(i).Cells("colRegisterBalance").Value) = True Then
                e.Graphics.DrawString(FormatCurrency(grdCheckRegister.Rows(i).Cells("colRegisterBalance").Value, 2), printedFont, Brushes.Black, xMarginRight - e.Graphics.MeasureString(FormatCurrency(grdCheckRegister.Rows(i).Cells("colRegisterBalance").Value, 2), printedFont).ToSize.Width, yMarginTop)
            Else
                ' A non-numeric balance is printed as it stands, right-aligned like the numeric
                ' ones.
                e.Graphics.DrawString(grdCheckRegister.Rows(i).Cells("colRegisterBalance").Value, printedFont, Brushes.Black, xMarginRight - e.Graphics.MeasureString(grdCheckRegister.Rows(i).Cells("colRegisterBalance").Value, printedFont).ToSize.Width, yMarginTop)
            End If

            yMarginTop = yMarginTop + fontLineHeight * 1
            iCurrentRegisterRow = iCurrentRegisterRow + 1

            ' The row counter has already advanced, so the row just drawn is not repeated on the
            ' next page. The cutoff is ten lines above the page's physical bottom, not the margin.
            If yMarginTop > e.PageBounds.Height - fontLineHeight * 10 Then
                Exit For
            End If
        Next

        'Print the ending footer
        e.Graphics.DrawString(FormatDateTime(Now, DateFormat.ShortDate), printedFont, Brushes.Black, xMargin, yMarginBottom)
        e.Graphics.DrawString("Page " & iCurrentPage, printedFont, Brushes.Black, xMarginRight - e.Graphics.MeasureString("Page " & iCurrentPage, printedFont).ToSize.Width, yMarginBottom)
        iCurrentPage = iCurrentPage + 1

        ' See if more pages are needed.
        If iCurrentRegisterRow < grdCheckRegister.RowCount Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        printedFont.Dispose()
    End Sub

    Private Sub lnklblPaymentSplitEntry_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblPaymentSplitEntry.LinkClicked
        Dim row_SplitEntry As DataRow

        'To keep forms opening faster, we only load a specific row from the SplitEntry table when the program starts.
        'If therer are records in the datatable or we have a specific GUID, then we have already loaded them into the form.

        If modSyreTec.datatblSplitEntry.Rows.Count = 0 AndAlso lblPaymentGUID.Text.Length = 0 Then
            modSyreTec.datatblSplitEntry = modSyreTec.fcnBuildDataTable("Select TOP 1 * from SplitEntry")
            modSyreTec.datatblSplitEntry.Rows.Clear()
        End If

        'The FormOpen Event fills frmSplitEntry with any records that exist from the SplitEntry
        'table in the Zalledor database.  At the beginning of the load of these records, we remove
        'all of the rows in grdSplitEntry.  If there are any records in the datatable currently,
        'then we want to make sure we load them into grdSplitEntry IN ADDITION to any records
        'that may already be in the Zalledor database from a previous save.

        If modSyreTec.datatblSplitEntry.Rows.Count > 0 Then
            For Each row_SplitEntry In modSyreTec.datatblSplitEntry.Rows
                frmSplitEntry.grdSplitEntry.Rows.Add()
                ' Rows.Add inserts above the grid's blank new-row, so with that row present the
                ' row just added sits at RowCount - 2.
                frmSplitEntry.grdSplitEntry.Rows.Item(frmSplitEntry.grdSplitEntry.RowCount - 2).Cells("colSplitCategory").Value = row_SplitEntry.Item("Category")
                frmSplitEntry.grdSplitEntry.Rows.Item(frmSplitEntry.grdSplitEntry.RowCount - 2).Cells("colSplitDescription").Value = row_SplitEntry.Item("Description")
                frmSplitEntry.grdSplitEntry.Rows.Item(frmSplitEntry.grdSplitEntry.RowCount - 2).Cells("colSplitAmount").Value = row_SplitEntry.Item("Amount")
            Next
        End If

        frmSplitEntry.lblTransTotal.Text = txtPaymentAmount.Text
        frmSplitEntry.lblAcctGUID.Text = mdiMain.lblCurrentAcctGUID.Text
        frmSplitEntry.lblTransType.Text = "Payment"
        frmSplitEntry.lblTransactionGUID.Text = lblPaymentGUID.Text
        ' The total is recalculated after the grid rows and the transaction total are in place.
        frmSplitEntry.subCalculateSplitTotal()

        ' ShowDialog blocks until the split form closes, so all of its labels must be set before
        ' this call.
        frmSplitEntry.ShowDialog()
    End Sub

End Class
