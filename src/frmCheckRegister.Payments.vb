' Saves payments entered on the check register form to the AccountRegister table through OleDb
' data adapters and command builders, then copies the saved values into grdCheckRegister without
' reloading it. The Add/Update button's caption ("&Add" or "&Update") chooses between inserting a
' new row and editing the row whose GUID is in lblPaymentGUID. The handler reads that caption many
' times, so it must not change before the handler ends. After the main save, helpers run in order:
' advance the account's next check number, rewrite the transaction's split entries, re-sort the
' grid, refresh balances and totals, and for recurring bills move the schedule forward and reload
' the recurring lists. The current account is always taken from mdiMain.lblCurrentAcctGUID.
Imports System.Data.OleDb
Partial Public Class frmCheckRegister

    ''' <summary>
    ''' Builds one AccountRegister row from the payment tab's controls and saves it. After a
    ''' successful save it adds or updates the matching grid row, and the Select Case further down
    ''' decides whether running balances are recalculated.
    ''' </summary>
    Private Sub btnPaymentAddUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaymentAddUpdate.Click
        Dim datatblPaymentUpdate As New DataTable
        Dim daPaymentUpdate As New OleDb.OleDbDataAdapter
        Dim NewPaymentRow As DataRow
        Dim cbPaymentCB As OleDb.OleDbCommandBuilder
        Dim lngPaymentGUID As Long

        Cursor.Current = Cursors.WaitCursor
        If btnPaymentAddUpdate.Text = "&Add" Then
            ' Add mode loads the account's existing rows so the adapter has the table's schema and
            ' the later refill can find the new GUID. The account GUID and a closing parenthesis
            ' are appended to strSQLAccountRegister, so that shared prefix must leave a
            ' parenthesis open.
            daPaymentUpdate = New OleDb.OleDbDataAdapter(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & ") Order by GUID", connZalledor)
        Else
            daPaymentUpdate = New OleDb.OleDbDataAdapter("Select * from AccountRegister where GUID=" & lblPaymentGUID.Text & " Order by GUID", connZalledor)
        End If
        ' The command builder creates the Insert and Update commands from this Select, so it must
        ' exist before Update is called.
        cbPaymentCB = New OleDb.OleDbCommandBuilder(daPaymentUpdate)
        daPaymentUpdate.Fill(datatblPaymentUpdate)
        If btnPaymentAddUpdate.Text = "&Add" Then
            NewPaymentRow = datatblPaymentUpdate.NewRow
        Else
            ' Update mode expects the GUID query to return exactly the row being edited. That row
            ' is changed in place, which marks it Modified for the Update call.
            NewPaymentRow = datatblPaymentUpdate.Rows(0)
        End If
        NewPaymentRow.Item("AcctGUID") = mdiMain.lblCurrentAcctGUID.Text
        NewPaymentRow.Item("Category") = cmbPaymentCategory.Text
        NewPaymentRow.Item("ZalledorComments") = txtPaymentNotes.Text
        ' Two decimals are fixed here, so an entry of "12.5" is stored as "12.50".
        NewPaymentRow.Item("DebitAmount") = FormatNumber(txtPaymentAmount.Text, 2)
        ' Stored as a short date, so any time part of the picker value is dropped.
        NewPaymentRow.Item("TransDate") = FormatDateTime(CDate(datepickPayment.Text), DateFormat.ShortDate)
        ' A chosen recurring bill's description takes precedence over whatever is typed in the
        ' description box.
        If cmbPaymentRecurring.Text.Length > 0 Then
            NewPaymentRow.Item("Description") = cmbPaymentRecurring.Text
        Else
            NewPaymentRow.Item("Description") = cmbPaymentDescription.Text
        End If
        ' The check box states are written as the text "True" or "False".
        NewPaymentRow.Item("Reconciled") = chkPaymentReconciled.Checked.ToString
        NewPaymentRow.Item("TaxItem") = chkPaymentTaxItem.Checked.ToString
        ' For checks this column holds the check number, and for any other type it holds the
        ' type's text.
        If cmbPaymentType.Text = "Check" Then
            NewPaymentRow.Item("ZalledorTransaction") = txtCheckNumber.Text
        Else
            NewPaymentRow.Item("ZalledorTransaction") = cmbPaymentType.Text
        End If

        NewPaymentRow.Item("TransType") = "Payment"
        NewPaymentRow.Item("Void") = chkPaymentVoid.Checked.ToString
        ' Only a new row needs adding; an edited row already belongs to the table.
        If btnPaymentAddUpdate.Text = "&Add" Then
            datatblPaymentUpdate.Rows.Add(NewPaymentRow)
        End If

        Try
            daPaymentUpdate.Update(datatblPaymentUpdate)
            ' The check number advances only once the payment is saved. This also runs when
            ' editing. It has no effect unless the check number equals the stored next check number.
            If cmbPaymentType.Text = "Check" Then subIncrementCheckNumber(CLng(txtCheckNumber.Text))
            ' Filling again appends the rows of the same Order by GUID query. The last row
            ' therefore has the highest GUID returned: in Update mode the edited row, and in Add
            ' mode the new payment if GUIDs grow with each insert.
            daPaymentUpdate.Fill(datatblPaymentUpdate)
            lngPaymentGUID = CLng(datatblPaymentUpdate.Rows(datatblPaymentUpdate.Rows.Count - 1).Item("GUID"))
            If btnPaymentAddUpdate.Text = "&Add" Then
                ' A new transaction has no stored splits, so True skips the delete step inside
                ' subUpdateSplitEntryTable.
                subUpdateSplitEntryTable(lngPaymentGUID, True)
            Else
                subUpdateSplitEntryTable(lngPaymentGUID, False)
            End If
        Catch ex As Exception
            ' A failed save leaves the grid, the balances and the entry fields as they were.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        datatblPaymentUpdate.Dispose()
        datatblPaymentUpdate = Nothing
        NewPaymentRow = Nothing
        daPaymentUpdate.Dispose()
        daPaymentUpdate = Nothing
        cbPaymentCB.Dispose()
        cbPaymentCB = Nothing

        'add row to datatgrid
        If btnPaymentAddUpdate.Text = "&Add" Then
            ' A payment dated before the view's start is counted in the balance brought forward.
            If cmbRegisterView.Text = "Full Account" Or DateDiff(DateInterval.Day, datetimeRegisterView.Value, datepickPayment.Value) >= 0 Then
                ' The new grid row is taken as the last row, and each of its cells is filled by
                ' column name.
                grdCheckRegister.Rows.Add()
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("GUID").Value = lngPaymentGUID
                ' Future-dated payments show "Pending" in the grid. The saved ZalledorTransaction still
                ' holds the check number or payment type.
                If CDate(datepickPayment.Text) > Now() Then
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("ZalledorTransaction").Value = "Pending"
                Else
                    If cmbPaymentType.Text = "Check" Then
                        grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("ZalledorTransaction").Value = txtCheckNumber.Text
                    Else
                        grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("ZalledorTransaction").Value = cmbPaymentType.Text
                    End If
                End If
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("TransDate").Value = datepickPayment.Value
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("colCategory").Value = cmbPaymentCategory.Text
                If cmbPaymentRecurring.Text.Length > 0 Then
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Description").Value = cmbPaymentRecurring.Text
                Else
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Description").Value = cmbPaymentDescription.Text
                End If
                ' The grid shows currency text, while the table above stores plain two-decimal
                ' text.
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("DebitAmount").Value = FormatCurrency(txtPaymentAmount.Text, 2)
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Reconciled").Value = chkPaymentReconciled.Checked
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("colVoid").Value = chkPaymentVoid.Checked.ToString
                ' Called only after every cell of the row has been filled.
                subSetRowBackColor(grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1))
            End If
        Else
            'Update row in data grid
            Dim iIndex As Integer
            ' Linear search for the edited payment: cell 0 is compared with lblPaymentGUID, and
            ' the loop stops at the first match. If no row matches, the grid is left unchanged.
            For iIndex = 0 To grdCheckRegister.Rows.Count - 1
                If grdCheckRegister.Rows(iIndex).Cells(0).Value = lblPaymentGUID.Text Then
                    If CDate(datepickPayment.Text) > Now() Then
                        grdCheckRegister.Rows(iIndex).Cells("ZalledorTransaction").Value = "Pending"
                    Else
                        If cmbPaymentType.Text = "Check" Then
                            grdCheckRegister.Rows(iIndex).Cells("ZalledorTransaction").Value = txtCheckNumber.Text
                        Else
                            grdCheckRegister.Rows(iIndex).Cells("ZalledorTransaction").Value = cmbPaymentType.Text
                        End If
                    End If
                    grdCheckRegister.Rows(iIndex).Cells("TransDate").Value = datepickPayment.Value
                    grdCheckRegister.Rows(iIndex).Cells("colCategory").Value = cmbPaymentCategory.Text
                    ' Same description rule as the saved row: a recurring bill's text wins over
                    ' the typed description.
                    grdCheckRegister.Rows(iIndex).Cells("Description").Value = If(cmbPaymentRecurring.Text.Length > 0, cmbPaymentRecurring.Text, cmbPaymentDescription.Text)
                    grdCheckRegister.Rows(iIndex).Cells("DebitAmount").Value = FormatCurrency(txtPaymentAmount.Text, 2)
                    grdCheckRegister.Rows(iIndex).Cells("Reconciled").Value = chkPaymentReconciled.Checked
                    grdCheckRegister.Rows(iIndex).Cells("colVoid").Value = chkPaymentVoid.Checked.ToString
                    subSetRowBackColor(grdCheckRegister.Rows(iIndex))
                    Exit For
                End If
            Next
        End If
        ' The added or edited row may now sit out of order under the grid's current sort.
        subReSortCheckRegister()
        Select Case btnPaymentAddUpdate.Text
            Case "&Add"
                ' Adding a payment always changes the running balances, so the register is always
                ' recalculated.
                subUpdateBalanceAndTotals(0, True)
                'increment recurring date here if Recurring bill
                If cmbPaymentRecurring.Text.Length > 0 Then
                    ' SelectedValue is the recurring schedule's GUID, because
                    ' subListRecurringBills binds ValueMember to GUID. The payment date is passed
                    ' as the base for some of the steps.
                    subIncrementRecurringDate(CStr(cmbPaymentRecurring.SelectedValue), CStr(datepickPayment.Value))
                    ' Rebinding reloads the recurring combo boxes so they reflect the schedule's
                    ' new date.
                    subListRecurringBills()
                    frmRecurringTransactions.subGetRecurringTransactionsList()
                End If
            Case "&Update"
                ' Both amounts are formatted before comparing, so "25" against "25.00" counts as
                ' unchanged. Without an amount change or a void change, only the summaries are
                ' refreshed and the register balance is not recalculated.
                If (FormatNumber(txtPaymentAmount.Text, 2) <> FormatNumber(lblPaymentOriginalAmount.Text, 2)) Or bVoidStatusChanged = True Then
                    subUpdateBalanceAndTotals(0, True)
                Else
                    subUpdateBalanceAndTotals(0, False)
                End If
        End Select
        If btnPaymentAddUpdate.Text = "&Add" Then
            mdiMain.stsStatusMessage.Text = "Payment Added"
        Else
            mdiMain.stsStatusMessage.Text = "Payment Updated"
        End If
        'clear Payment entry fields
        subClearPaymentTab(True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enables Add/Update only when there is a description or recurring bill, an amount, a category
    ''' and a payment type. A check also needs a check number. The amount's content itself is not
    ''' checked here.
    ''' </summary>
    Public Sub subCheckEnablePaymentAddButton()
        If ((cmbPaymentDescription.Text.Length > 0) Or (cmbPaymentRecurring.Text.Length > 0)) And (txtPaymentAmount.TextLength > 0) And (cmbPaymentCategory.Text.Length > 0) And (cmbPaymentType.Text.Length > 0) Then
            If cmbPaymentType.Text = "Check" Then
                If txtCheckNumber.Text.Length > 0 Then
                    btnPaymentAddUpdate.Enabled = True
                Else
                    btnPaymentAddUpdate.Enabled = False
                End If
            Else
                btnPaymentAddUpdate.Enabled = True
            End If
        Else
            btnPaymentAddUpdate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deposits need a description or recurring bill, an amount and a category. Deposits have no
    ''' type or check number rule.
    ''' </summary>
    Public Sub subCheckEnableDepositAddButton()
        If ((cmbDepositDescription.Text.Length > 0) Or (cmbDepositRecurring.Text.Length > 0)) And (txtDepositAmount.TextLength > 0) And (cmbDepositCategory.Text.Length > 0) Then
            btnDepositAddUpdate.Enabled = True
        Else
            btnDepositAddUpdate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A transfer needs only a target account and an amount.
    ''' </summary>
    Public Sub subCheckEnableTransferAddButton()
        If (cmbTransferAccount.Text.Length > 0) And (txtTransferAmount.TextLength > 0) Then
            btnTransferAddUpdate.Enabled = True
        Else
            btnTransferAddUpdate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the grid's current sort column and direction. When the grid is unsorted
    ''' (SortOrder.None), neither case matches and nothing moves.
    ''' </summary>
    Public Sub subReSortCheckRegister()
        Dim iOrder As System.Windows.Forms.SortOrder

        iOrder = grdCheckRegister.SortOrder
        Select Case iOrder
            Case Windows.Forms.SortOrder.Ascending
                grdCheckRegister.Sort(grdCheckRegister.SortedColumn, System.ComponentModel.ListSortDirection.Ascending)
            Case Windows.Forms.SortOrder.Descending
                grdCheckRegister.Sort(grdCheckRegister.SortedColumn, System.ComponentModel.ListSortDirection.Descending)
        End Select
    End Sub

    ''' <summary>
    ''' Refreshes the summary of the current account and, when lngTransferGUID is above 0, of the
    ''' transfer's other account, then the overall totals. If bUpdateRegister is set, running
    ''' balances are recalculated, or, while chkClearSearch is checked, only the balance label is
    ''' copied from the accounts summary grid.
    ''' </summary>
    Public Sub subUpdateBalanceAndTotals(Optional ByVal lngTransferGUID As Long = 0, Optional ByVal bUpdateRegister As Boolean = False)
        'Called from farious Payment, Deposit, and Transfer Add/Update subs.
        Dim row As DataGridViewRow

        subUpdateAccountSummary(CLng(mdiMain.lblCurrentAcctGUID.Text))
        If lngTransferGUID > 0 Then
            subUpdateAccountSummary(lngTransferGUID)
        End If
        subUpdateSummaryTotals()
        If bUpdateRegister Then
            If chkClearSearch.Checked = False Then
                subCalculateRegisterBalance()
            Else
                ' The first summary row whose colGUID matches the current account supplies the
                ' balance. If none matches, the label keeps its old text.
                For Each row In frmAccounts.grdSummary.Rows
                    If row.Cells("colGUID").Value = mdiMain.lblCurrentAcctGUID.Text Then
                        mdiMain.lblCurrentBalance.Text = FormatCurrency(row.Cells("colBalance").Value, 2)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Public Sub subListRecurringBills()
        Dim strSQL As String
        Dim datatblRecurring As DataTable
        Dim datatblDepRecurring As DataTable

        ' The shared bActionEnabled flag stays False for all of the rebinding, list sorting and
        ' refresh below, and is set back to True only at the end.
        bActionEnabled = False

        ' Only schedules that are not automatic are offered, one query each for payments and
        ' deposits, ordered by each schedule's next date. Each schedule is shown by Description
        ' and selected by GUID.
        strSQL = "Select GUID,Description from RecurringTransactions where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " and Automatic=False and TransType='Payment' Order by TransDate"
        datatblRecurring = fcnBuildDataTable(strSQL)
        cmbPaymentRecurring.DataSource = datatblRecurring
        cmbPaymentRecurring.DisplayMember = "Description"
        cmbPaymentRecurring.ValueMember = "GUID"
        ' Leaving nothing selected makes the combo text empty, so the typed description is used
        ' until a bill is picked.
        cmbPaymentRecurring.SelectedItem = Nothing
        cmbPaymentDescription.Enabled = True
        strSQL = "Select GUID,Description from RecurringTransactions where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " and Automatic=False and TransType='Deposit' ORDER BY TransDate"
        datatblDepRecurring = fcnBuildDataTable(strSQL)
        cmbDepositRecurring.DataSource = datatblDepRecurring
        cmbDepositRecurring.DisplayMember = "Description"
        cmbDepositRecurring.ValueMember = "GUID"
        cmbDepositRecurring.SelectedItem = Nothing
        cmbDepositDescription.Enabled = True
        frmRecurringTransactions.lstvwRecurring.ListViewItemSorter = New ListViewItemComparer(1)
        frmRecurringTransactions.lstvwRecurring.Sort()
        mdiMain.subGetNonAutoPayRecurringTransactions()

        bActionEnabled = True
    End Sub

    ''' <summary>
    ''' Moves a non-automatic schedule's TransDate forward by ZalledorInterval units of its
    ''' Recurrence. Day and year steps count from the stored TransDate, while week and month steps
    ''' count from the payment date passed in. For example, Month(s) with interval 1 and a payment
    ''' on the 15th gives the 15th of the next month, whatever the stored date was.
    ''' </summary>
    Public Sub subIncrementRecurringDate(ByVal strRecurringValue As String, ByVal strRecurPaymentDate As String)
        Dim datatblNewRecurring As New DataTable
        Dim daRecurNewDate As New OleDb.OleDbDataAdapter
        Dim blnuserResponse As Boolean
        Dim cbrecurDate As OleDb.OleDbCommandBuilder
        Dim NewRecurringRow As DataRow
        Dim strIncrementNewDate As String
        Dim datatblIncrementDate As DataTable
        Dim strIncrementSQL As String

        blnuserResponse = False
        strIncrementNewDate = ""
        datatblIncrementDate = New DataTable
        strIncrementSQL = ""

        Cursor.Current = Cursors.WaitCursor

        daRecurNewDate = New OleDb.OleDbDataAdapter("Select * from RecurringTransactions where Automatic=False and GUID=" & strRecurringValue, connZalledor)
        cbrecurDate = New OleDb.OleDbCommandBuilder(daRecurNewDate)
        daRecurNewDate.Fill(datatblNewRecurring)
        ' When no row comes back, because the GUID is automatic or not found, nothing is changed.
        If datatblNewRecurring.Rows.Count > 0 Then
            NewRecurringRow = datatblNewRecurring.Rows(0)
            strIncrementNewDate = Nothing
            Select Case NewRecurringRow.Item("Recurrence")
                Case "Day(s)"
                    strIncrementNewDate = CStr(DateAdd(DateInterval.Day, CDbl(NewRecurringRow.Item("ZalledorInterval").ToString), CDate(NewRecurringRow.Item("TransDate"))))
                Case "Week(s)"
                    strIncrementNewDate = CStr(DateAdd(DateInterval.WeekOfYear, CDbl(NewRecurringRow.Item("ZalledorInterval").ToString), CDate(strRecurPaymentDate)))
                Case "Month(s)"
                    strIncrementNewDate = CStr(DateAdd(DateInterval.Month, CDbl(NewRecurringRow.Item("ZalledorInterval").ToString), CDate(strRecurPaymentDate)))
                Case "Year(s)"
                    strIncrementNewDate = CStr(DateAdd(DateInterval.Year, CDbl(NewRecurringRow.Item("ZalledorInterval").ToString), CDate(NewRecurringRow.Item("TransDate"))))
            End Select

            ' The new date is written back as the text CStr makes from a Date, which follows the
            ' current culture's format.
            NewRecurringRow.Item("TransDate") = strIncrementNewDate
            Try
                daRecurNewDate.Update(datatblNewRecurring)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

        datatblNewRecurring.Dispose()
        datatblNewRecurring = Nothing

        NewRecurringRow = Nothing

        daRecurNewDate.Dispose()
        daRecurNewDate = Nothing
        cbrecurDate.Dispose()
        cbrecurDate = Nothing

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Replaces every stored split of a transaction with the rows of the form-level
    ''' datatblSplitEntry, each stamped with the transaction's GUID. If the table is empty, an
    ''' existing transaction ends with no splits.
    ''' </summary>
    Public Sub subUpdateSplitEntryTable(ByVal lngTransactionGUID As Long, Optional ByVal bNewRecord As Boolean = False)
        'Accept Changes made to datatblSplitEntry, assign lngTransactionGUID to TransactionID and update
        'database with changes for the transaction
        Dim daSplit As OleDb.OleDbDataAdapter
        Dim command As OleDb.OleDbCommand
        Dim sqlDelete As String
        Dim cbSplitCB As OleDb.OleDbCommandBuilder
        Cursor.Current = Cursors.WaitCursor
        Try
            If Not bNewRecord Then
                'Existing transaction has SplitEntries, delete all splits with transactionGUID
                sqlDelete = "Delete from SplitEntry where TransactionGUID=" & CStr(lngTransactionGUID)
                command = New OleDb.OleDbCommand(sqlDelete, connZalledor)
                ' A command does not open its connection the way an adapter's Fill does, so
                ' connZalledor must already be open here.
                command.ExecuteNonQuery()
                command.Dispose()
                command = Nothing
            End If

            daSplit = New OleDb.OleDbDataAdapter
            Dim rowSplitEntry As DataRow
            'Fill lngTransactionGUID for datatblSplitEntry rows
            For Each rowSplitEntry In datatblSplitEntry.Rows
                rowSplitEntry("TransactionGUID") = lngTransactionGUID
            Next
            ' AcceptChanges drops rows marked deleted and sets the rest to Unchanged. SetAdded
            ' below works only on Unchanged rows, so this order is required.
            datatblSplitEntry.AcceptChanges()

            'Mark all datatblSplitEntry rows as added
            'so data adapter will insert all the rows
            daSplit = New OleDb.OleDbDataAdapter("Select * from SplitEntry where TransactionGUID=" & CStr(lngTransactionGUID), connZalledor)
            cbSplitCB = New OleDb.OleDbCommandBuilder(daSplit)
            Dim row As DataRow
            For Each row In datatblSplitEntry.Rows
                ' With every row Added, Update issues one Insert per row and no Updates. This
                ' matches the delete above, which left no stored rows to update.
                row.SetAdded()
            Next
            Try
                daSplit.Update(datatblSplitEntry)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            daSplit.Dispose()
            daSplit = Nothing
            cbSplitCB.Dispose()
            cbSplitCB = Nothing


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Advances the account's NextCheckNumber by one only when it equals the check just written.
    ''' With a stored 1005, check 1005 moves it to 1006, while check 1003 leaves it unchanged. An
    ''' empty stored value is skipped.
    ''' </summary>
    Public Sub subIncrementCheckNumber(ByVal lngPaymentCheckNumber As Long)
        'Increment check number if it is equal to the displayed next check number
        Dim datatblNextCheck As New DataTable
        Dim daNextCheck As New OleDb.OleDbDataAdapter
        Dim cbNextCheck As OleDb.OleDbCommandBuilder
        Dim rowNextCheck As DataRow

        ' Rows(0) below assumes the current account's row exists.
        daNextCheck = New OleDb.OleDbDataAdapter("Select GUID,NextCheckNumber from Accounts where GUID=" & mdiMain.lblCurrentAcctGUID.Text, connZalledor)
        cbNextCheck = New OleDb.OleDbCommandBuilder(daNextCheck)
        daNextCheck.Fill(datatblNextCheck)
        If datatblNextCheck.Rows(0).Item("NextCheckNumber").ToString.Length > 0 Then
            If datatblNextCheck.Rows(0).Item("NextCheckNumber") = lngPaymentCheckNumber Then
                'Increment next check registry number
                rowNextCheck = datatblNextCheck.Rows(0)
                ' Late-bound addition on the stored value. The command builder's Update then
                ' writes the new number back to Accounts.
                rowNextCheck.Item("NextCheckNumber") += 1
                Try
                    daNextCheck.Update(datatblNextCheck)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
        datatblNextCheck.Dispose()
        datatblNextCheck = Nothing
        daNextCheck.Dispose()
        daNextCheck = Nothing
        cbNextCheck.Dispose()
        cbNextCheck = Nothing

    End Sub

End Class
