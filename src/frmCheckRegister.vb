' Loads an account's transactions into the check register grid, inside the main window whose
' status bar, progress bar, print options and links it drives. Activation and load set those
' main-window options, the help namespace and the entry defaults. subGetCheckRegisterData clears
' both entry tabs, runs the given query on connZalledor, copies each row into the grid and then
' colors every row. For loads that are not from a search, it also orders the query, may hide
' reconciled rows, may add pending auto transactions, sorts by date and recalculates the balance.
' bLoadingAccount stays True while the grid is filled.
Imports System.Data.OleDb
Imports System.ComponentModel

Partial Public Class frmCheckRegister

    ''' <summary>
    ''' Runs each time the form becomes active, so print options and the Account Register link
    ''' highlight follow whichever child window has focus.
    ''' </summary>
    Private Sub frmCheckRegister_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        mdiMain.subEnableDisablePrintOptions(True)
        mdiMain.subSetLinkBorders(mdiMain.lnklblAccountRegister)
    End Sub

    Private Sub frmCheckRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = mdiMain.Icon
        HelpProvider1.HelpNamespace = strHelpNamespace
        ' The short-date text is converted back to a Date, so both pickers start at today with no
        ' time part.
        datepickPayment.Value = FormatDateTime(Now, DateFormat.ShortDate)
        datepickDeposit.Value = FormatDateTime(Now, DateFormat.ShortDate)
        cmbPaymentCategory.Text = "(Unspecified)"
        cmbDepositCategory.Text = "(Unspecified)"
        cmbTransferToFrom.Text = "Transfer To:"
        cmbDepositType.Items.AddRange(arrDepositTypes)
        cmbPaymentType.Items.AddRange(arrPaymentTypes)
    End Sub

    ''' <summary>
    ''' The query must return GUID, TransDate, ZalledorTransaction, AcctGUID, Description,
    ''' PaymentDescription, Category, DebitAmount, CreditAmount, Reconciled, PaymentReconciled and
    ''' Void, since each row reads all of them by name.
    ''' </summary>
    Public Sub subGetCheckRegisterData(ByVal strSQLQuery As String, ByVal bQueryFromSearch As Boolean)
        Dim cmdAccountData As OleDbCommand
        Dim dtAccountData As New DataTable
        Dim daAccountData As OleDbDataAdapter
        Dim i As Integer
        Dim j As Integer
        Dim r As DataGridViewRow

        subClearDepositTab(True)
        subClearPaymentTab(True)

        If bQueryFromSearch = False Then
            ' Non-search queries must arrive without an ORDER BY, because one is appended here;
            ' search queries are run exactly as given.
            strSQLQuery &= " Order by TransDate,TransType,GUID"
        End If

        cmdAccountData = New OleDbCommand(strSQLQuery, connZalledor)
        daAccountData = New OleDbDataAdapter(cmdAccountData)
        daAccountData.Fill(dtAccountData)

        mdiMain.stsStatusMessage.Text = "Loading account data..."
        ' Lets the status text repaint before the loop starts.
        Application.DoEvents()

        bLoadingAccount = True

        grdCheckRegister.Rows.Clear()

        If dtAccountData.Rows.Count > 0 Then
            ' With zero rows the bar is left as it was and the loop body never runs.
            mdiMain.stsProgressBar.Maximum = dtAccountData.Rows.Count
            mdiMain.stsProgressBar.Value = 0
        End If

        For i = 0 To dtAccountData.Rows.Count - 1
            grdCheckRegister.Rows.Add()
            grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("GUID").Value = dtAccountData.Rows(i).Item("GUID").ToString
            ' Future-dated rows show "Pending" instead of the stored value. IsDBNull is tested
            ' first and AndAlso short-circuits, so a null date is never compared with Now.
            If Not IsDBNull(dtAccountData.Rows(i).Item("TransDate")) AndAlso dtAccountData.Rows(i).Item("TransDate") > Now Then
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("ZalledorTransaction").Value = "Pending"
            Else
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("ZalledorTransaction").Value = dtAccountData.Rows(i).Item("ZalledorTransaction").ToString
            End If
            ' A null date gives empty text, so its cell stays blank.
            If dtAccountData.Rows(i).Item("TransDate").ToString.Length > 0 Then
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("TransDate").Value = dtAccountData.Rows(i).Item("TransDate")
            End If
            ' A matching AcctGUID marks the account's own transaction; any other row is a transfer
            ' from another account and takes the paying side's description and reconciled flag.
            If dtAccountData.Rows(i).Item("AcctGUID").ToString = mdiMain.lblCurrentAcctGUID.Text Then
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Description").Value = dtAccountData.Rows(i).Item("Description").ToString
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("colCategory").Value = dtAccountData.Rows(i).Item("Category").ToString
                ' Debit is checked first, so if a row holds both amounts only the debit is shown.
                If dtAccountData.Rows(i).Item("DebitAmount").ToString.Length > 0 Then
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("DebitAmount").Value = FormatCurrency(dtAccountData.Rows(i).Item("DebitAmount").ToString)
                ElseIf dtAccountData.Rows(i).Item("CreditAmount").ToString.Length > 0 Then
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("CreditAmount").Value = FormatCurrency(dtAccountData.Rows(i).Item("CreditAmount").ToString)
                End If
                ' A Boolean, not its text: Mono's check box cell draws only a Boolean as ticked.
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Reconciled").Value = dtAccountData.Rows(i).Item("Reconciled")
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("colVoid").Value = dtAccountData.Rows(i).Item("Void").ToString
                ' With the unreconciled filter on, reconciled rows are hidden, not removed, for
                ' non-search loads only.
                If chkUnreconciled.Checked = True And bQueryFromSearch = False Then
                    If grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Reconciled").Value = True Then
                        grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Visible = False
                    Else
                        grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Visible = True
                    End If
                End If

            Else 'A payment has been made into another account. Set description of deposit to description of original payment.
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Description").Value = dtAccountData.Rows(i).Item("PaymentDescription").ToString
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("colCategory").Value = dtAccountData.Rows(i).Item("Category").ToString
                If dtAccountData.Rows(i).Item("CreditAmount").ToString.Length > 0 Then
                    ' The row's CreditAmount is placed in this register's DebitAmount column.
                    grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("DebitAmount").Value = FormatCurrency(dtAccountData.Rows(i).Item("CreditAmount").ToString)
                End If
                grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Reconciled").Value = dtAccountData.Rows(i).Item("PaymentReconciled")
                If chkUnreconciled.Checked = True And bQueryFromSearch = False Then
                    If grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Cells("Reconciled").Value = True Then
                        grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Visible = False
                    Else
                        grdCheckRegister.Rows(grdCheckRegister.Rows.Count - 1).Visible = True
                    End If
                End If
            End If


            ' Advances the bar by its Step for each row, against the Maximum set above.
            mdiMain.stsProgressBar.PerformStep()
            Application.DoEvents()
        Next

        daAccountData.Dispose()
        daAccountData = Nothing

        'See if the core function is to show pending auto transactions
        If mdiMain.mnuIncludeAutoTrans.Checked = True And bQueryFromSearch = False Then
            'Add auto payments to transaction register
            subShowPendingAutoTransactions()
        End If

        ' Coloring runs after the auto transactions are added, so those rows are colored as well.
        For j = 0 To grdCheckRegister.RowCount - 1
            r = grdCheckRegister.Rows(j)
            subSetRowBackColor(r)
        Next

        If bQueryFromSearch = False Then
            ' Sorting merges any added auto transactions into date order, and the balance is then
            ' computed on that final order; search results keep query order and get no balance.
            grdCheckRegister.Sort(grdCheckRegister.Columns("TransDate"), ListSortDirection.Ascending)

            subCalculateRegisterBalance()
        End If
        grdCheckRegister.ClearSelection()

        ' Resets the shared progress bar for the next operation.
        mdiMain.stsProgressBar.Value = 0
        mdiMain.stsStatusMessage.Text = "Account data loaded."
        bLoadingAccount = False
    End Sub

End Class
