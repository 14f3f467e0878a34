' Runs the check register's data-entry tabs and its balance display, all keyed on the account GUID
' held in mdiMain.lblCurrentAcctGUID.Text. The two clear routines put the deposit and payment tabs
' back into a blank add state, and both empty the shared datatblSplitEntry table.
' subShowPendingAutoTransactions appends upcoming automatic recurring transactions to
' grdCheckRegister as "Auto Pending" rows. subCalculateRegisterBalance then walks every grid row,
' so those rows are only counted if they are added before it runs. The key and focus handlers
' restrict what can be typed in the amount and check-number boxes. They also switch the amount
' boxes between plain-number text for editing and currency text for display.
Partial Public Class frmCheckRegister

    ''' <summary>
    ''' Passing False keeps the recurring-template selection; the default True clears it along with
    ''' everything else, and Delete is disabled because no existing transaction is loaded.
    ''' </summary>
    Public Sub subClearDepositTab(Optional ByVal bClearRecurringDeposit As Boolean = True)

        'Reset Button Text
        btnDepositAddUpdate.Text = "&Add"

        'Clear Unique ID
        lblDepositGUID.Text = Nothing

        'Clear All Fields
        txtDepositAmount.Clear()
        ' The date is reset to today as short-date text, not left at the last value entered.
        datepickDeposit.Text = FormatDateTime(Now, DateFormat.ShortDate)
        cmbDepositDescription.Text = Nothing
        ' Description and category are re-enabled so a new entry can be typed, whatever state they
        ' were left in.
        cmbDepositDescription.Enabled = True

        If bClearRecurringDeposit = True Then
            cmbDepositRecurring.Text = Nothing
        End If

        ' Category defaults to "(Unspecified)" rather than blank.
        cmbDepositCategory.Text = "(Unspecified)"
        cmbDepositCategory.Enabled = True
        ' Only the split indicator is hidden here; the split rows are emptied at the end of the
        ' method, and because datatblSplitEntry is shared with the payment tab, clearing either
        ' tab discards splits for both.
        lblDepositSplitTransaction.Visible = False
        chkDepositReconciled.Checked = False
        chkDepositTaxItem.Checked = False
        txtDepositNotes.Clear()
        lblDepositOriginalAmount.Text = Nothing
        btnDepositDelete.Enabled = False
        cmbDepositType.Text = "Deposit"

        'Empty Splits Data Table
        datatblSplitEntry.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Does the same reset as the deposit tab, plus the void flag, a transaction type that depends
    ''' on the account type, and the next check number read from the Accounts table.
    ''' </summary>
    Public Sub subClearPaymentTab(Optional ByVal bClearRecurringPayment As Boolean = True)

        Dim datatblGetNextCheckNumber As New DataTable

        'Reset Button Text
        btnPaymentAddUpdate.Text = "&Add"

        'Clear Unique ID
        lblPaymentGUID.Text = Nothing

        'Clear All Fields
        txtPaymentAmount.Clear()
        datepickPayment.Text = FormatDateTime(Now, DateFormat.ShortDate)
        cmbPaymentDescription.Text = Nothing
        cmbPaymentDescription.Enabled = True

        If bClearRecurringPayment = True Then
            cmbPaymentRecurring.Text = Nothing
        End If

        cmbPaymentCategory.Text = "(Unspecified)"
        cmbPaymentCategory.Enabled = True
        lblPaymentSplitTransaction.Visible = False
        chkPaymentReconciled.Checked = False
        chkPaymentTaxItem.Checked = False
        ' Payments have a void flag that deposits lack, so it is reset here only.
        chkPaymentVoid.Checked = False
        txtPaymentNotes.Clear()
        lblPaymentOriginalAmount.Text = Nothing
        btnPaymentDelete.Enabled = False

        ' Credit-card accounts default to "Charge"; every other account type defaults to "Debit".
        If strCurrentAcctType = "Credit Card" Then
            cmbPaymentType.Text = "Charge"
        Else
            cmbPaymentType.Text = "Debit"
        End If

        'Empty Splits Data Table
        datatblSplitEntry.Rows.Clear()

        'Get Next Check Number For Selected Account
        datatblGetNextCheckNumber = fcnBuildDataTable("Select NextCheckNumber from Accounts where GUID=" & mdiMain.lblCurrentAcctGUID.Text)

        ' If no Accounts row matches the current GUID, the check number box is left blank instead
        ' of keeping the previous number.
        If datatblGetNextCheckNumber.Rows.Count > 0 Then
            ' ToString turns a database null into an empty string, so an account with no stored
            ' next number also gives a blank box.
            txtCheckNumber.Text = datatblGetNextCheckNumber.Rows(0).Item("NextCheckNumber").ToString
        Else
            txtCheckNumber.Text = Nothing
        End If

        datatblGetNextCheckNumber.Dispose()
        datatblGetNextCheckNumber = Nothing

    End Sub

    ''' <summary>
    ''' Starts from the account's beginning balance and writes a running balance into each grid row.
    ''' When the view does not show the full account, it first folds in the transactions dated
    ''' before the view date. Pending rows are also summed separately, so the header label can
    ''' exclude them. Example: beginning 1000, one earlier payment of 200 gives 800; a grid deposit
    ''' of 50 gives 850; a pending debit of 30 shows 820 on its row. The uncleared sum becomes 30,
    ''' so the label shows 850.
    ''' </summary>
    Public Sub subCalculateRegisterBalance()

        Dim datatblPriorTransactions As DataTable
        Dim currBalance As Double
        ' Pending debits are added and pending credits subtracted, the reverse of the running
        ' balance, so adding this to currBalance cancels them out of the label total.
        Dim unclearedbalance As Double = 0
        Dim intLoop1 As Integer
        Dim intLoop2 As Integer

        'Get Beginning Balance
        datatbl = fcnBuildDataTable("Select [BeginningBalance] from Accounts Where GUID=" & mdiMain.lblCurrentAcctGUID.Text)

        ' With no matching account row, the balance starts at zero.
        If datatbl.Rows.Count > 0 Then
            currBalance = datatbl.Rows(0).Item("BeginningBalance")
        Else
            currBalance = 0
        End If

        ' The datatbl field is reused across the form and is released as soon as the beginning
        ' balance has been read.
        datatbl.Dispose()
        datatbl = Nothing

        ' "Full Account" shows every transaction in the grid, so the beginning balance alone is
        ' the right starting point; any other view starts at the datetimeRegisterView date.
        If cmbRegisterView.Text <> "Full Account" Then

            ' Matches the account on either side of a transaction. The strict "<" leaves rows on
            ' the view date itself to the grid loop, and the escaped slashes keep a literal "/" in
            ' the #-delimited month/day/year date whatever the regional date separator is.
            datatblPriorTransactions = fcnBuildDataTable("Select * from AccountRegister Where " & _
                                        "(AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ")" & _
                                        " And TransDate < #" & Format(datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#")

            If datatblPriorTransactions.Rows.Count > 0 Then
                For intLoop1 = 0 To datatblPriorTransactions.Rows.Count - 1
                    Select Case datatblPriorTransactions.Rows(intLoop1).Item("TransType").ToString
                        Case "Payment"
                            ' Void payments and deposits are skipped; transfers below are applied
                            ' without a void check.
                            If datatblPriorTransactions.Rows(intLoop1).Item("Void") = False Then
                                ' FormatNumber with -1 uses the regional default decimal places,
                                ' and its string result is converted back to Double by the
                                ' arithmetic.
                                currBalance = currBalance - FormatNumber(datatblPriorTransactions.Rows(intLoop1).Item("DebitAmount").ToString, -1)
                            End If
                        Case "Deposit"
                            If datatblPriorTransactions.Rows(intLoop1).Item("Void") = False Then
                                currBalance = currBalance + FormatNumber(datatblPriorTransactions.Rows(intLoop1).Item("CreditAmount").ToString, -1)
                            End If
                        Case "Transfer"
                            ' Both sides of a transfer use CreditAmount. If this account is
                            ' AcctGUID it received the money, otherwise it is the paying account.
                            ' Example: 100 moved from B to A adds 100 to A and subtracts 100 from
                            ' B.
                            If datatblPriorTransactions.Rows(intLoop1).Item("AcctGUID") = mdiMain.lblCurrentAcctGUID.Text Then
                                currBalance = currBalance + FormatNumber(datatblPriorTransactions.Rows(intLoop1).Item("CreditAmount").ToString, -1)
                            Else
                                currBalance = currBalance - FormatNumber(datatblPriorTransactions.Rows(intLoop1).Item("CreditAmount").ToString, -1)
                            End If
                    End Select
                Next
            End If
            datatblPriorTransactions.Dispose()
            datatblPriorTransactions = Nothing
        End If

        'Get Cleared Register Transactions
        '****************************************
        For intLoop2 = 0 To grdCheckRegister.RowCount - 1
            ' A row with a DebitAmount is treated as money out; any other row is treated as a
            ' credit.
            If Not grdCheckRegister.Rows(intLoop2).Cells("DebitAmount").Value = Nothing Then
                If grdCheckRegister.Rows(intLoop2).Cells("colVoid").Value = False Then
                    currBalance = currBalance - FormatNumber(grdCheckRegister.Rows(intLoop2).Cells("DebitAmount").Value, -1)
                End If
            ElseIf grdCheckRegister.Rows(intLoop2).Cells("colVoid").Value = False Then
                currBalance = currBalance + FormatNumber(grdCheckRegister.Rows(intLoop2).Cells("CreditAmount").Value, -1)
            End If

            ' Void rows leave the balance unchanged and show "-- VOID --" in place of a figure.
            If grdCheckRegister.Rows(intLoop2).Cells("colVoid").Value = False Then
                'Show Running Register Balance
                grdCheckRegister.Rows(intLoop2).Cells("colRegisterBalance").Value = FormatCurrency(currBalance)

                'Set Running Register Balance Font Color (Black If > 0 / Red If < 0)
                If currBalance < 0 Then
                    ' Negative running balances show in red; zero and positive show in black.
                    grdCheckRegister.Rows(intLoop2).Cells("colRegisterBalance").Style.ForeColor = System.Drawing.Color.Red
                Else
                    grdCheckRegister.Rows(intLoop2).Cells("colRegisterBalance").Style.ForeColor = System.Drawing.Color.Black
                End If
            Else
                'Show Void Indication In Running Register Balance
                grdCheckRegister.Rows(intLoop2).Cells("colRegisterBalance").Value = "-- VOID --"
            End If

            'Get Uncleared Register Transactions
            '****************************************
            Select Case grdCheckRegister.Rows(intLoop2).Cells("ZalledorTransaction").Value
                ' Both manual "Pending" rows and the "Auto Pending" rows appended by
                ' subShowPendingAutoTransactions are collected here, after they have already moved
                ' the running balance above.
                Case "Pending", "Auto Pending"
                    If grdCheckRegister.Rows(intLoop2).Cells("DebitAmount").Value <> Nothing Then
                        unclearedbalance = unclearedbalance + FormatNumber(grdCheckRegister.Rows(intLoop2).Cells("DebitAmount").Value, -1)
                    ElseIf grdCheckRegister.Rows(intLoop2).Cells("CreditAmount").Value <> Nothing Then
                        unclearedbalance = unclearedbalance - FormatNumber(grdCheckRegister.Rows(intLoop2).Cells("CreditAmount").Value, -1)
                    End If
            End Select
        Next

        'Display Current Account Balance
        '****************************************
        mdiMain.lblCurrentBalance.Text = FormatCurrency(CDbl(currBalance + unclearedbalance), 2)
        ' The label colour follows the same rule as the grid: red below zero, black otherwise.
        If CDbl(currBalance + unclearedbalance) < 0 Then
            mdiMain.lblCurrentBalance.ForeColor = System.Drawing.Color.Red
        Else
            mdiMain.lblCurrentBalance.ForeColor = System.Drawing.Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Appends each automatic recurring transaction for this account to the end of the grid without
    ''' sorting, marked "Auto Pending" so the balance routine treats it as uncleared.
    ''' </summary>
    Public Sub subShowPendingAutoTransactions()

        'Show Pending Recurring Transactions
        '******************************************************************************************
        Dim datatblRecurringPending As New DataTable
        Dim row As DataRow

        ' There is no lower date bound, so overdue items are included. The upper bound is one
        ' month from now: run on the 15th, it includes dates through the 15th of the next month.
        datatblRecurringPending = fcnBuildDataTable("Select * from RecurringTransactions where (AcctGUID=" & _
                                                    mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & _
                                                    ") and Automatic=True and TransDate<=#" & Format(DateAdd(DateInterval.Month, 1, Now), "MM\/dd\/yyyy") & "#")

        If datatblRecurringPending.Rows.Count > 0 Then

            For Each row In datatblRecurringPending.Rows

                'Add Row To Data Grid 
                grdCheckRegister.Rows.Add()

                'Populate Row
                grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("ZalledorTransaction").Value = "Auto Pending"
                ' Every cell write targets RowCount - 1, the row just added by Rows.Add.
                grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("TransDate").Value() = row.Item("TransDate")
                grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("colCategory").Value() = row.Item("Category")

                'Populate Debit/Credit/Description
                Select Case row.Item("TransType")

                    ' Deposits fill the credit column and payments the debit column, using the
                    ' stored description.
                    Case "Deposit"
                        grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("Description").Value = row.Item("Description")
                        grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("CreditAmount").Value = row.Item("Amount")

                    Case "Payment"
                        grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("Description").Value = row.Item("Description")
                        grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("DebitAmount").Value = row.Item("Amount")

                    Case "Transfer"
                        ' When this account is AcctGUID it is receiving, so the row is a credit
                        ' labelled "Transfer from" the other account. When it is PaymentAcctGUID
                        ' the row is a debit labelled "Transfer to".
                        Select Case mdiMain.lblCurrentAcctGUID.Text
                            Case row.Item("AcctGUID")
                                grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("Description").Value = "Transfer from - " & fcnGetAccountDescription(row.Item("PaymentAcctGUID"))
                                grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("CreditAmount").Value = row.Item("Amount")
                            Case row.Item("PaymentAcctGUID")
                                grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("Description").Value = "Transfer to - " & fcnGetAccountDescription(row.Item("AcctGUID"))
                                grdCheckRegister.Rows(grdCheckRegister.RowCount - 1).Cells("DebitAmount").Value = row.Item("Amount")
                        End Select
                End Select

                'Set Current Row Background Color
                subSetRowBackColor(grdCheckRegister.Rows(grdCheckRegister.RowCount - 1))

            Next row

            row = Nothing

        End If

        datatblRecurringPending.Dispose()
        datatblRecurringPending = Nothing

    End Sub

    ''' <summary>
    ''' Strips currency formatting back to a plain two-decimal number for editing, e.g. "$1,234.50"
    ''' becomes "1,234.50" under US regional settings.
    ''' </summary>
    Private Sub txtPaymentAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaymentAmount.GotFocus

        If txtPaymentAmount.TextLength > 0 Then
            txtPaymentAmount.Text = FormatNumber(txtPaymentAmount.Text, 2)
        End If

    End Sub

    Private Sub txtPaymentAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPaymentAmount.KeyPress

        ' Only digits, the decimal point and backspace get through. Setting KeyChar
        ' to ControlChars.NullChar discards any other key.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = ControlChars.Back Then
            e.KeyChar = ControlChars.NullChar
        End If

    End Sub

    ''' <summary>
    ''' Re-applies currency formatting when the user leaves, e.g. "1234.5" becomes "$1,234.50" under
    ''' US settings.
    ''' </summary>
    Private Sub txtPaymentAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPaymentAmount.LostFocus

        If txtPaymentAmount.TextLength > 0 Then
            txtPaymentAmount.Text = FormatCurrency(txtPaymentAmount.Text, 2)
        End If

    End Sub

    ''' <summary>
    ''' Check number and void apply only to "Check"; any other type disables both. The type change
    ''' can affect which required fields are complete, so the Add button check is run again.
    ''' </summary>
    Private Sub cmbPaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPaymentType.SelectedIndexChanged

        If cmbPaymentType.Text = "Check" Then
            txtCheckNumber.Enabled = True
            chkPaymentVoid.Enabled = True
        Else
            txtCheckNumber.Enabled = False
            chkPaymentVoid.Enabled = False
        End If

        'Enable Payment Add Button If All Required Fields Are Populated
        subCheckEnablePaymentAddButton()

    End Sub

    ''' <summary>
    ''' Check numbers accept only digits and backspace, so, unlike the amount boxes, no decimal
    ''' point is allowed.
    ''' </summary>
    Private Sub txtCheckNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCheckNumber.KeyPress

        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.KeyChar = ControlChars.NullChar
        End If

    End Sub

    ''' <summary>
    ''' The transfer amount box uses the same edit/display formatting and key filtering as the
    ''' payment amount box.
    ''' </summary>
    Private Sub txtTransferAmount_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTransferAmount.GotFocus

        If txtTransferAmount.TextLength > 0 Then
            txtTransferAmount.Text = FormatNumber(txtTransferAmount.Text, 2)
        End If

    End Sub

    Private Sub txtTransferAmount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTransferAmount.KeyPress

        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = ControlChars.Back Then
            e.KeyChar = ControlChars.NullChar
        End If

    End Sub

    Private Sub txtTransferAmount_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTransferAmount.LostFocus

        If txtTransferAmount.TextLength > 0 Then
            txtTransferAmount.Text = FormatCurrency(txtTransferAmount.Text, 2)
        End If

    End Sub

End Class
