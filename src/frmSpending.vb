''' <summary>
''' A window that totals payments and deposits between two picked dates, grouped either by category
''' or by description depending on which radio button is checked, and shows each group's average,
''' total, count and share of the whole in two grids. The Get button's handler loads BudgetDetail
''' rows through fcnBuildDataTable, builds a list of unique group names, sums matching rows per name
''' and fills the grids, then writes the totals into labels. The share column is computed afterwards
''' from that label text, so the labels must be set before the percent loops run. The header text of
''' the name column records the grouping mode; the cell-click handlers read it to query and show the
''' matching transactions. Custom sort handlers compare the formatted money and percent text as
''' numbers.
''' </summary>
Public Class frmSpending
    ''' <summary>
    ''' Runs each time this window gets focus, passing False to the main window's print-option
    ''' switch and marking the spending link as the current one.
    ''' </summary>
    Private Sub frmSpending_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call mdiMain.subEnableDisablePrintOptions(False)
        Call mdiMain.subSetLinkBorders(mdiMain.lnklblSpending)
    End Sub
    Private Sub frmSpending_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set tasbar and program icon
        Icon = mdiMain.Icon

        'Set the help file
        HelpProvider1.HelpNamespace = strHelpNamespace

        ' The start date defaults to one month before now; the value goes through a short-date
        ' string, so a run mid-afternoon starts at midnight of that earlier day.
        datepickBudgetStartDate.Value = FormatDateTime(DateAdd(DateInterval.Month, -1, Now), DateFormat.ShortDate)
    End Sub
    ''' <summary>
    ''' Puts both grids and all three total labels back to their empty state; public so code outside
    ''' this form can reset the tab.
    ''' </summary>
    Public Sub subClearSpendingTab()
        Call grdSpendingPayments.Rows.Clear()
        Call grdSpendingDeposits.Rows.Clear()
        lblBudgetDepositTotals.Text = "$0.00"
        lblBudgetPaymentTotals.Text = "$0.00"
        lblBudgetDifference.Text = "$0.00"
    End Sub
    ''' <summary>
    ''' Builds both summary grids for the chosen date range and grouping, then fills in the totals,
    ''' the difference and each row's percentage.
    ''' </summary>
    Private Sub btnGetSpendingInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSpendingInfo.Click

        Dim tmpDataRow As DataRow
        Dim tmpDataRow2 As DataRow
        Dim tmpRelatedDataTable As New DataTable
        Dim tmpCategoryDT As New DataTable
        Dim tmpSplitCategoryDT As New DataTable
        Dim dblRowDebitAmount As Double
        Dim dblRowCreditAmount As Double
        Dim dblTotalDebitAmount As Double = 0
        Dim dblTotalCreditAmount As Double = 0
        Dim lngRowDebitCount As Long
        Dim lngRowCreditCount As Long
        ' Both grids are emptied first so that pressing the button again rebuilds the summary
        ' instead of adding to it.
        grdSpendingPayments.Rows.Clear()
        grdSpendingDeposits.Rows.Clear()
        If rdoBudgetCategory.Checked = True Then
            ' Both date ends are inclusive and carry the time of day; the backslashes keep a
            ' literal slash in the date whatever the culture's date separator is. Only Deposit and
            ' Payment rows are loaded for summing.
            tmpRelatedDataTable = fcnBuildDataTable("SELECT * FROM BudgetDetail where (AccountRegister.TransDate >= #" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "# and AccountRegister.TransDate <= #" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "#) and (TransType='Deposit' or TransType='Payment')")
            ' This header text is what the cell-click handlers test to decide between category and
            ' description lookups.
            grdSpendingPayments.Columns("colPaymentDescription").HeaderText = "Category"
            grdSpendingDeposits.Columns("colDepositDescription").HeaderText = "Category"

            ' Distinct pairs of register category and split-entry category over the same range,
            ' used only to build the list of group names.
            tmpCategoryDT = fcnBuildDataTable("Select Distinct AccountRegister.Category,SplitEntry.Category  FROM BudgetDetail where (AccountRegister.TransDate >= #" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "# and AccountRegister.TransDate <= #" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "#)")
            Dim tmpCategoryDT2 As New DataTable
            tmpCategoryDT2.Columns.Add("Category")
            ' A split transaction is grouped under its split-entry category, any other row under
            ' its register category, and rows with no register category are skipped. A linear scan
            ' keeps names unique, so pairs (Food, none), (Split Transaction, Food) and (Split
            ' Transaction, Fuel) give the list Food, Fuel.
            For Each tmpDataRow In tmpCategoryDT.Rows
                If IsDBNull(tmpDataRow.Item("AccountRegister.Category")) = False Then
                    Dim blnDupe As Boolean = False
                    Select Case tmpDataRow.Item("AccountRegister.Category")
                        Case ("Split Transaction")
                            For Each tmpDataRow2 In tmpCategoryDT2.Rows
                                If tmpDataRow2("Category") = tmpDataRow("SplitEntry.Category") Then
                                    blnDupe = True
                                    Exit For
                                End If
                            Next
                            If blnDupe = False Then
                                tmpCategoryDT2.Rows.Add(tmpDataRow("SplitEntry.Category"))
                            End If
                        Case Else
                            For Each tmpDataRow2 In tmpCategoryDT2.Rows
                                If tmpDataRow2("Category") = tmpDataRow("AccountRegister.Category") Then
                                    blnDupe = True
                                    Exit For
                                End If
                            Next
                            If blnDupe = False Then
                                tmpCategoryDT2.Rows.Add(tmpDataRow("AccountRegister.Category"))
                            End If
                    End Select
                End If
            Next


            For Each tmpDataRow In tmpCategoryDT2.Rows
                dblRowDebitAmount = 0
                dblRowCreditAmount = 0
                lngRowDebitCount = 0
                lngRowCreditCount = 0
                ' Single quotes are doubled so a name containing an apostrophe stays inside the
                ' filter literal; a row matches when either its register category or its split
                ' category equals the group name.
                For Each tmpDataRow2 In tmpRelatedDataTable.Select(" (AccountRegister.Category = '" & Replace(tmpDataRow("Category"), "'", "''") & "' or " & "SplitEntry.Category='" & Replace(tmpDataRow("Category"), "'", "''") & "')")
                    Select Case tmpDataRow2.Item("TransType")
                        Case "Payment"
                            ' A split row adds its split portion from Amount; a plain row adds its
                            ' whole DebitAmount.
                            Select Case tmpDataRow2.Item("AccountRegister.Category")
                                Case "Split Transaction"
                                    dblRowDebitAmount += tmpDataRow2.Item("Amount")
                                Case Else
                                    dblRowDebitAmount += tmpDataRow2.Item("DebitAmount")
                            End Select
                            lngRowDebitCount += 1
                        Case "Deposit"
                            Select Case tmpDataRow2.Item("AccountRegister.Category")
                                Case "Split Transaction"
                                    dblRowCreditAmount += tmpDataRow2.Item("Amount")
                                Case Else
                                    dblRowCreditAmount += tmpDataRow2.Item("CreditAmount")
                            End Select
                            lngRowCreditCount += 1
                        ' A transfer is compared with the account GUID shown on the main window:
                        ' as the source account it adds CreditAmount to deposits, as the paying
                        ' account it adds the same CreditAmount to payments.
                        Case "Transfer"
                            Select Case mdiMain.lblCurrentAcctGUID.Text
                                Case tmpDataRow2.Item("AcctGUID")
                                    dblRowCreditAmount += tmpDataRow2.Item("CreditAmount")
                                    lngRowCreditCount += 1
                                Case tmpDataRow2.Item("PaymentAcctGUID")
                                    dblRowDebitAmount += tmpDataRow2.Item("CreditAmount")
                                    lngRowDebitCount += 1
                            End Select
                    End Select
                Next
                ' Only groups with a positive sum get a grid row, so a name whose rows all total
                ' zero shows in neither grid. The average is total over count; three payments
                ' summing to 150 show $50.00.
                If dblRowCreditAmount > 0 Then
                    grdSpendingDeposits.Rows.Add(tmpDataRow("Category"), FormatCurrency(dblRowCreditAmount / lngRowCreditCount, 2), FormatCurrency(dblRowCreditAmount, 2), lngRowCreditCount)
                    dblTotalCreditAmount = dblTotalCreditAmount + dblRowCreditAmount
                End If
                If dblRowDebitAmount > 0 Then
                    grdSpendingPayments.Rows.Add(tmpDataRow("Category"), FormatCurrency(dblRowDebitAmount / lngRowDebitCount, 2), FormatCurrency(dblRowDebitAmount, 2), lngRowDebitCount)
                    dblTotalDebitAmount = dblTotalDebitAmount + dblRowDebitAmount
                End If
            Next
        ElseIf rdoBudgetDescription.Checked = True Then
            ' In description mode the same Deposit and Payment rows are loaded as in category
            ' mode; only the grouping differs.
            tmpRelatedDataTable = fcnBuildDataTable("SELECT * FROM BudgetDetail where (AccountRegister.TransDate >= #" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "# and AccountRegister.TransDate <= #" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "#) and (TransType='Deposit' or TransType='Payment')")
            grdSpendingPayments.Columns("colPaymentDescription").HeaderText = "Description"
            grdSpendingDeposits.Columns("colDepositDescription").HeaderText = "Description"

            ' Register descriptions come from non-split rows, split-entry descriptions from split
            ' rows, so each row contributes the description it is actually recorded under.
            tmpCategoryDT = fcnBuildDataTable("Select Distinct AccountRegister.Description FROM BudgetDetail where AccountRegister.Category<>'Split Transaction' and (AccountRegister.TransDate >= #" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "# and AccountRegister.TransDate <= #" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "#)")
            tmpSplitCategoryDT = fcnBuildDataTable("Select Distinct SplitEntry.Description FROM BudgetDetail where AccountRegister.Category='Split Transaction' and (AccountRegister.TransDate >= #" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "# and AccountRegister.TransDate <= #" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy HH:mm:ss") & "#)")
            Dim blnDupe As Boolean
            ' Split descriptions not already in the register list are copied in with ImportRow,
            ' giving one merged list of unique descriptions.
            For Each tmpDataRow In tmpSplitCategoryDT.Rows
                blnDupe = False
                For Each tmpDataRow2 In tmpCategoryDT.Rows
                    If tmpDataRow("Description") = tmpDataRow2("Description") Then
                        blnDupe = True
                        Exit For
                    End If
                Next
                If blnDupe = False Then
                    tmpCategoryDT.ImportRow(tmpDataRow)
                End If
            Next
            ' Commits the imported rows so the merged table is treated as unchanged before it is
            ' looped over.
            tmpCategoryDT.AcceptChanges()


            For Each tmpDataRow In tmpCategoryDT.Rows
                dblRowDebitAmount = 0
                dblRowCreditAmount = 0
                lngRowDebitCount = 0
                lngRowCreditCount = 0
                ' Single quotes are doubled so the description can sit inside a quoted Select
                ' filter literal; the row keeps its own text for the checks below.
                Dim strDescriptionFilter As String = Replace(tmpDataRow.Item("Description"), "'", "''")
                ' The filter matches on either description column, so a split row whose register
                ' description matches the group may be returned even if its split description does
                ' not; the checks below compare the relevant column again so such a row is counted
                ' only under its own description.
                For Each tmpDataRow2 In tmpRelatedDataTable.Select(" (AccountRegister.Description = '" & strDescriptionFilter & "' or SplitEntry.Description = '" & strDescriptionFilter & "')")
                    Select Case tmpDataRow2.Item("TransType")
                        Case "Payment"
                            Select Case tmpDataRow2.Item("AccountRegister.Category").ToString
                                Case "Split Transaction"
                                    ' For example, a split row with register text Market and split
                                    ' text Groceries comes back when grouping Market, but this
                                    ' test fails, so it is counted only when Groceries is grouped.
                                    If tmpDataRow2.Item("SplitEntry.Description").ToString = tmpDataRow.Item("Description").ToString Then
                                        dblRowDebitAmount += tmpDataRow2.Item("Amount")
                                        lngRowDebitCount += 1
                                    End If
                                Case Else
                                    If tmpDataRow2.Item("AccountRegister.Description").ToString = tmpDataRow.Item("Description").ToString Then
                                        dblRowDebitAmount += tmpDataRow2.Item("DebitAmount")
                                        lngRowDebitCount += 1
                                    End If
                            End Select
                        ' Deposit and Transfer rows are both summed on the deposit side in this
                        ' mode, split rows from Amount and plain rows from CreditAmount.
                        Case "Deposit", "Transfer"
                            Select Case tmpDataRow2.Item("AccountRegister.Category").ToString
                                Case "Split Transaction"
                                    If tmpDataRow2.Item("SplitEntry.Description").ToString = tmpDataRow.Item("Description").ToString Then
                                        dblRowCreditAmount += tmpDataRow2.Item("Amount")
                                        lngRowCreditCount += 1
                                    End If
                                Case Else
                                    If tmpDataRow2.Item("AccountRegister.Description").ToString = tmpDataRow.Item("Description").ToString Then
                                        dblRowCreditAmount += tmpDataRow2.Item("CreditAmount")
                                        lngRowCreditCount += 1
                                    End If
                            End Select
                    End Select
                Next
                If dblRowCreditAmount > 0 Then
                    grdSpendingDeposits.Rows.Add(tmpDataRow("Description"), FormatCurrency(dblRowCreditAmount / lngRowCreditCount, 2), FormatCurrency(dblRowCreditAmount, 2), lngRowCreditCount)
                    dblTotalCreditAmount = dblTotalCreditAmount + dblRowCreditAmount
                End If
                If dblRowDebitAmount > 0 Then
                    ' The payment row is added empty and then filled cell by cell by column name,
                    ' with the same four values the deposit side passes positionally.
                    grdSpendingPayments.Rows.Add()
                    grdSpendingPayments.Rows(grdSpendingPayments.RowCount - 1).Cells("colPaymentDescription").Value = tmpDataRow("Description")
                    grdSpendingPayments.Rows(grdSpendingPayments.RowCount - 1).Cells("colPaymentAverage").Value = FormatCurrency(dblRowDebitAmount / lngRowDebitCount, 2)
                    grdSpendingPayments.Rows(grdSpendingPayments.RowCount - 1).Cells("colPaymentTotal").Value = FormatCurrency(dblRowDebitAmount, 2)
                    grdSpendingPayments.Rows(grdSpendingPayments.RowCount - 1).Cells("colPaymentNumber").Value = lngRowDebitCount
                    dblTotalDebitAmount = dblTotalDebitAmount + dblRowDebitAmount
                End If
            Next
        End If
        ' Only the payments grid is sorted here, ascending by name; the sort goes through the
        ' SortCompare handler below.
        grdSpendingPayments.Sort(grdSpendingPayments.Columns("colPaymentDescription"), System.ComponentModel.ListSortDirection.Ascending)
        ' A total that is zero or less is shown as $0.00.
        If dblTotalCreditAmount > 0 Then
            lblBudgetDepositTotals.Text = FormatCurrency(dblTotalCreditAmount, 2)
        Else
            lblBudgetDepositTotals.Text = "$0.00"
        End If
        If dblTotalDebitAmount > 0 Then
            lblBudgetPaymentTotals.Text = FormatCurrency(dblTotalDebitAmount, 2)
        Else
            lblBudgetPaymentTotals.Text = "$0.00"
        End If
        ' The difference is worked out by parsing the two label texts back into numbers, so it
        ' depends on both labels being set just above; deposits $1,200.00 and payments $950.00
        ' give $250.00.
        lblBudgetDifference.Text = FormatCurrency(FormatNumber(lblBudgetDepositTotals.Text, 2) - FormatNumber(lblBudgetPaymentTotals.Text, 2), 2)

        Dim lngCounter As Integer
        ' Each row's share is its formatted total divided by the label total, times 100, rounded
        ' to a whole number: $150 of $600 shows 25%. An empty grid skips the loop, so a zero total
        ' is never used as a divisor.
        For lngCounter = 0 To grdSpendingPayments.RowCount - 1
            grdSpendingPayments.Rows(lngCounter).Cells("colPaymentPercent").Value = FormatNumber(((grdSpendingPayments.Rows(lngCounter).Cells("colPaymentTotal").Value) / (FormatNumber(lblBudgetPaymentTotals.Text, 2))) * 100, 0) & "%"
        Next lngCounter

        For lngCounter = 0 To grdSpendingDeposits.RowCount - 1
            grdSpendingDeposits.Rows(lngCounter).Cells("colDepositPercent").Value = FormatNumber(((grdSpendingDeposits.Rows(lngCounter).Cells("colDepositTotal").Value) / (FormatNumber(lblBudgetDepositTotals.Text, 2))) * 100, 0) & "%"
        Next lngCounter
        ' Selection is cleared on both grids so no row starts out highlighted.
        grdSpendingDeposits.ClearSelection()
        grdSpendingPayments.ClearSelection()
    End Sub
    ''' <summary>
    ''' With Handled set, the grid uses SortResult: names compare as text, money and count columns
    ''' by converting their formatted text to Decimal, and percent cells after the trailing % is cut
    ''' off, so 9% sorts below 25%.
    ''' </summary>
    Private Sub grdBudgetPayments_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles grdSpendingPayments.SortCompare
        Select Case e.Column.Name
            Case "colPaymentDescription"
                e.SortResult = String.Compare(e.CellValue1, e.CellValue2)
            Case "colPaymentTotal", "colPaymentAverage", "colPaymentNumber"
                e.SortResult = Decimal.Compare(CDec(e.CellValue1), CDec(e.CellValue2))
            Case "colPaymentPercent"
                e.SortResult = Decimal.Compare(CDec(e.CellValue1.ToString.Substring(0, e.CellValue1.ToString.Length - 1)), CDec(e.CellValue2.ToString.Substring(0, e.CellValue2.ToString.Length - 1)))
        End Select
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Opens the detail view for a payment group when its name cell is clicked; header clicks (row
    ''' -1) and clicks in other columns do nothing.
    ''' </summary>
    Private Sub grdSpendingPayments_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSpendingPayments.CellContentClick
        Dim tmpTransactions As New DataTable("Detail")
        Dim tmpCategoryDetail As New DataTable("Detail")

        If e.RowIndex = -1 Then Exit Sub
        If grdSpendingPayments.Columns.Item(e.ColumnIndex).HeaderText = "Description" Or grdSpendingPayments.Columns.Item(e.ColumnIndex).HeaderText = "Category" Then
            Dim tmpDescription As String
            Dim strQueryString As String
            Dim strType As String = grdSpendingPayments.Columns.Item(e.ColumnIndex).HeaderText

            ' The shown name, with single quotes doubled, is embedded as a string literal in the
            ' query below.
            tmpDescription = Replace(grdSpendingPayments.Rows(e.RowIndex).Cells("colPaymentDescription").Value, "'", "''")

            Select Case strType
                Case "Category"
                    ' Payments whose register or split category equals the name, between the two
                    ' dates by day only, ordered by date then description.
                    strQueryString = "Select * from BudgetDetail where TransType='Payment' and (AccountRegister.Category='" & tmpDescription & "' or SplitEntry.Category='" & tmpDescription & "') and (TransDate >=#" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy") & "# and TransDate <=#" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy") & "#) Order by TransDate,AccountRegister.Description"
                    tmpTransactions = fcnBuildDataTable(strQueryString)
                Case "Description"
                    ' Description lookups need two queries, one for split rows matched on split
                    ' description and one for plain rows matched on register description; Merge
                    ' then adds the split rows into the plain result.
                    strQueryString = "Select * from BudgetDetail where TransType='Payment' and SplitEntry.Description='" & tmpDescription & "' and AccountRegister.Category='Split Transaction' and (TransDate >=#" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy") & "# and TransDate <=#" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy") & "#) Order by TransDate,AccountRegister.Description"
                    tmpCategoryDetail = fcnBuildDataTable(strQueryString)

                    strQueryString = "Select * from BudgetDetail where TransType='Payment' and AccountRegister.Description='" & tmpDescription & "' and AccountRegister.Category<>'Split Transaction' and (TransDate >=#" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy") & "# and TransDate <=#" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy") & "#) Order by TransDate,AccountRegister.Description"
                    tmpTransactions = fcnBuildDataTable(strQueryString)
                    tmpTransactions.Merge(tmpCategoryDetail)
            End Select
            ' The detail view opens only when at least one transaction was found, and gets the
            ' table and its title.
            If tmpTransactions.Rows.Count > 0 Then
                Call subGetBudgetDetailInfo(tmpTransactions, "Spending Detail")
            End If
            ' The table is disposed once the detail call returns.
            tmpTransactions.Dispose()
            tmpTransactions = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Deposit counterpart of the payment click handler, searching TransType Deposit with the same
    ''' day-only date range and ordering.
    ''' </summary>
    Private Sub grdSpendingDeposits_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSpendingDeposits.CellContentClick
        Dim tmpTransactions As New DataTable

        If e.RowIndex = -1 Then Exit Sub
        If grdSpendingDeposits.Columns.Item(e.ColumnIndex).HeaderText = "Description" Or grdSpendingDeposits.Columns.Item(e.ColumnIndex).HeaderText = "Category" Then
            Dim tmpDescription As String
            Dim strQueryString As String
            Dim strType As String = grdSpendingDeposits.Columns.Item(e.ColumnIndex).HeaderText

            tmpDescription = Replace(grdSpendingDeposits.Rows(e.RowIndex).Cells("colDepositDescription").Value, "'", "''")

            Select Case strType
                Case "Category"
                    strQueryString = "Select * from BudgetDetail where TransType='Deposit' and (AccountRegister.Category='" & tmpDescription & "' or SplitEntry.Category='" & tmpDescription & "') and (TransDate >=#" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy") & "# and TransDate <=#" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy") & "#) Order by TransDate,AccountRegister.Description"
                    tmpTransactions = fcnBuildDataTable(strQueryString)
                Case "Description"
                    ' Unlike the payment side, one query joins both description cases with OR:
                    ' plain rows by register description, split rows by split description.
                    strQueryString = "Select * from BudgetDetail where TransType='Deposit' and ((AccountRegister.Description='" & tmpDescription & "' and AccountRegister.Category<>'Split Transaction') or (SplitEntry.Description='" & tmpDescription & "' and AccountRegister.Category='Split Transaction')) and (TransDate >=#" & Format(datepickBudgetStartDate.Value, "MM\/dd\/yyyy") & "# and TransDate <=#" & Format(datepickBudgetEndDate.Value, "MM\/dd\/yyyy") & "#) Order by TransDate,AccountRegister.Description"
                    tmpTransactions = fcnBuildDataTable(strQueryString)
            End Select
            If tmpTransactions.Rows.Count > 0 Then
                Call subGetBudgetDetailInfo(tmpTransactions, "Spending Detail")
            End If
            tmpTransactions.Dispose()
            tmpTransactions = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sorts the deposits grid with the same rules as the payments grid: text for names, Decimal
    ''' for the money and count columns, and the number before the % sign for percentages.
    ''' </summary>
    Private Sub grdSpendingDeposits_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles grdSpendingDeposits.SortCompare
        Select Case e.Column.Name
            Case "colDepositDescription"
                e.SortResult = String.Compare(e.CellValue1, e.CellValue2)
            Case "colDepositTotal", "colDepositAverage", "colDepositNumber"
                e.SortResult = Decimal.Compare(CDec(e.CellValue1), CDec(e.CellValue2))
            Case "colDepositPercent"
                e.SortResult = Decimal.Compare(CDec(e.CellValue1.ToString.Substring(0, e.CellValue1.ToString.Length - 1)), CDec(e.CellValue2.ToString.Substring(0, e.CellValue2.ToString.Length - 1)))
        End Select
        e.Handled = True
    End Sub
End Class
