' Handles the check register grid and the deposit tab of the register form. Clicking a row's
' Description cell loads that AccountRegister record into the Payment, Deposit or Transfer tab and
' sets its Add/Update button to "&Update". The deposit button then writes the tab back through an
' OleDb adapter and command builder, with the caption ("&Add" or "&Update") choosing between a new
' row and the record named by lblDepositGUID. Saves and deletes change the grid row in place, then
' refresh sorting, balances and account summaries. Clicking the "√" column writes the reconciled
' flag straight to the database.
Imports System.Data.OleDb

Partial Public Class frmCheckRegister

    ''' <summary>
    ''' Loads the clicked register record into the tab for its TransType. Every tab is cleared
    ''' first, so a click on any other column or on an empty row leaves all three tabs blank rather
    ''' than showing a stale record.
    ''' </summary>
    Private Sub grdCheckRegister_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCheckRegister.CellContentClick
        Dim datatblSelectedRecord As New DataTable
        Dim lngAcctDisplayLoop As Integer
        Dim lngAcctMatchLoop As Integer

        ' RowIndex is -1 for the column header row, which holds no record.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        'Clear all data entry fields
        subClearTransferTab()
        subClearDepositTab(True)
        subClearPaymentTab(True)

        ' A row with no GUID has no stored record to load, so the tabs stay cleared.
        If grdCheckRegister.Rows(e.RowIndex).Cells("GUID").Value = Nothing Then
            Exit Sub
        End If

        'Find record clicked in account register and load data into transaction type tabs
        Select Case grdCheckRegister.Columns(e.ColumnIndex).HeaderText
            ' Only the Description column loads a record; clicks on other columns end after the
            ' clear above.
            Case "Description"
                datatblSelectedRecord = fcnBuildDataTable("Select * from AccountRegister where GUID=" & grdCheckRegister.Rows(e.RowIndex).Cells(0).Value)

                ' No matching record leaves the tabs cleared and only resets the void flag below.
                If datatblSelectedRecord.Rows.Count > 0 Then
                    Select Case datatblSelectedRecord.Rows(0)("TransType").ToString
                        Case "Payment"
                            tabctrlTransactions.SelectedTab = tabPayment
                            ' datatblSplitEntry is shared form state; its row count decides below
                            ' whether the single category box is locked.
                            datatblSplitEntry = fcnBuildDataTable("Select * from SplitEntry where TransactionGUID=" & grdCheckRegister.Rows(e.RowIndex).Cells(0).Value)
                            btnPaymentAddUpdate.Text = "&Update"
                            lblPaymentGUID.Text = datatblSelectedRecord.Rows(0)("GUID").ToString
                            ' A numeric ZalledorTransaction is a check number, so the type is shown as
                            ' "Check" and the number goes to its own box.
                            If IsNumeric(datatblSelectedRecord.Rows(0)("ZalledorTransaction").ToString) Then
                                cmbPaymentType.Text = "Check"
                                txtCheckNumber.Text = datatblSelectedRecord.Rows(0)("ZalledorTransaction").ToString
                            Else
                                cmbPaymentType.Text = datatblSelectedRecord.Rows(0)("ZalledorTransaction").ToString
                            End If
                            cmbPaymentDescription.Text = datatblSelectedRecord.Rows(0)("Description").ToString
                            cmbPaymentCategory.Text = datatblSelectedRecord.Rows(0)("Category").ToString
                            If datatblSplitEntry.Rows.Count > 0 Then
                                'Disable category if record is part of split transactions
                                cmbPaymentCategory.Enabled = False
                                lblPaymentSplitTransaction.Visible = True
                            Else
                                cmbPaymentCategory.Enabled = True
                                lblPaymentSplitTransaction.Visible = False
                            End If
                            ' The amount is shown with currency formatting, e.g. 12.5 becomes
                            ' 12.50 with the locale's currency symbol.
                            txtPaymentAmount.Text = FormatCurrency(datatblSelectedRecord.Rows(0)("DebitAmount").ToString, 2)
                            ' The loaded amount is kept so a later save can tell whether the
                            ' amount was edited.
                            lblPaymentOriginalAmount.Text = txtPaymentAmount.Text
                            datepickPayment.Text = datatblSelectedRecord.Rows(0)("TransDate")
                            ' The flag columns hold "True" or "False" text (see how the deposit
                            ' save writes them), which VB converts implicitly to Boolean here.
                            chkPaymentReconciled.Checked = datatblSelectedRecord.Rows(0)("Reconciled").ToString
                            chkPaymentTaxItem.Checked = datatblSelectedRecord.Rows(0)("TaxItem").ToString
                            chkPaymentVoid.Checked = datatblSelectedRecord.Rows(0)("Void").ToString
                            txtPaymentNotes.Text = datatblSelectedRecord.Rows(0)("ZalledorComments").ToString

                            btnPaymentAddUpdate.Enabled = True
                            btnPaymentDelete.Enabled = True

                        ' Deposit types are shown as stored; unlike payments there is no check
                        ' number split out.
                        Case "Deposit"
                            tabctrlTransactions.SelectedTab = tabDeposit
                            datatblSplitEntry = fcnBuildDataTable("Select * from SplitEntry where TransactionGUID=" & grdCheckRegister.Rows(e.RowIndex).Cells(0).Value)
                            btnDepositAddUpdate.Text = "&Update"
                            lblDepositGUID.Text = datatblSelectedRecord.Rows(0)("GUID").ToString
                            cmbDepositType.Text = datatblSelectedRecord.Rows(0)("ZalledorTransaction").ToString
                            cmbDepositDescription.Text = datatblSelectedRecord.Rows(0)("Description").ToString
                            cmbDepositCategory.Text = datatblSelectedRecord.Rows(0)("Category").ToString
                            If datatblSplitEntry.Rows.Count > 0 Then
                                'Disable category if record is part of split transactions
                                cmbDepositCategory.Enabled = False
                                lblDepositSplitTransaction.Visible = True
                            Else
                                cmbDepositCategory.Enabled = True
                                lblDepositSplitTransaction.Visible = False
                            End If
                            ' Deposits read CreditAmount where payments read DebitAmount.
                            txtDepositAmount.Text = FormatCurrency(datatblSelectedRecord.Rows(0)("CreditAmount").ToString, 2)
                            ' btnDepositAddUpdate_Click compares the edited amount to this label
                            ' to decide whether balances must be recalculated.
                            lblDepositOriginalAmount.Text = txtDepositAmount.Text
                            datepickDeposit.Text = datatblSelectedRecord.Rows(0)("TransDate")
                            chkDepositReconciled.Checked = datatblSelectedRecord.Rows(0)("Reconciled").ToString
                            chkDepositTaxItem.Checked = datatblSelectedRecord.Rows(0)("TaxItem").ToString
                            txtDepositNotes.Text = datatblSelectedRecord.Rows(0)("ZalledorComments").ToString

                            btnDepositAddUpdate.Enabled = True
                            btnDepositDelete.Enabled = True

                        ' Transfers load no split entries; one record holds both sides, with
                        ' AcctGUID as the receiving account and PaymentAcctGUID as the paying one.
                        Case "Transfer"
                            tabctrlTransactions.SelectedTab = tabTransfer
                            btnTransferAddUpdate.Text = "&Update"
                            lblTransferCurrentRecordGUID.Text = datatblSelectedRecord.Rows(0)("GUID").ToString
                            btnTransferAddUpdate.Enabled = True
                            btnTransferDelete.Enabled = True
                            datepickTransfer.Text = datatblSelectedRecord.Rows(0)("TransDate")
                            chkTransferTaxItem.Checked = datatblSelectedRecord.Rows(0)("TaxItem").ToString
                            txtTransferNotes.Text = datatblSelectedRecord.Rows(0)("ZalledorComments").ToString
                            txtTransferAmount.Text = FormatCurrency(datatblSelectedRecord.Rows(0)("CreditAmount").ToString, 2)
                            lblTransferOriginalAmount.Text = txtTransferAmount.Text
                            lblTransferDepositAcctGUID.Text = datatblSelectedRecord.Rows(0)("AcctGUID").ToString
                            lblTransferPaymentAcctGUID.Text = datatblSelectedRecord.Rows(0)("PaymentAcctGUID").ToString
                            ' If the current account is the record's AcctGUID, this account
                            ' receives the money, so the other account is PaymentAcctGUID and the
                            ' Reconciled flag applies. Otherwise this account pays, the other
                            ' account is AcctGUID and PaymentReconciled applies. E.g. viewing
                            ' account 7 with AcctGUID 7 and PaymentAcctGUID 3 shows "Transfer
                            ' From:" account 3.
                            If datatblSelectedRecord.Rows(0)("AcctGUID").ToString = mdiMain.lblCurrentAcctGUID.Text Then
                                'Transfer type in this account
                                cmbTransferToFrom.Text = "Transfer From:"
                                chkTransferReconciled.Checked = datatblSelectedRecord.Rows(0)("Reconciled").ToString
                                ' The account name is looked up in frmAccounts.grdSummary starting
                                ' at row 1; if no GUID matches, the account box stays blank from
                                ' the clear.
                                For lngAcctDisplayLoop = 1 To frmAccounts.grdSummary.RowCount - 1
                                    If frmAccounts.grdSummary.Rows(lngAcctDisplayLoop).Cells("colGUID").Value = datatblSelectedRecord.Rows(0)("PaymentAcctGUID").ToString Then
                                        cmbTransferAccount.Text = frmAccounts.grdSummary.Rows(lngAcctDisplayLoop).Cells("colAcctName").Value
                                        Exit For
                                    End If
                                Next
                            Else
                                cmbTransferToFrom.Text = "Transfer To:"
                                chkTransferReconciled.Checked = datatblSelectedRecord.Rows(0)("PaymentReconciled").ToString
                                For lngAcctMatchLoop = 1 To frmAccounts.grdSummary.RowCount - 1
                                    If frmAccounts.grdSummary.Rows(lngAcctMatchLoop).Cells("colGUID").Value = datatblSelectedRecord.Rows(0)("AcctGUID").ToString Then
                                        cmbTransferAccount.Text = frmAccounts.grdSummary.Rows(lngAcctMatchLoop).Cells("colAcctName").Value
                                        Exit For
                                    End If
                                Next
                            End If
                    End Select
                End If
                datatblSelectedRecord.Dispose()
                datatblSelectedRecord = Nothing
                ' Cleared after all checkboxes are set, so nothing flagged while loading carries
                ' into a later save.
                bVoidStatusChanged = False

        End Select

    End Sub

    ''' <summary>
    ''' Resets the payment tab for entry of a new payment.
    ''' </summary>
    Private Sub btnPaymentNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaymentNew.Click
        subClearPaymentTab(True)
    End Sub

    ''' <summary>
    ''' Resets the transfer tab to its new-entry state, with "&amp;Transfer" as the add caption and
    ''' both buttons disabled until a record is loaded.
    ''' </summary>
    Public Sub subClearTransferTab()
        'Clear Add/Update form
        cmbTransferAccount.Text = Nothing
        lblTransferDepositAcctGUID.Text = Nothing
        lblTransferCurrentRecordGUID.Text = Nothing
        lblTransferOriginalAmount.Text = Nothing
        txtTransferAmount.Text = Nothing
        txtTransferNotes.Text = Nothing
        chkTransferReconciled.Checked = False
        chkTransferTaxItem.Checked = False
        btnTransferAddUpdate.Text = "&Transfer"


        'Disable fields and buttons
        btnTransferAddUpdate.Enabled = False
        btnTransferDelete.Enabled = False

        'Set split entry table to zero rows
        datatblSplitEntry.Rows.Clear()

        ' The date defaults to today in short date form.
        Me.datepickTransfer.Text = FormatDateTime(Now, DateFormat.ShortDate)


    End Sub

    ''' <summary>
    ''' Saves the deposit tab: "&amp;Add" inserts a new AccountRegister row for the current account,
    ''' "&amp;Update" edits the record in lblDepositGUID. After the database write it mirrors the
    ''' change into the grid, re-sorts, updates balances and advances any recurring item.
    ''' </summary>
    Private Sub btnDepositAddUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepositAddUpdate.Click
        Dim cmdbldrRegister As OleDbCommandBuilder
        Dim adptRegister As New OleDbDataAdapter
        Dim datatblRegister As New DataTable
        Dim lngAddedRecordGUID As Long
        Dim drRegister As DataRow
        Dim intLoop As Integer

        Cursor.Current = Cursors.WaitCursor

        If btnDepositAddUpdate.Text = "&Add" Then
            ' In add mode the whole account is loaded ordered by GUID, so after the refresh below
            ' the last row can be taken as the new record; in update mode only the one record is
            ' loaded.
            adptRegister = New OleDbDataAdapter("Select * from AccountRegister where AcctGUID=? Order by GUID", connZalledor)
            adptRegister.SelectCommand.Parameters.AddWithValue("@AcctGUID", CLng(mdiMain.lblCurrentAcctGUID.Text))
        Else
            adptRegister = New OleDbDataAdapter("Select * from AccountRegister where GUID=? Order by GUID", connZalledor)
            adptRegister.SelectCommand.Parameters.AddWithValue("@GUID", CLng(lblDepositGUID.Text))
        End If
        ' The command builder generates the INSERT and UPDATE commands from this select and must
        ' exist before Update is called.
        cmdbldrRegister = New OleDbCommandBuilder(adptRegister)
        adptRegister.Fill(datatblRegister)

        If btnDepositAddUpdate.Text = "&Add" Then
            drRegister = datatblRegister.NewRow
        Else
            ' Update mode expects the record in lblDepositGUID to still exist.
            drRegister = datatblRegister.Rows(0)
        End If

        'Check for required fields and process updates if ok
        drRegister("AcctGUID") = mdiMain.lblCurrentAcctGUID.Text
        drRegister("Category") = cmbDepositCategory.Text
        drRegister("ZalledorComments") = txtDepositNotes.Text
        ' The stored amount drops the currency symbol, e.g. "$1234.5" is stored as "1,234.50".
        drRegister("CreditAmount") = FormatNumber(txtDepositAmount.Text, 2)
        drRegister("TransDate") = FormatDateTime(CDate(datepickDeposit.Text), DateFormat.ShortDate)

        ' A chosen recurring item overrides the typed description; the grid updates below apply
        ' the same rule.
        If cmbDepositRecurring.Text.Length > 0 Then
            drRegister("Description") = cmbDepositRecurring.Text
        Else
            drRegister("Description") = cmbDepositDescription.Text
        End If

        ' Booleans are stored as "True" or "False" text, which the grid click handler converts
        ' back.
        drRegister("Reconciled") = chkDepositReconciled.Checked.ToString
        drRegister("TaxItem") = chkDepositTaxItem.Checked.ToString

        'Update ZalledorTransaction type for grid display
        drRegister("ZalledorTransaction") = cmbDepositType.Text

        ' This TransType is what routes the record back to the deposit tab when it is clicked in
        ' the grid.
        drRegister("TransType") = "Deposit"

        If btnDepositAddUpdate.Text = "&Add" Then
            ' Only a new row is added; in update mode the edited row is already tracked as
            ' modified.
            datatblRegister.Rows.Add(drRegister)
        End If

        'Update connected database
        Try
            adptRegister.Update(datatblRegister)
            adptRegister.Fill(datatblRegister)        'refresh to get newly added record
            ' In add mode this relies on the new record having the highest GUID in the account; in
            ' update mode the table holds only the edited record, so its own GUID is returned.
            lngAddedRecordGUID = datatblRegister.Rows(datatblRegister.Rows.Count - 1).Item("GUID")
            If btnDepositAddUpdate.Text = "&Add" Then
                ' Split entries are saved under the record's GUID, with the flag telling whether
                ' the transaction is new.
                subUpdateSplitEntryTable(lngAddedRecordGUID, True)
            Else
                subUpdateSplitEntryTable(lngAddedRecordGUID, False)
            End If
        Catch ex As Exception
            ' A failed save leaves the grid, the balances and the recurring date as they were.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        'Actions for updated record
        datatblRegister.Dispose()
        datatblRegister = Nothing
        drRegister = Nothing
        adptRegister.Dispose()
        adptRegister = Nothing
        cmdbldrRegister.Dispose()
        cmdbldrRegister = Nothing

        ' A new row appears in the grid only in "Full Account" view or when the deposit is on or
        ' after the view's start date. E.g. a view from 1 March and a deposit dated 28 February
        ' gives a DateDiff of -1, so the row is saved but not shown.
        If btnDepositAddUpdate.Text = "&Add" Then
            'Add new row to account register grid
            If cmbRegisterView.Text = "Full Account" Or
                DateDiff(DateInterval.Day, datetimeRegisterView.Value, datepickDeposit.Value) >= 0 Then
                grdCheckRegister.Rows.Add()
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("GUID").Value = lngAddedRecordGUID
                ' Future-dated deposits show "Pending" in place of their type; the "√" handler
                ' refuses to reconcile such rows.
                If CDate(datepickDeposit.Text) > Now Then
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("ZalledorTransaction").Value = "Pending"
                Else
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("ZalledorTransaction").Value = cmbDepositType.Text
                End If
                ' The grid keeps the full date value while the database gets a short date string.
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("TransDate").Value = datepickDeposit.Value
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("colCategory").Value = cmbDepositCategory.Text
                If cmbDepositRecurring.Text.Length > 0 Then
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Description").Value = cmbDepositRecurring.Text
                Else
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Description").Value = cmbDepositDescription.Text
                End If
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("CreditAmount").Value = FormatCurrency(txtDepositAmount.Text, 2)
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Reconciled").Value = chkDepositReconciled.Checked
                ' Row colour is recomputed from the new cell values.
                subSetRowBackColor(grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1))
            End If
        Else
            'Find updated row in account register grid and update non-unique fields
            For intLoop = 0 To grdCheckRegister.Rows.Count - 1
                ' The edited row is found by GUID; only the first match is updated.
                If grdCheckRegister.Rows(intLoop).Cells("GUID").Value = lblDepositGUID.Text Then
                    If CDate(datepickDeposit.Text) > Now Then
                        grdCheckRegister.Rows(intLoop).Cells("ZalledorTransaction").Value = "Pending"
                    Else
                        grdCheckRegister.Rows(intLoop).Cells("ZalledorTransaction").Value = cmbDepositType.Text
                    End If
                    grdCheckRegister.Rows(intLoop).Cells("TransDate").Value = datepickDeposit.Value
                    grdCheckRegister.Rows(intLoop).Cells("colCategory").Value = cmbDepositCategory.Text
                    grdCheckRegister.Rows(intLoop).Cells("Description").Value = If(cmbDepositRecurring.Text.Length > 0, cmbDepositRecurring.Text, cmbDepositDescription.Text)
                    grdCheckRegister.Rows(intLoop).Cells("CreditAmount").Value = FormatCurrency(txtDepositAmount.Text, 2)
                    grdCheckRegister.Rows(intLoop).Cells("Reconciled").Value = chkDepositReconciled.Checked
                    subSetRowBackColor(grdCheckRegister.Rows(intLoop))
                    Exit For
                End If
            Next
        End If

        'Re-sort the rows in the check register if any fields affecting sorting were updated
        subReSortCheckRegister()

        'Update account balances and summary totals
        Select Case btnDepositAddUpdate.Text
            Case "&Add"
                ' A new deposit always changes the balance, so balances are recalculated.
                subUpdateBalanceAndTotals(0, True)

                'Increment recurring date for recurring bills
                If cmbDepositRecurring.Text.Length > 0 Then
                    ' The recurring item's next date is advanced from this deposit's date, then
                    ' the recurring list is reloaded to show it.
                    subIncrementRecurringDate(cmbDepositRecurring.SelectedValue, datepickDeposit.Value)
                    subListRecurringBills()
                End If
            Case "&Update"
                ' Both sides are normalised before comparing, e.g. original "$50.00" and edited
                ' "50" both become "50.00", so no recalculation is requested.
                If FormatNumber(txtDepositAmount.Text, 2) <> FormatNumber(lblDepositOriginalAmount.Text, 2) Then
                    subUpdateBalanceAndTotals(0, True)
                Else
                    subUpdateBalanceAndTotals(0, False)
                End If
        End Select

        'Show transaction confirmation in status bar and clear tab
        If btnDepositAddUpdate.Text = "&Add" Then
            mdiMain.stsStatusMessage.Text = "Deposit Added"
        Else
            mdiMain.stsStatusMessage.Text = "Deposit Updated"
        End If

        ' Clearing runs last because every mode check above reads the button caption.
        subClearDepositTab(True)

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnDepositNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepositNew.Click
        subClearDepositTab(True)
    End Sub

    ''' <summary>
    ''' Removes currency formatting for editing, e.g. "$1,234.50" becomes "1,234.50".
    ''' </summary>
    Private Sub txtDepositAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepositAmount.GotFocus
        If txtDepositAmount.TextLength > 0 Then
            txtDepositAmount.Text = FormatNumber(txtDepositAmount.Text, 2)
        End If
    End Sub

    Private Sub txtDepositAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDepositAmount.KeyPress
        'Only allow numeric charactors (and backspace for editing)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> ControlChars.Back Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    ''' <summary>
    ''' Reapplies currency formatting once editing ends; empty text is left empty.
    ''' </summary>
    Private Sub txtDepositAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepositAmount.LostFocus
        If txtDepositAmount.TextLength > 0 Then
            txtDepositAmount.Text = FormatCurrency(txtDepositAmount.Text, 2)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the reconciled flag of a row when its "√" cell is clicked and saves it at once, then
    ''' refreshes the row colour and the account summaries.
    ''' </summary>
    Private Sub grdCheckRegister_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdCheckRegister.CellMouseClick
        Dim adptPayeeUpdate As New OleDbDataAdapter
        Dim cmdbldrPayeeUpdate As OleDbCommandBuilder
        Dim datatblPayeeUpdate As New DataTable


        ' Clicks raised while an account is being loaded into the grid are ignored.
        If bLoadingAccount Then
            Exit Sub
        End If

        If e.RowIndex = -1 Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        'Update cell and record reconciliation status
        Select Case grdCheckRegister.Columns(e.ColumnIndex).HeaderText
            Case "√"
                'Update Reconciled field on Account Register table for any change
                'Don't check for changed cell value as change is done automatically by the datagridview control
                Select Case grdCheckRegister.Rows(e.RowIndex).Cells("ZalledorTransaction").Value
                    ' Pending rows are future-dated (see the deposit save), so their check is
                    ' forced off and nothing is written.
                    Case "Pending", "Auto Pending"
                        'Unable to reconcile pending transactions
                        grdCheckRegister.Rows(e.RowIndex).Cells("Reconciled").Value = False
                    Case Else
                        'Reverse the value in the grid
                        If grdCheckRegister.Rows(e.RowIndex).Cells("Reconciled").Value = True Then
                            grdCheckRegister.Rows(e.RowIndex).Cells("Reconciled").Value = False
                        Else
                            grdCheckRegister.Rows(e.RowIndex).Cells("Reconciled").Value = True
                        End If

                        ' Only the columns needed are loaded; GUID is included because the command
                        ' builder needs the key column to build the UPDATE.
                        adptPayeeUpdate = New OleDbDataAdapter("Select GUID,TransType,Reconciled,PaymentReconciled from AccountRegister where GUID=?", connZalledor)
                        adptPayeeUpdate.SelectCommand.Parameters.AddWithValue("@GUID", CLng(grdCheckRegister.Rows(e.RowIndex).Cells(0).Value))
                        cmdbldrPayeeUpdate = New OleDbCommandBuilder(adptPayeeUpdate)
                        adptPayeeUpdate.Fill(datatblPayeeUpdate)
                        'Send reconcile change to datatable record
                        Dim TransactionTypeColumn As Object
                        ' If the record is missing, no row changes and Update writes nothing.
                        If datatblPayeeUpdate.Rows.Count > 0 Then
                            TransactionTypeColumn = datatblPayeeUpdate.Rows(0)("TransType")
                            'Update Reconcile field
                            If TransactionTypeColumn = "Transfer" Then
                                ' On a transfer the paying side's grid row has an empty
                                ' CreditAmount, so its flag goes to PaymentReconciled and the
                                ' receiving side's to Reconciled, matching how the grid click
                                ' handler reads them.
                                If grdCheckRegister.Rows(e.RowIndex).Cells("CreditAmount").Value = Nothing Then
                                    datatblPayeeUpdate.Rows(0)("PaymentReconciled") = grdCheckRegister.Rows(e.RowIndex).Cells("Reconciled").Value.ToString
                                Else
                                    datatblPayeeUpdate.Rows(0)("Reconciled") = grdCheckRegister.Rows(e.RowIndex).Cells("Reconciled").Value.ToString
                                End If
                            Else
                                datatblPayeeUpdate.Rows(0)("Reconciled") = grdCheckRegister.Rows(e.RowIndex).Cells("Reconciled").Value.ToString
                            End If
                        End If

                        Try
                            ' A failed write is only reported; the grid keeps the toggled value
                            ' and the refreshes below still run.
                            adptPayeeUpdate.Update(datatblPayeeUpdate)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        datatblPayeeUpdate.Dispose()
                        datatblPayeeUpdate = Nothing
                        adptPayeeUpdate.Dispose()
                        adptPayeeUpdate = Nothing
                        cmdbldrPayeeUpdate.Dispose()
                        cmdbldrPayeeUpdate = Nothing

                        'Update cell row back color
                        subSetRowBackColor(grdCheckRegister.Rows(e.RowIndex))

                        'Update account summary and total grid
                        subUpdateAccountSummary(CLng(mdiMain.lblCurrentAcctGUID.Text))
                        Call subUpdateSummaryTotals()
                End Select
        End Select

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnPaymentDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaymentDelete.Click

        ' The tab is cleared only when the delete was confirmed and succeeded.
        If fcnDeleteCheckRegisterRecord(lblPaymentGUID.Text) Then
            subClearPaymentTab(True)
        End If

    End Sub

    ''' <summary>
    ''' Deletes one register record after a Yes/No prompt and returns True only when the user
    ''' confirms and every step succeeds; answering No returns False with nothing changed. Passing a
    ''' nonzero payment account GUID refreshes both transfer accounts' summaries instead of just the
    ''' current one.
    ''' </summary>
    Private Function fcnDeleteCheckRegisterRecord(ByVal lngRecordGUID As Long, Optional ByVal lngTransferDepositAcctGUID As Long = Nothing, Optional ByVal lngTransferPaymentAcctGUID As Long = Nothing) As Boolean
        Dim msgResponse As MsgBoxResult
        Dim cmdGeneral As OleDbCommand
        Dim strSQL As String
        Dim lngLoop As Integer

        msgResponse = MsgBox("Are you sure you want to Delete the current record?", MsgBoxStyle.YesNo, "Delete record")

        If msgResponse = MsgBoxResult.Yes Then

            Try
                'Delete current record
                strSQL = "Delete from SplitEntry where TransactionGUID=" & lngRecordGUID
                cmdGeneral = New OleDbCommand(strSQL, connZalledor)
                cmdGeneral.ExecuteNonQuery()
                cmdGeneral.Dispose()
                cmdGeneral = Nothing

                strSQL = "Delete from AccountRegister where GUID=" & lngRecordGUID
                cmdGeneral = New OleDbCommand(strSQL, connZalledor)
                cmdGeneral.ExecuteNonQuery()
                cmdGeneral.Dispose()
                cmdGeneral = Nothing

                'Delete record in account register grid and update account balances
                For lngLoop = 0 To grdCheckRegister.Rows.Count - 1
                    ' Only the first grid row with this GUID is removed; a record not shown in the
                    ' current view leaves the grid unchanged.
                    If lngRecordGUID = grdCheckRegister.Rows(lngLoop).Cells(0).Value Then
                        grdCheckRegister.Rows.RemoveAt(lngLoop)
                        Exit For
                    End If
                Next

                mdiMain.stsStatusMessage.Text = "Record deleted"

                'Update account summary and total grid
                If lngTransferPaymentAcctGUID <> Nothing Then
                    subUpdateAccountSummary(lngTransferDepositAcctGUID)
                    subUpdateAccountSummary(lngTransferPaymentAcctGUID)
                Else
                    subUpdateAccountSummary(CLng(mdiMain.lblCurrentAcctGUID.Text))
                End If
                Call subUpdateSummaryTotals()
                ' Running balances are recalculated because removing a row shifts every balance
                ' after it.
                subCalculateRegisterBalance()
                fcnDeleteCheckRegisterRecord = True

            Catch ex As Exception
                ' Errors go to the status bar and return False, so callers keep the tab filled.
                mdiMain.stsStatusMessage.Text = "Error Deleting record " + CStr(lngRecordGUID) + ": " + ex.Message
                fcnDeleteCheckRegisterRecord = False
            End Try
        End If

    End Function

    Private Sub btnDepositDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepositDelete.Click

        ' Same pattern as the payment delete, clearing the deposit tab only after a confirmed,
        ' successful delete.
        If fcnDeleteCheckRegisterRecord(lblDepositGUID.Text) Then
            subClearDepositTab(True)
        End If

    End Sub

End Class
