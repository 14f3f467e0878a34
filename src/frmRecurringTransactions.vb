' Keeps the recurring-transaction records of the account chosen in the main window. It lists them,
' loads one into an edit panel, and writes adds, edits and deletes to the RecurringTransactions
' table over OleDb. Each list item carries its record GUID in Tag. Selecting an item reads that
' row, fills the panel and turns the add button into Update, and the button caption then decides
' between insert and update. A transfer is one row holding two account GUIDs, so the current
' account's side comes from comparing AcctGUID. Saves and deletes then refresh budget figures, the
' check register and the main window's recurring list.
Imports System.Data.OleDb

''' <summary>
''' The list and add queries all filter on the main window's lblCurrentAcctGUID text, which is
''' concatenated unquoted into SQL, so it has to hold a numeric account GUID when they run.
''' </summary>
Public Class frmRecurringTransactions
    ''' <summary>
    ''' Each time this form comes to the front, it turns off the main window's print options and
    ''' hands the main window its Recurring link label.
    ''' </summary>
    Private Sub frmRecurringTransactions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        mdiMain.subEnableDisablePrintOptions(False)
        mdiMain.subSetLinkBorders(mdiMain.lnklblRecurring)
    End Sub

    Private Sub frmRecurringTransactions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Widths are stored under the list view's own name, the same key the Load handler reads
        ' them back with.
        Call subSaveListViewColumnWidths(Me.lstvwRecurring, Me.lstvwRecurring.Name)
    End Sub

    Private Sub frmRecurringTransactions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = mdiMain.Icon
        Me.HelpProvider1.HelpNamespace = strHelpNamespace
        ' Restores the column widths saved by the FormClosing handler under the same key.
        Call subLoadListViewColumnWidths(Me.lstvwRecurring, Me.lstvwRecurring.Name)

        'Set Default Values
        Me.cmbRecurringTransCategory.Text = "(Unspecified)"
        ' The recurrence choices come from the shared arrAutoRecurringInterval array, and
        ' "Month(s)" is the default that the clear routine also restores.
        Me.cmbRecurringTransRecurrence.Items.AddRange(arrAutoRecurringInterval)
        cmbRecurringTransRecurrence.Text = "Month(s)"
    End Sub

    ''' <summary>
    ''' Enables Add/Update only when description, amount and category are all non-empty. The three
    ''' change handlers below call this; the amount is not checked for being numeric here.
    ''' </summary>
    Sub subCheckEnableAutoTransAddButton()
        If Me.cmbRecurringTransDescription.Text.Length > 0 And Me.txtRecurringTransAmount.TextLength > 0 And Me.cmbRecurringTransCategory.Text.Length > 0 Then
            Me.btnRecurringTransAddUpdate.Enabled = True
        Else
            Me.btnRecurringTransAddUpdate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the panel to new-record state. Clearing lblAutoTransRecordGUID matters because the
    ''' update path and the delete button both read the record GUID from that label.
    ''' </summary>
    Sub subClearRecurringTransactionForm()
        Me.cmbRecurringTransDescription.Text = Nothing
        Me.cmbRecurringTransRecurrence.Text = "Month(s)"
        Me.numupdownRecurringTransRecurrence.Value = 1
        Me.cmbRecurringTransCategory.Text = "(Unspecified)"
        Me.txtRecurringTransAmount.Text = Nothing
        Me.txtRecurringTransNotes.Text = Nothing
        Me.lblAutoTransRecordGUID.Text = Nothing
        Me.datepickRecurringTransNextDate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        Me.btnRecurringTransAddUpdate.Text = "&Add"
        Me.btnRecurringTransAddUpdate.Enabled = False
        Me.btnRecurringTransDelete.Enabled = False
        Me.chkRecurringAutomatic.Checked = False
        ' Clearing the selection raises the list's SelectedIndexChanged, which exits at once when
        ' nothing is selected, so the panel is not refilled.
        Me.lstvwRecurring.SelectedItems.Clear()
        ' When this changes the checked radio button, the Payment handler refills the description
        ' box with payment descriptions and disables the budget box, if an account is current.
        Me.rdoRecurringTransPayment.Checked = True
        Me.chkRecurringDepositUse4Budget.Checked = False
    End Sub

    ''' <summary>
    ''' Rebuilds the list for the current account. It clears the list and the panel, then adds one
    ''' item per stored row: display text, next date in sub-item 1, amount in sub-item 2, and the
    ''' GUID as a string in Tag.
    ''' </summary>
    Sub subGetRecurringTransactionsList()
        Dim tbl As New DataTable
        Dim tblAccounts As New DataTable
        Dim strAcctName As String = ""
        Dim strTransferToAcctName As String = ""
        Dim objTextFormat As TextFormatFlags = TextFormatFlags.Right
        Me.lstvwRecurring.Items.Clear()
        Call subClearRecurringTransactionForm()

        ' Filtering on both columns makes a transfer appear in the lists of both accounts it
        ' links.
        tbl = fcnBuildDataTable("Select GUID,Description,TransType,TransDate,AcctGUID,Automatic,PaymentAcctGUID,Amount " & _
                                "from RecurringTransactions where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & _
                                " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text)
        If tbl.Rows.Count > 0 Then
            Dim i As Integer
            For i = 0 To tbl.Rows.Count - 1
                ' Transfer rows are labelled with the other account's name and a direction. All
                ' other types show their stored Description.
                Select Case tbl.Rows(i).Item("TransType").ToString
                    Case "Transfer"
                        ' When the current account is AcctGUID, the other side is PaymentAcctGUID
                        ' and the text reads "Transfer from:". For example, with current account 7
                        ' and a row holding AcctGUID 7 and PaymentAcctGUID 3, the item reads
                        ' "Transfer from: " plus account 3's name.
                        If tbl.Rows(i).Item("AcctGUID").ToString = mdiMain.lblCurrentAcctGUID.Text Then
                            'subdisplay transfer from
                            'These will be from another account(PaymentAcctGUID)
                            Dim x As Integer
                            ' Account names are found by matching the GUID text against the
                            ' colGUID cells of the accounts summary grid.
                            For x = 0 To frmAccounts.grdSummary.Rows.Count - 1
                                If frmAccounts.grdSummary.Rows(x).Cells("colGUID").Value = tbl.Rows(i).Item("PaymentAcctGUID").ToString Then
                                    strAcctName = frmAccounts.grdSummary.Rows(x).Cells("colAcctName").Value
                                    Exit For
                                End If
                            Next
                            Dim lstItem As ListViewItem = Me.lstvwRecurring.Items.Add("Transfer from: " & strAcctName)
                            lstItem.Tag = tbl.Rows(i).Item("GUID").ToString
                            ' TransDate is parsed from its text with CDate and shown as a short
                            ' date. Amount is shown as currency with two decimals.
                            lstItem.SubItems.Add(FormatDateTime(CDate(tbl.Rows(i).Item("TransDate").ToString), DateFormat.ShortDate))
                            lstItem.SubItems.Add(FormatCurrency(tbl.Rows(i).Item("Amount").ToString, 2, , , ))
                        Else
                            'sub display transfer to
                            Dim x As Integer
                            ' Here the current account is the payment side, so the name shown is
                            ' that of AcctGUID.
                            For x = 0 To frmAccounts.grdSummary.Rows.Count - 1
                                If frmAccounts.grdSummary.Rows(x).Cells("colGUID").Value = tbl.Rows(i).Item("AcctGUID").ToString Then
                                    strTransferToAcctName = frmAccounts.grdSummary.Rows(x).Cells("colAcctName").Value
                                    Exit For
                                End If
                            Next
                            Dim lstItem As ListViewItem = Me.lstvwRecurring.Items.Add("Transfer to: " & strTransferToAcctName)
                            lstItem.Tag = tbl.Rows(i).Item("GUID").ToString
                            lstItem.SubItems.Add(FormatDateTime(CDate(tbl.Rows(i).Item("TransDate").ToString), DateFormat.ShortDate))
                            lstItem.SubItems.Add(FormatCurrency(tbl.Rows(i).Item("Amount").ToString, 2, , , ))
                        End If
                    Case Else
                        Dim lstItem As ListViewItem = Me.lstvwRecurring.Items.Add(tbl.Rows(i).Item("Description").ToString)
                        lstItem.Tag = tbl.Rows(i).Item("GUID").ToString
                        lstItem.SubItems.Add(FormatDateTime(CDate(tbl.Rows(i).Item("TransDate").ToString), DateFormat.ShortDate))
                        lstItem.SubItems.Add(FormatCurrency(tbl.Rows(i).Item("Amount").ToString, 2, , , ))
                End Select
            Next
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the row by GUID, drops the matching list item and refreshes
    ''' dependent views. It returns True only after all of that succeeds. Answering No leaves the
    ''' default False, and any exception is reported in the status bar and also returns False.
    ''' </summary>
    Private Function fcnDeleteAutoTransRecord(ByVal lngRecordGUID As Long) As Boolean
        If MsgBox("Are you sure you want to Delete the selected record?", MsgBoxStyle.YesNo, "Delete record") = MsgBoxResult.Yes Then
            Dim strSQL As String
            Dim cmd As OleDbCommand
            Try
                strSQL = "Delete from RecurringTransactions where GUID=" & lngRecordGUID
                cmd = New OleDbCommand(strSQL, connZalledor)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                cmd = Nothing
                Dim i As Integer
                For i = 0 To lstvwRecurring.Items.Count - 1
                    ' Tag holds a string GUID for rows loaded by the list routine and a Long for
                    ' rows added in this session. The comparison converts either to a number
                    ' before matching.
                    If lngRecordGUID = lstvwRecurring.Items(i).Tag Then
                        Me.lstvwRecurring.Items(i).Remove()
                        lstvwRecurring.SelectedItems.Clear()
                        Exit For
                    End If
                Next
                ' The panel still shows the selected record, so Deposit being checked means a
                ' deposit was deleted, and the budget figures are recomputed.
                If rdoRecurringTransDeposit.Checked Then
                    Call subCalculateBudgetNumbers()
                End If
                fcnDeleteAutoTransRecord = True
                ' The main window's list of non-automatic recurring items is reloaded so it no
                ' longer shows the deleted record.
                mdiMain.subGetNonAutoPayRecurringTransactions()
                mdiMain.stsStatusMessage.Text = "Record deleted"
            Catch ex As Exception
                fcnDeleteAutoTransRecord = False
                mdiMain.stsStatusMessage.Text = "Error Deleting record: " & ex.Message
            End Try
        End If
    End Function

    ''' <summary>
    ''' Unlike the deposit handler, this one also requires a current account before loading payment
    ''' descriptions.
    ''' </summary>
    Private Sub rdoRecurringTransPayment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoRecurringTransPayment.CheckedChanged
        If rdoRecurringTransPayment.Checked And mdiMain.lblCurrentAcctGUID.Text <> "" Then
            Me.lblAutoTransDescription.Text = "Description:"
            Call subPopulateComboboxWithDescriptions(Me.cmbRecurringTransDescription, "Payment")
            Me.chkRecurringDepositUse4Budget.Enabled = False
            Me.chkRecurringDepositUse4Budget.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The budget box is enabled but its checked state is left alone. That lets the list-selection
    ''' handler set it right after checking this radio button.
    ''' </summary>
    Private Sub rdoRecurringTransDeposit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoRecurringTransDeposit.CheckedChanged
        If rdoRecurringTransDeposit.Checked Then
            Me.lblAutoTransDescription.Text = "Description:"
            Call subPopulateComboboxWithDescriptions(Me.cmbRecurringTransDescription, "Deposit")
            Me.chkRecurringDepositUse4Budget.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' For transfers the description box lists accounts, so its text is an account name. The save
    ''' handler looks that name up in the summary grid to get a GUID.
    ''' </summary>
    Private Sub rdoRecurringTransTransferTo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoRecurringTransTransferTo.CheckedChanged
        If rdoRecurringTransTransferTo.Checked Then
            Me.lblAutoTransDescription.Text = "Transfer To:"
            Call subPopulateComboboxWithAccounts(Me.cmbRecurringTransDescription)
            Me.chkRecurringDepositUse4Budget.Enabled = False
            Me.chkRecurringDepositUse4Budget.Checked = False
        End If
    End Sub

    Private Sub rdoRecurringTransTransferFrom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoRecurringTransTransferFrom.CheckedChanged
        If rdoRecurringTransTransferFrom.Checked Then
            Me.lblAutoTransDescription.Text = "Transfer From:"
            Call subPopulateComboboxWithAccounts(Me.cmbRecurringTransDescription)
            Me.chkRecurringDepositUse4Budget.Enabled = False
            Me.chkRecurringDepositUse4Budget.Checked = False
        End If
    End Sub

    Private Sub txtRecurringTransAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecurringTransAmount.GotFocus
        If Me.txtRecurringTransAmount.TextLength > 0 Then
            ' While editing, the amount is shown as a plain two-decimal number, e.g. "$12.50"
            ' becomes "12.50". Non-numeric text makes FormatNumber throw.
            Me.txtRecurringTransAmount.Text = FormatNumber(Me.txtRecurringTransAmount.Text, 2, , , )
        End If
    End Sub

    Private Sub txtRecurringTransAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecurringTransAmount.LostFocus
        If Me.txtRecurringTransAmount.TextLength > 0 Then
            ' On leaving, the amount goes back to currency form, and the save handler copies this
            ' text into the list's amount column.
            Me.txtRecurringTransAmount.Text = FormatCurrency(Me.txtRecurringTransAmount.Text, 2, , , )
        End If
    End Sub

    ''' <summary>
    ''' Saves the panel. A caption of "&amp;Add" inserts a new row; any other caption updates the
    ''' row whose GUID is in lblAutoTransRecordGUID. The handler then refreshes the list, any
    ''' automatic processing and the register, and clears the panel last because the steps before it
    ''' read panel values.
    ''' </summary>
    Private Sub btnRecurringTransAddUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecurringTransAddUpdate.Click
        Dim lngRecurringTransGUID As Long
        Dim tbl As New DataTable
        Dim daRecurring As New OleDbDataAdapter
        Dim cmbRecurring As OleDbCommandBuilder
        Dim rowRecurring As DataRow
        Dim iRow, iGrid As Integer

        Cursor.Current = Cursors.WaitCursor
        If btnRecurringTransAddUpdate.Text = "&Add" Then
            ' Add mode loads all rows of the account ordered by GUID, so the newest record can be
            ' read from the last row after saving.
            daRecurring = New OleDbDataAdapter("Select * from RecurringTransactions where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " Order by GUID", connZalledor)
        Else
            daRecurring = New OleDbDataAdapter("Select * from RecurringTransactions where GUID=" & Me.lblAutoTransRecordGUID.Text, connZalledor)
        End If
        ' The command builder generates INSERT and UPDATE commands from the adapter's SELECT.
        ' Those commands are used by daRecurring.Update.
        cmbRecurring = New OleDbCommandBuilder(daRecurring)
        daRecurring.Fill(tbl)
        If btnRecurringTransAddUpdate.Text = "&Add" Then
            rowRecurring = tbl.NewRow
        Else
            ' In update mode the single row returned for the label's GUID is edited in place.
            rowRecurring = tbl.Rows(0)
        End If
        rowRecurring("Category") = Me.cmbRecurringTransCategory.Text
        ' The amount is rounded to two decimals through FormatNumber, and the date is stored in
        ' short-date form.
        rowRecurring("Amount") = FormatNumber(Me.txtRecurringTransAmount.Text, 2, , , )
        rowRecurring("TransDate") = FormatDateTime(Me.datepickRecurringTransNextDate.Text, DateFormat.ShortDate)
        rowRecurring("ZalledorInterval") = Me.numupdownRecurringTransRecurrence.Value
        rowRecurring("Recurrence") = Me.cmbRecurringTransRecurrence.Text
        ' Both flags are written as the strings "True" or "False".
        rowRecurring("TaxItem") = Me.chkRecurringTransTaxItem.Checked.ToString
        rowRecurring("Automatic") = Me.chkRecurringAutomatic.Checked.ToString
        rowRecurring("ZalledorComments") = Me.txtRecurringTransNotes.Text
        rowRecurring("Description") = Me.cmbRecurringTransDescription.Text
        Dim blTransType As Boolean = True
        ' The branch for the first checked radio button runs. If none is checked, the type and
        ' account columns are left unset.
        Select Case blTransType
            Case rdoRecurringTransDeposit.Checked
                rowRecurring("ZalledorTransaction") = "Deposit"
                rowRecurring("TransType") = "Deposit"
                rowRecurring("AcctGUID") = mdiMain.lblCurrentAcctGUID.Text
                rowRecurring("PaymentAcctGUID") = DBNull.Value
                rowRecurring("Use4Budget") = Me.chkRecurringDepositUse4Budget.Checked.ToString
            Case rdoRecurringTransPayment.Checked
                rowRecurring("ZalledorTransaction") = "Debit"
                rowRecurring("TransType") = "Payment"
                rowRecurring("AcctGUID") = mdiMain.lblCurrentAcctGUID.Text
                rowRecurring("PaymentAcctGUID") = DBNull.Value
                rowRecurring("Use4Budget") = False
            ' For Transfer From, the current account is AcctGUID and the chosen account is
            ' PaymentAcctGUID, which matches the "Transfer from" rule in the list routine.
            Case rdoRecurringTransTransferFrom.Checked
                Dim lngSelectedItemID As Long
                rowRecurring("ZalledorTransaction") = "Transfer"
                rowRecurring("TransType") = "Transfer"
                rowRecurring("Use4Budget") = False
                ' If no grid name matches the description text, lngSelectedItemID stays 0 and 0 is
                ' stored as the other account.
                For iRow = 1 To frmAccounts.grdSummary.RowCount - 1
                    If frmAccounts.grdSummary.Rows(iRow).Cells("colAcctName").Value = Me.cmbRecurringTransDescription.Text Then
                        lngSelectedItemID = frmAccounts.grdSummary.Rows(iRow).Cells("colGUID").Value
                        Exit For
                    End If
                Next
                rowRecurring("AcctGUID") = mdiMain.lblCurrentAcctGUID.Text
                rowRecurring("PaymentAcctGUID") = lngSelectedItemID
            ' Transfer To reverses the sides and overwrites Description with the current account's
            ' name. For example, account 7 sending to 3 stores AcctGUID 3 and PaymentAcctGUID 7;
            ' account 7 then lists it as "Transfer to: " plus 3's name, and account 3 as "Transfer
            ' from: " plus 7's name.
            Case rdoRecurringTransTransferTo.Checked
                Dim lngSelectedItemID As Long
                rowRecurring("ZalledorTransaction") = "Transfer"
                rowRecurring("TransType") = "Transfer"
                rowRecurring("Use4Budget") = False
                For iRow = 1 To frmAccounts.grdSummary.RowCount - 1
                    If frmAccounts.grdSummary.Rows(iRow).Cells("colAcctName").Value = Me.cmbRecurringTransDescription.Text Then
                        lngSelectedItemID = frmAccounts.grdSummary.Rows(iRow).Cells("colGUID").Value
                        Exit For
                    End If
                Next
                rowRecurring("AcctGUID") = lngSelectedItemID
                rowRecurring("PaymentAcctGUID") = mdiMain.lblCurrentAcctGUID.Text
                rowRecurring("Description") = mdiMain.cmbCurrentAccount.Text
        End Select
        If btnRecurringTransAddUpdate.Text = "&Add" Then
            ' Only a new row is added. An edited row already belongs to the table, so Update sends
            ' an UPDATE for it.
            tbl.Rows.Add(rowRecurring)
        End If

        Try
            daRecurring.Update(tbl)
            If btnRecurringTransAddUpdate.Text = "&Add" Then
                ' Refilling brings back the GUID the database assigned. Because of the ORDER BY
                ' GUID, the last row holds the highest GUID whether the refetched rows are merged
                ' or appended.
                daRecurring.Fill(tbl)
                lngRecurringTransGUID = tbl.Rows(tbl.Rows.Count - 1).Item("GUID")
                Dim lstItemRecurring As ListViewItem
                Select Case True
                    Case rdoRecurringTransTransferFrom.Checked
                        lstItemRecurring = Me.lstvwRecurring.Items.Add("Transfer from: " & Me.cmbRecurringTransDescription.Text)
                    Case rdoRecurringTransTransferTo.Checked
                        lstItemRecurring = Me.lstvwRecurring.Items.Add("Transfer to: " & Me.cmbRecurringTransDescription.Text)
                    Case rdoRecurringTransDeposit.Checked
                        lstItemRecurring = Me.lstvwRecurring.Items.Add(Me.cmbRecurringTransDescription.Text)
                        Call subCalculateBudgetNumbers()
                    Case Else
                        lstItemRecurring = Me.lstvwRecurring.Items.Add(Me.cmbRecurringTransDescription.Text)
                End Select
                ' This new item's Tag is a Long, unlike the string Tags set by the list routine.
                lstItemRecurring.Tag = lngRecurringTransGUID
                lstItemRecurring.SubItems.Add(Me.datepickRecurringTransNextDate.Value.ToShortDateString)
                lstItemRecurring.SubItems.Add(txtRecurringTransAmount.Text)

                ' Only a non-automatic entry makes the check register relist its recurring bills.
                If Not chkRecurringAutomatic.Checked Then
                    frmCheckRegister.subListRecurringBills()
                End If
            Else
                Select Case True
                    Case rdoRecurringTransTransferFrom.Checked
                        Me.lstvwRecurring.SelectedItems(0).Text = "Transfer from: " & Me.cmbRecurringTransDescription.Text
                    Case rdoRecurringTransTransferTo.Checked
                        Me.lstvwRecurring.SelectedItems(0).Text = "Transfer to: " & Me.cmbRecurringTransDescription.Text
                    Case rdoRecurringTransDeposit.Checked
                        Me.lstvwRecurring.SelectedItems(0).Text = Me.cmbRecurringTransDescription.Text
                        Call subCalculateBudgetNumbers()
                    Case Else
                        Me.lstvwRecurring.SelectedItems(0).Text = Me.cmbRecurringTransDescription.Text
                End Select
                ' Sub-items 1 and 2 are the date and amount columns created by the list routine.
                Me.lstvwRecurring.SelectedItems(0).SubItems(1).Text = Me.datepickRecurringTransNextDate.Value.ToShortDateString
                Me.lstvwRecurring.SelectedItems(0).SubItems(2).Text = txtRecurringTransAmount.Text
                If Not chkRecurringAutomatic.Checked Then
                    frmCheckRegister.subListRecurringBills()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        tbl.Dispose()
        tbl = Nothing
        rowRecurring = Nothing
        daRecurring.Dispose()
        daRecurring = Nothing
        cmbRecurring.Dispose()
        cmbRecurring = Nothing
        ' Re-sorting places an added or renamed item among the others.
        Me.lstvwRecurring.Sort()
        ' DateDiff counts days from the saved next date to now, so a date of yesterday gives 1 and
        ' today gives 0. An automatic entry that is due is processed immediately. This runs before
        ' the panel is cleared, so the date picker and check box still hold the saved values.
        If DateDiff(DateInterval.Day, Me.datepickRecurringTransNextDate.Value, Now) >= 0 And chkRecurringAutomatic.Checked Then
            Call subProcessAutomaticTransactions()
            ' Processing can move next dates forward, so the dates of rows with AcctGUID equal to
            ' the current account are re-read into the list by matching GUID against Tag.
            Dim tblAuto As DataTable = fcnBuildDataTable("Select * from RecurringTransactions where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text)
            For Each rowAuto As DataRow In tblAuto.Rows
                For Each lstItem As ListViewItem In Me.lstvwRecurring.Items
                    If lstItem.Tag = rowAuto("GUID").ToString Then
                        lstItem.SubItems(1).Text = rowAuto("TransDate")
                        Exit For
                    End If
                Next
            Next
            tblAuto.Dispose()
            tblAuto = Nothing
            ' Account and summary totals are refreshed so they include the transactions just
            ' processed.
            subUpdateAccountSummary(mdiMain.lblCurrentAcctGUID.Text)
            subUpdateSummaryTotals()
            ' A "Full Account" view reloads the whole register. Any other view loads only from the
            ' register's view date, written as an #MM/dd/yyyy# literal.
            If frmCheckRegister.cmbRegisterView.Text = "Full Account" Then
                Call frmCheckRegister.subGetCheckRegisterData(strSQLAccountRegister & mdiMain.cmbCurrentAccount.SelectedValue & " or PaymentAcctGUID=" & mdiMain.cmbCurrentAccount.SelectedValue & ")", False)
            Else
                Call frmCheckRegister.subGetCheckRegisterData(strSQLAccountRegister & mdiMain.cmbCurrentAccount.SelectedValue & " or PaymentAcctGUID=" & mdiMain.cmbCurrentAccount.SelectedValue & ") and TransDate >= #" & Format(frmCheckRegister.datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)
            End If

        End If
        ' Only when auto transactions are included in the register are pending rows rebuilt and
        ' the balance recalculated.
        If mdiMain.mnuIncludeAutoTrans.Checked Then
            If mdiMain.lblCurrentAcctGUID.Text.Length > 0 Then
                'remove all the pending transactions from the register
                Dim i As Integer
                ' Rows are removed from the bottom up, so indexes not yet visited stay valid after
                ' each removal.
                For i = frmCheckRegister.grdCheckRegister.RowCount - 1 To 0 Step -1
                    If frmCheckRegister.grdCheckRegister.Rows(i).Cells("ZalledorTransaction").Value = "Auto Pending" Then
                        frmCheckRegister.grdCheckRegister.Rows.Remove(frmCheckRegister.grdCheckRegister.Rows(i))
                    End If
                Next
                'add them back into the register so they are in the proper place
                Call frmCheckRegister.subShowPendingAutoTransactions()
                Call frmCheckRegister.subReSortCheckRegister()
            End If
            frmCheckRegister.subCalculateRegisterBalance()
        End If
        ' Clearing comes after all the steps above because they read the radio buttons, date and
        ' automatic box from the panel.
        Call subClearRecurringTransactionForm()
        mdiMain.subGetNonAutoPayRecurringTransactions()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnRecurringTransClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecurringTransClear.Click
        Call subClearRecurringTransactionForm()
    End Sub

    Private Sub btnRecurringTransDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecurringTransDelete.Click
        ' The label text is converted to Long for the delete. The panel is cleared and the
        ' register's bill list refreshed only when the delete succeeded.
        If fcnDeleteAutoTransRecord(Me.lblAutoTransRecordGUID.Text) Then
            Call subClearRecurringTransactionForm()
            frmCheckRegister.subListRecurringBills()
        End If
    End Sub

    Private Sub cmbRecurringTransDescription_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRecurringTransDescription.SelectedIndexChanged
        Call subCheckEnableAutoTransAddButton()
    End Sub

    Private Sub txtRecurringTransAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRecurringTransAmount.TextChanged
        Call subCheckEnableAutoTransAddButton()
    End Sub

    Private Sub cmbRecurringTransCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRecurringTransCategory.SelectedIndexChanged
        Call subCheckEnableAutoTransAddButton()
        ' The tax-item box follows the category, as fcnCheckIfTaxItem reports it for the category
        ' text.
        Me.chkRecurringTransTaxItem.Checked = fcnCheckIfTaxItem(Me.cmbRecurringTransCategory.Text)
    End Sub

    Private Sub lstvwRecurring_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvwRecurring.SelectedIndexChanged
        Dim tbl As New DataTable
        ' Does nothing when no item is selected, which also happens when the selection is cleared,
        ' or while the shared bActionEnabled flag is False.
        If lstvwRecurring.SelectedItems.Count = 0 Or bActionEnabled = False Then Exit Sub
        ' The Tag GUID goes into the query unquoted; string and Long Tags both give the same SQL
        ' text.
        tbl = fcnBuildDataTable("Select * from RecurringTransactions where GUID=" & lstvwRecurring.SelectedItems(0).Tag)
        If tbl.Rows.Count > 0 Then
            Dim i As Integer
            Me.cmbRecurringTransCategory.Text = tbl.Rows(0).Item("Category")
            Me.txtRecurringTransAmount.Text = FormatCurrency(tbl.Rows(0).Item("Amount"), 2, , , )
            Me.datepickRecurringTransNextDate.Text = FormatDateTime(tbl.Rows(0).Item("TransDate"), DateFormat.ShortDate)
            ' For transfers this text is overwritten below with the other account's name.
            Me.cmbRecurringTransDescription.Text = tbl.Rows(0).Item("Description")
            ' NumericUpDown accepts only 1 to 365 here. A stored ZalledorInterval outside that range
            ' throws when assigned.
            Me.numupdownRecurringTransRecurrence.Value = tbl.Rows(0).Item("ZalledorInterval")
            Me.cmbRecurringTransRecurrence.Text = tbl.Rows(0).Item("Recurrence")
            Me.chkRecurringTransTaxItem.Checked = tbl.Rows(0).Item("TaxItem")
            Me.chkRecurringAutomatic.Checked = tbl.Rows(0).Item("Automatic")
            Me.txtRecurringTransNotes.Text = tbl.Rows(0).Item("ZalledorComments")
            Me.lblAutoTransRecordGUID.Text = tbl.Rows(0).Item("GUID")
            ' The radio button is checked before Use4Budget and before the transfer name are set.
            ' Its CheckedChanged handler reloads the description box first, so the values set
            ' afterwards are not replaced.
            Select Case tbl.Rows(0).Item("TransType")
                Case "Deposit"
                    Me.rdoRecurringTransDeposit.Checked = True
                    Me.chkRecurringDepositUse4Budget.Checked = tbl.Rows(0).Item("Use4Budget")
                Case "Payment"
                    Me.rdoRecurringTransPayment.Checked = True
                Case "Transfer"
                    ' Same direction rule as the list routine: matching AcctGUID means "Transfer
                    ' From" with the PaymentAcctGUID account's name, otherwise "Transfer To" with
                    ' the AcctGUID account's name.
                    If tbl.Rows(0).Item("AcctGUID").ToString = mdiMain.lblCurrentAcctGUID.Text Then
                        Me.rdoRecurringTransTransferFrom.Checked = True
                        For i = 1 To frmAccounts.grdSummary.RowCount - 1
                            If frmAccounts.grdSummary.Rows(i).Cells("colGUID").Value = tbl.Rows(0).Item("PaymentAcctGUID").ToString Then
                                Me.cmbRecurringTransDescription.Text = frmAccounts.grdSummary.Rows(i).Cells("colAcctName").Value
                                Exit For
                            End If
                        Next
                    Else
                        Me.rdoRecurringTransTransferTo.Checked = True
                        For i = 1 To frmAccounts.grdSummary.RowCount - 1
                            If frmAccounts.grdSummary.Rows(i).Cells("colGUID").Value = tbl.Rows(0).Item("AcctGUID").ToString Then
                                Me.cmbRecurringTransDescription.Text = frmAccounts.grdSummary.Rows(i).Cells("colAcctName").Value
                                Exit For
                            End If
                        Next
                    End If
            End Select
        End If
        tbl.Dispose()
        tbl = Nothing
        ' The "&Update" caption sends the next save down the update path, using the GUID loaded
        ' into the label above.
        Me.btnRecurringTransAddUpdate.Text = "&Update"
        Me.btnRecurringTransAddUpdate.Enabled = True
        Me.btnRecurringTransDelete.Enabled = True
    End Sub
End Class
