' These are the check register form's handlers for the split dialog, the recurring-transaction
' pickers and the search tab. Choosing a recurring item reads its RecurringTransactions row into
' the payment or deposit fields. Selecting the search tab clears the entry tabs and fills the
' search lists from distinct register values. btnSearch builds an AccountRegister query from those
' criteria and passes it to subGetCheckRegisterData. Every query is scoped by
' mdiMain.lblCurrentAcctGUID, and the recurring handlers act only while bActionEnabled is set.
Option Strict Off

Partial Public Class frmCheckRegister

    Private Sub lnklblDepositSplitTransaction_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblDepositSplitTransaction.LinkClicked
        ' With no split rows and no deposit loaded, one SplitEntry row is fetched and then
        ' cleared, leaving a table that has SplitEntry's columns but no rows.
        If datatblSplitEntry.Rows.Count = 0  AndAlso lblDepositGUID.Text.Length = 0 Then
            datatblSplitEntry = fcnBuildDataTable("Select TOP 1 * from SplitEntry")
            datatblSplitEntry.Rows.Clear()
        End If

        ' After the reset above the count is zero, so only splits already held in
        ' datatblSplitEntry are copied into the dialog grid.
        If datatblSplitEntry.Rows.Count > 0 Then
            Dim dtrowSplitEntry As DataRow
            For Each dtrowSplitEntry In datatblSplitEntry.Rows
                frmSplitEntry.grdSplitEntry.Rows.Add()
                ' Rows.Add places the row above the grid's trailing new-row placeholder, so the
                ' added row is at RowCount - 2. Adding to an empty grid gives RowCount 2, and the
                ' row is index 0.
                frmSplitEntry.grdSplitEntry.Rows(frmSplitEntry.grdSplitEntry.RowCount - 2).Cells("colSplitCategory").Value = dtrowSplitEntry("Category")
                frmSplitEntry.grdSplitEntry.Rows(frmSplitEntry.grdSplitEntry.RowCount - 2).Cells("colSplitDescription").Value = dtrowSplitEntry("Description")
                frmSplitEntry.grdSplitEntry.Rows(frmSplitEntry.grdSplitEntry.RowCount - 2).Cells("colSplitAmount").Value = dtrowSplitEntry("Amount")
            Next
        End If

        ' The dialog checks its splits against this total, which is the deposit amount text as
        ' entered.
        frmSplitEntry.lblTransTotal.Text = txtDepositAmount.Text

        frmSplitEntry.lblAcctGUID.Text = mdiMain.lblCurrentAcctGUID.Text
        frmSplitEntry.lblTransType.Text = "Deposit"
        frmSplitEntry.lblTransactionGUID.Text = lblDepositGUID.Text
        ' The labels are set before the total is calculated and the modal dialog opens, so the
        ' dialog sees this deposit's account, type and GUID.
        frmSplitEntry.subCalculateSplitTotal()
        frmSplitEntry.ShowDialog()
    End Sub

    Private Sub txtCheckNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCheckNumber.TextChanged
        ' Any non-blank text that is not numeric is rejected and cleared. Clearing raises
        ' TextChanged again, and the empty text passes, so the add-button check still runs.
        If Not IsNumeric(txtCheckNumber.Text) And txtCheckNumber.TextLength <> 0 Then
            MsgBox("Check Number must be numeric.", , "Invalid check number")
            txtCheckNumber.Text = ""
        End If
        subCheckEnablePaymentAddButton()
    End Sub

    Private Sub tabctrlTransactions_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabctrlTransactions.Selecting
        ' TabPageIndex is the tab being entered. The entry tabs not being entered are cleared, tab
        ' 3 can never be selected, and tab 4 clears all three entry tabs and then reloads the
        ' search lists.
        Select Case e.TabPageIndex
            Case 0
                subClearDepositTab(True)
                subClearTransferTab()
            Case 1
                subClearPaymentTab(True)
                subClearTransferTab()
            Case 2
                subClearPaymentTab(True)
                subClearDepositTab(True)
            Case 3
                e.Cancel = True
            Case 4
                subClearPaymentTab(True)
                subClearDepositTab(True)
                subClearTransferTab()
                subLoadSearchCriteria()
        End Select
    End Sub

    Private Sub cmbPaymentRecurring_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPaymentRecurring.SelectedIndexChanged

        ' The handler runs only while bActionEnabled is set and an item is chosen. The description
        ' is blanked and locked while a recurring item supplies the fields.
        If cmbPaymentRecurring.Text.Length > 0 And bActionEnabled Then
            subClearPaymentTab(False)

            cmbPaymentDescription.Text = Nothing
            cmbPaymentDescription.Enabled = False

            Dim dtRecData As DataTable
            ' Both GUIDs are placed in the query unquoted, as their text stands. If no row
            ' matches, the tab stays cleared.
            dtRecData = fcnBuildDataTable("Select * from RecurringTransactions Where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " and GUID=" & cmbPaymentRecurring.SelectedValue & " and TransType='Payment'")

            If dtRecData.Rows.Count > 0 Then
                cmbPaymentType.Text = dtRecData.Rows(0).Item("ZalledorTransaction")
                datepickPayment.Value = CDate(dtRecData.Rows(0).Item("TransDate"))
                cmbPaymentCategory.Text = dtRecData.Rows(0).Item("Category")
                txtPaymentNotes.Text = dtRecData.Rows(0).Item("ZalledorComments")
                ' The amount is shown in the current culture's currency format with two decimals,
                ' for example 12.5 becomes 12.50 with the currency symbol.
                txtPaymentAmount.Text = FormatCurrency((dtRecData.Rows(0).Item("Amount")), 2)
                chkPaymentTaxItem.Checked = CBool(dtRecData.Rows(0).Item("TaxItem"))
            End If

            dtRecData.Dispose()
            dtRecData = Nothing
            subCheckEnablePaymentAddButton()
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the payment handler but reads Deposit rows into the deposit tab's controls.
    ''' </summary>
    Private Sub cmbDepositRecurring_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDepositRecurring.SelectedIndexChanged
        If cmbDepositRecurring.Text.Length > 0 And bActionEnabled Then
            subClearDepositTab(False)

            cmbDepositDescription.Text = Nothing
            cmbDepositDescription.Enabled = False

            Dim dtRecData As DataTable

            dtRecData = fcnBuildDataTable("Select * from RecurringTransactions Where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " and GUID=" & cmbDepositRecurring.SelectedValue & " and TransType='Deposit'")

            If dtRecData.Rows.Count > 0 Then
                cmbDepositType.Text = dtRecData.Rows(0).Item("ZalledorTransaction")
                datepickDeposit.Value = CDate(dtRecData.Rows(0).Item("TransDate"))
                cmbDepositCategory.Text = dtRecData.Rows(0).Item("Category")
                txtDepositNotes.Text = dtRecData.Rows(0).Item("ZalledorComments")
                txtDepositAmount.Text = FormatCurrency((dtRecData.Rows(0).Item("Amount")), 2)
                chkDepositTaxItem.Checked = CBool(dtRecData.Rows(0).Item("TaxItem"))
            End If

            dtRecData.Dispose()
            dtRecData = Nothing
            subCheckEnableDepositAddButton()
        End If
    End Sub

    Private Sub rdoSearchFullAccount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSearchFullAccount.CheckedChanged
        ' A full-account search ignores dates, since btnSearch adds a date filter only when
        ' rdoSearchCustom is checked.
        If rdoSearchFullAccount.Checked Then
            datepickSearchEndDate.Enabled = False
            datepickSearchStartDate.Enabled = False
        Else
            datepickSearchEndDate.Enabled = True
            datepickSearchStartDate.Enabled = True
        End If
    End Sub

    Private Sub cmbSearchTransaction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSearchTransaction.SelectedIndexChanged
        ' btnSearch reads the check number only when the transaction is "Check", so the box is
        ' enabled only then.
        If cmbSearchTransaction.Text = "Check" Then
            txtSearchCheckNumber.Enabled = True
        Else
            txtSearchCheckNumber.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the four combo texts are reset. The check boxes, dates, range choice and check number
    ''' keep their values.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbSearchCategory.Text = Nothing
        cmbSearchDescription.Text = Nothing
        cmbSearchTransType.Text = Nothing
        cmbSearchTransaction.Text = Nothing
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        ' The buttons are disabled while the query runs and the register reloads, and they are
        ' restored at the end.
        btnSearch.Text = "Wait..."

        btnSearch.Enabled = False
        btnClear.Enabled = False

        Dim strSearchString As String
        Dim strDescription As String

        ' The base query matches rows where the current account is either AcctGUID or
        ' PaymentAcctGUID.
        strSearchString = "Select * from AccountRegister where (AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ")"

        If rdoSearchCustom.Checked Then
            ' Both ends of the range are inclusive. The dates go in month first without their time,
            ' as Jet reads a date literal, and # delimits it in the query.
            strSearchString = strSearchString & " and (" & _
                              "TransDate >=#" & Format(datepickSearchStartDate.Value, "MM\/dd\/yyyy") & "#" & _
                              " and TransDate <=#" & Format(datepickSearchEndDate.Value, "MM\/dd\/yyyy") & "#" & ")"

        End If

        If cmbSearchDescription.Text.Length > 0 Then
            ' Single quotes are doubled so the text stays inside the SQL literal, for example
            ' Joe's Diner becomes Joe''s Diner.
            strDescription = cmbSearchDescription.Text.Replace("'", "''")

            strSearchString = strSearchString & " and Description='" & strDescription & "'"
        End If

        If cmbSearchTransType.Text.Length > 0 Then
            strSearchString = strSearchString & " and TransType='" & cmbSearchTransType.Text.Replace("'", "''") & "'"
        End If

        If cmbSearchCategory.Text.Length > 0 Then
            strSearchString = strSearchString & " and Category='" & cmbSearchCategory.Text.Replace("'", "''") & "'"
        End If

        ' An unchecked box adds no filter, so it does not limit the results to false values.
        If chkSearchVoid.Checked Then
            strSearchString = strSearchString & " and Void=True"
        End If

        If chkSearchTaxItem.Checked Then
            strSearchString = strSearchString & " and TaxItem=True"
        End If

        If cmbSearchTransaction.Text.Length > 0 Then
            If cmbSearchTransaction.Text = "Check" Then
                If txtSearchCheckNumber.TextLength > 0 Then
                    strSearchString = strSearchString & " and ZalledorTransaction='" & txtSearchCheckNumber.Text.Replace("'", "''") & "'"
                Else
                    ' Without a check number, every register row whose ZalledorTransaction is numeric
                    ' counts as a check. This branch orders by ZalledorTransaction; the branch above
                    ' adds no ORDER BY.
                    strSearchString = strSearchString & " and ISNUMERIC(ZalledorTransaction) ORDER BY ZalledorTransaction"
                End If
            Else
                ' A non-check transaction value must match exactly, and the results are ordered by
                ' date and then description.
                strSearchString = strSearchString & " and ZalledorTransaction='" & cmbSearchTransaction.Text.Replace("'", "''") & "' Order by TransDate,Description"
            End If
        Else
            'Need to order the data
            strSearchString = strSearchString & " Order by TransDate,Description"
        End If

        ' The clear-search box is enabled and checked before the filtered results are loaded.
        chkClearSearch.Enabled = True
        chkClearSearch.Checked = True
        subGetCheckRegisterData(strSearchString, True)

        btnSearch.Text = "&Search"
        btnSearch.Enabled = True
        btnClear.Enabled = True
    End Sub

    ''' <summary>
    ''' The four search lists are refilled, each starting with a blank entry, and btnSearch skips
    ''' blank text, so the blank entry means no filter. Only the start date is reset.
    ''' </summary>
    Sub subLoadSearchCriteria()
            Dim dtData As New DataTable
            Dim dtrowData As DataRow

            Dim bCheckChecked As Boolean = False

            cmbSearchTransType.Items.Clear()
            cmbSearchDescription.Items.Clear()
            cmbSearchCategory.Items.Clear()
            cmbSearchTransaction.Items.Clear()

            ' The start date is set three months before now, time included. For example, mid-May
            ' gives mid-February.
            datepickSearchStartDate.Value = DateAdd(DateInterval.Month, -3, Now)

            ' The Description, Category and transaction lists use AcctGUID only, while the
            ' TransType list also includes PaymentAcctGUID matches.
            dtData = fcnBuildDataTable("Select Distinct Description from AccountRegister where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text)

            cmbSearchDescription.Items.Add("")
            For Each dtrowData In dtData.Rows
                cmbSearchDescription.Items.Add(dtrowData.Item("Description").ToString)
            Next



            dtData.Dispose()
            dtData = fcnBuildDataTable("Select Distinct Category from AccountRegister where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text)

            cmbSearchCategory.Items.Add("")
            For Each dtrowData In dtData.Rows
                cmbSearchCategory.Items.Add(dtrowData.Item("Category").ToString)
            Next

            dtData.Dispose()
            dtData = fcnBuildDataTable("Select Distinct TransType from AccountRegister where (AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ")")

            cmbSearchTransType.Items.Add("")
            For Each dtrowData In dtData.Rows
                cmbSearchTransType.Items.Add(dtrowData.Item("TransType").ToString)
            Next

            dtData.Dispose()
            dtData = fcnBuildDataTable("Select Distinct ZalledorTransaction from AccountRegister where AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text)

            cmbSearchTransaction.Items.Add("")
            For Each dtrowData In dtData.Rows
                ' All numeric values collapse into one "Check" entry, added where the first
                ' numeric value appears, and bCheckChecked stops repeats. This matches the
                ' ISNUMERIC branch in btnSearch.
                If IsNumeric(dtrowData.Item("ZalledorTransaction").ToString) Then
                    If Not bCheckChecked Then
                        cmbSearchTransaction.Items.Add("Check")
                        bCheckChecked = True
                    End If
                Else
                    cmbSearchTransaction.Items.Add(dtrowData.Item("ZalledorTransaction").ToString)
                End If
            Next

            dtData.Dispose()
        End Sub

    Private Sub txtSearchCheckNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchCheckNumber.KeyPress
        ' Typed apostrophes are dropped from the check number box. Pasted text may still contain
        ' one, which btnSearch doubles.
        If e.KeyChar = "'" Then
            e.Handled = True
        End If
    End Sub

End Class
