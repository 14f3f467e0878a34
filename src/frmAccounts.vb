''' <summary>
''' Shows all accounts in one grid, grouped into a Favorites section, one section per account type
''' for the other open accounts, and a Closed section. subGetAccountSummaryData rebuilds the grid:
''' it adds each section's header row, adds the account rows through subPopulateSummaryTable, and
''' adds a "Total:" row. It then fills each account's balances through subUpdateAccountSummary,
''' fills the Total rows through subUpdateSummaryTotals, and rebinds the current-account combo on
''' mdiMain. The click handler dispatches on column header text to switch accounts, edit an account
''' in frmManageAccount, or delete a closed account. Queries go through fcnBuildDataTable into the
''' shared datatbl variable, which each method disposes and sets to Nothing once read.
''' </summary>
Public Class frmAccounts


    Private Sub grdSummary_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSummary.CellContentClick

        ' A RowIndex of -1 is the column header row, which has no account behind it.
        If e.RowIndex = -1 Then Exit Sub

        ' The wait cursor set here is reset only at the end of the handler, after any dialog
        ' opened below has closed.
        Cursor.Current = Cursors.WaitCursor

        ' The branch is chosen by the visible header text, not by the column name, so renaming a
        ' header changes which branch runs.
        Select Case grdSummary.Columns(e.ColumnIndex).HeaderText
            'Account column selected
            Case Is = "Account"
                ' Section header rows and Total rows carry no GUID. Closed accounts get a plain
                ' text name cell instead of a link cell. The two checks together limit switching
                ' to active account rows.
                If Not grdSummary.Rows(e.RowIndex).Cells("colGUID").Value = Nothing And grdSummary.Rows(e.RowIndex).Cells("colAcctName").GetType().Name = "DataGridViewLinkCell" Then
                    ' The match is by display name, against the text of the current-account combo
                    ' on mdiMain.
                    If grdSummary.Rows(e.RowIndex).Cells("colAcctName").Value.ToString = mdiMain.cmbCurrentAccount.Text Then
                        'Account is already the current one, so just activate the register form
                        frmCheckRegister.Activate()
                    Else
                        'Change current account based on account name and run the private event
                        mdiMain.cmbCurrentAccount.Text = grdSummary.Rows(e.RowIndex).Cells("colAcctName").Value.ToString
                    End If
                End If
                'Edit column selected
            Case Is = "Edit Account"
                ' The type list is refilled before cmbAcctType.Text is set below, so the stored
                ' type can match one of its items.
                frmManageAccount.cmbAcctType.Items.Clear()
                frmManageAccount.cmbAcctType.Items.AddRange(arrAcctTypes)
                frmManageAccount.btnUpdateAccount.Text = "&Update Account"
                frmManageAccount.Text = "Manage Account"
                ' Cells(0) is used as the account key here, while the other branches read colGUID
                ' by name. The two agree only while colGUID is the grid's first column.
                datatbl = fcnBuildDataTable("Select * from Accounts where GUID=" & grdSummary.Rows(e.RowIndex).Cells(0).Value.ToString)
                If datatbl.Rows.Count > 0 Then
                    frmManageAccount.cmbAcctType.Text = datatbl.Rows(0).Item("AcctType").ToString
                    frmManageAccount.txtAcctName.Text = datatbl.Rows(0).Item("AcctName").ToString
                    frmManageAccount.txtAcctNumber.Text = datatbl.Rows(0).Item("AcctNumber").ToString
                    ' The beginning balance is shown as currency text with two decimals, e.g. 1500
                    ' becomes a value such as $1,500.00 in the current culture.
                    frmManageAccount.txtBeginningBalance.Text = FormatCurrency(datatbl.Rows(0).Item("BeginningBalance").ToString, 2)
                    frmManageAccount.txtGUID.Text = datatbl.Rows(0).Item("GUID").ToString
                    frmManageAccount.txtURL.Text = datatbl.Rows(0).Item("Website").ToString
                    frmManageAccount.txtInstitution.Text = datatbl.Rows(0).Item("BankName").ToString
                    ' Only these two account types load a next check number into the dialog.
                    Select Case datatbl.Rows(0).Item("AcctType").ToString
                        Case "Checking", "Money Market"
                            frmManageAccount.txtNextCheckNumber.Text = datatbl.Rows(0).Item("NextCheckNumber").ToString
                    End Select
                    frmManageAccount.chkClosed.Checked = CBool(datatbl.Rows(0).Item("AcctClosed"))
                    frmManageAccount.chkFavorites.Checked = CBool(datatbl.Rows(0).Item("Favorite"))
                    frmManageAccount.chkInBudget.Checked = CBool(datatbl.Rows(0).Item("InBudget"))
                    frmManageAccount.chkInTaxes.Checked = CBool(datatbl.Rows(0).Item("InTaxes"))
                End If
                datatbl.Dispose()
                datatbl = Nothing
                ' ShowDialog blocks until the account dialog closes, so the cursor reset below
                ' waits for it.
                frmManageAccount.ShowDialog()

                'Delete column selected
            Case Is = "Reconciled Balance"
                ' Only closed-account rows have "Delete Account" in this column, placed there by
                ' subPopulateSummaryTable; on other rows this column holds a balance.
                If grdSummary.Rows(e.RowIndex).Cells("colRecBalance").Value.ToString = "Delete Account" Then
                    If MsgBox("Are you sure you want to delete the account " & grdSummary.Rows(e.RowIndex).Cells("colAcctName").Value & "?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Delete Account") = MsgBoxResult.Yes Then
                        ' The GUID cell holds text, so it is converted with CLng before the delete
                        ' call.
                        subDeleteAccount(CLng(grdSummary.Rows(e.RowIndex).Cells("colGUID").Value), CStr(grdSummary.Rows(e.RowIndex).Cells("colAcctName").Value))
                        ' After a delete, the whole summary is rebuilt so the removed account's
                        ' row disappears.
                        modSyreTec.subGetAccountSummaryData()
                    End If
                End If
        End Select
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch in a fixed order: favorites, then one section per type of the
    ''' remaining open accounts, then balances and totals, then closed accounts. Closed rows are
    ''' added after the balance and total passes, so they get no balance and no Total row. Their
    ''' Reconciled Balance cell keeps the "Delete Account" link.
    ''' </summary>
    Public Sub subGetAccountSummaryData()

        Dim dblRunningTotal As Double = 0
        Dim dblRecTotal As Double = 0
        Dim row As DataRow
        Dim cellTemplate As New DataGridViewTextBoxCell
        Dim lngTotalRow As Long
        Dim strCurrentType As String = ""

        ' Clearing first means every call starts from an empty grid; rows are never updated in
        ' place here.
        grdSummary.Rows.Clear()
        ' Any exception is written to the error log with this label, and the remaining steps are
        ' skipped, so the grid stays partly built.
        Try
            'Favorites
            datatbl = fcnBuildDataTable("Select [GUID],[AcctName],[BeginningBalance],[AcctType],[Website] from Accounts Where Favorite=True and AcctClosed=False Order By AcctType")
            ' Favorites are open accounts flagged Favorite, sorted by type, and shown in a single
            ' section with one total.
            If datatbl.Rows.Count > 0 Then
                ' A header row has only its colType text and no GUID, so the balance pass and the
                ' click handlers pass it over.
                grdSummary.Rows.Add()   'the header row
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colType").Value = "Favorites"
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colType").Style.Font = New Font(grdSummary.Font, FontStyle.Bold)
                ' The header row's back color and selection colors equal the grid background, so
                ' selecting it shows no highlight.
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = grdSummary.BackgroundColor
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = grdSummary.BackgroundColor
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
                ' False makes each account name a link cell that can be clicked to switch
                ' accounts.
                subPopulateSummaryTable(datatbl, False)
                'Insert the total row
                grdSummary.Rows.Add() 'insert total row
                ' The name cell is swapped for a fresh text cell so "Total:" is not a link.
                ' subUpdateSummaryTotals finds total rows by this exact text.
                subReplaceCell(grdSummary.Rows(grdSummary.Rows.Count - 1), "colAcctName", cellTemplate.Clone)
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colAcctName").Value = "Total:"
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colAcctName").Style.Font = New Font(grdSummary.Font, FontStyle.Bold)
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colAcctName").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = Color.PaleTurquoise
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.PaleTurquoise
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
            End If
            ' The favorites table is disposed whether or not it returned rows.
            datatbl.Dispose()
            datatbl = Nothing


            'Non favorites
            datatbl = fcnBuildDataTable("Select distinct [AcctType] from Accounts Where Favorite=False and AcctClosed=False Order by AcctType")
            ' Each distinct type among non-favorite open accounts becomes its own section with its
            ' own header and Total row.
            If datatbl.Rows.Count > 0 Then
                For Each row In datatbl.Rows
                    ' Single quotes in the type are doubled so they stay inside the SQL string
                    ' literal, e.g. Owner's becomes Owner''s.
                    Dim dtAccts As DataTable = fcnBuildDataTable("Select [GUID],[AcctName],[BeginningBalance],[AcctType],[Website] from Accounts Where Favorite=False and AcctClosed=False and AcctType='" & Replace(row.Item("AcctType").ToString, "'", "''") & "'")
                    grdSummary.Rows.Add() 'insert header row
                    grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colType").Value = row.Item("AcctType")
                    lngTotalRow = grdSummary.Rows.Count
                    grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colType").Style.Font = New Font(grdSummary.Font, FontStyle.Bold)
                    grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = grdSummary.BackgroundColor
                    grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = grdSummary.BackgroundColor
                    grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
                    subPopulateSummaryTable(dtAccts, False)
                    'Insert the total row
                    grdSummary.Rows.Add() 'insert total row
                    subReplaceCell(grdSummary.Rows(grdSummary.Rows.Count - 1), "colAcctName", cellTemplate.Clone)
                    grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colAcctName").Value = "Total:"
                    grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colAcctName").Style.Font = New Font(grdSummary.Font, FontStyle.Bold)
                    grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colAcctName").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = Color.PaleTurquoise
                    grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.PaleTurquoise
                    grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
                Next
            End If
            datatbl.Dispose()
            datatbl = Nothing

            'Update all the totals and balances for the accounts
            For i As Integer = 0 To grdSummary.RowCount - 1
                ' Only account rows carry a GUID; header and Total rows are skipped here.
                If grdSummary.Rows(i).Cells("colGUID").Value <> Nothing Then
                    ' Each call searches the grid from the top for the row with this GUID, then
                    ' fills that row's balances.
                    subUpdateAccountSummary(CLng(grdSummary.Rows(i).Cells("colGUID").Value))
                End If
            Next
            ' Totals run before the Closed section exists, so closed accounts never count toward
            ' any total.
            subUpdateSummaryTotals()

            'Closed
            datatbl = fcnBuildDataTable("Select [GUID],[AcctName],[BeginningBalance],[AcctType],[Website] from Accounts Where AcctClosed=True")
            ' The Closed section takes every closed account, favorite or not, and adds no Total
            ' row.
            If datatbl.Rows.Count > 0 Then
                grdSummary.Rows.Add()   'the header row
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colType").Value = "Closed"
                lngTotalRow = grdSummary.Rows.Count - 1
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colType").Style.Font = New Font(grdSummary.Font, FontStyle.Bold)
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = grdSummary.BackgroundColor
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = grdSummary.BackgroundColor
                grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
                ' True gives closed accounts a plain name cell and a Delete Account link.
                subPopulateSummaryTable(datatbl, True)
            End If
            datatbl.Dispose()
            datatbl = Nothing

            ' The combo is rebound last, after the grid reflects the current set of accounts.
            subPopulateCurrentAcctCombo()
        Catch ex As Exception
            subWriteErrorLog("Get account summary data", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Both balances start from the account's BeginningBalance. Each register row for this account,
    ''' dated today or earlier, is then added or subtracted. Example: begin 100, a reconciled
    ''' deposit of 50 and an unreconciled payment of 30 give a balance of 120 and a reconciled
    ''' balance of 150.
    ''' </summary>
    Public Sub subUpdateAccountSummary(ByVal lngAccountGUID As Long)

        Dim mydt As DataTable
        Dim dblRunningTotal As Double = 0
        Dim dblRecTotal As Double = 0

        mydt = New DataTable()
        datatbl = fcnBuildDataTable("Select [BeginningBalance] from Accounts where GUID=" & lngAccountGUID)
        If datatbl.Rows.Count > 0 Then
            ' If no account row is found, both totals stay at 0.
            dblRunningTotal = FormatNumber(datatbl.Rows(0).Item("BeginningBalance").ToString, 2)
            dblRecTotal = FormatNumber(datatbl.Rows(0).Item("BeginningBalance").ToString, 2)
        End If
        datatbl.Dispose()
        datatbl = Nothing

        ' Only the first grid row with this GUID is updated; Exit For stops the search after it.
        For i As Integer = 0 To grdSummary.Rows.Count - 1
            If lngAccountGUID = grdSummary.Rows(i).Cells("colGUID").Value Then
                ' The register row matches when this account is either side of it, as AcctGUID or
                ' as PaymentAcctGUID. The escaped slashes keep the date literal in MM/dd/yyyy form
                ' whatever the culture's date separator. Transactions dated after today are left
                ' out.
                mydt = fcnBuildDataTable("Select * from AccountRegister where (AcctGUID=" & lngAccountGUID & " or PaymentAcctGUID=" & lngAccountGUID & ") and TransDate<= #" & Format(Now(), "MM\/dd\/yyyy") & "#")
                For j As Integer = 0 To mydt.Rows.Count - 1
                    'Update Running total
                    Select Case mydt.Rows(j).Item("TransType")
                        ' Voided payments change neither total. A payment counts toward the
                        ' reconciled total only when its Reconciled flag is set.
                        Case "Payment"
                            If mydt.Rows(j).Item("Void") = False Then
                                ' A digit count of -1 makes FormatNumber use the system's default
                                ' number of decimal places.
                                dblRunningTotal = dblRunningTotal - FormatNumber(mydt.Rows(j).Item("DebitAmount").ToString, -1)
                                If mydt.Rows(j).Item("Reconciled") = True Then
                                    dblRecTotal = dblRecTotal - FormatNumber(mydt.Rows(j).Item("DebitAmount").ToString, -1)
                                End If
                            End If
                        ' Deposits mirror payments but add CreditAmount instead of subtracting
                        ' DebitAmount.
                        Case "Deposit"
                            If mydt.Rows(j).Item("Void") = False Then
                                dblRunningTotal = dblRunningTotal + FormatNumber(mydt.Rows(j).Item("CreditAmount").ToString, -1)
                                If mydt.Rows(j).Item("Reconciled") = True Then
                                    dblRecTotal = dblRecTotal + FormatNumber(mydt.Rows(j).Item("CreditAmount").ToString, -1)
                                End If
                            End If
                        ' A transfer adds CreditAmount to the receiving account (AcctGUID) and
                        ' subtracts it from the paying account. For example, 200 moved from A to
                        ' B, with AcctGUID = B, gives B +200 and A -200. Each side's reconciled
                        ' total follows its own flag: Reconciled for the receiver,
                        ' PaymentReconciled for the payer.
                        Case "Transfer"
                            If mydt.Rows(j).Item("AcctGUID") = lngAccountGUID Then
                                dblRunningTotal = dblRunningTotal + FormatNumber(mydt.Rows(j).Item("CreditAmount").ToString, -1)
                                If mydt.Rows(j).Item("Reconciled") = True Then
                                    dblRecTotal = dblRecTotal + FormatNumber(mydt.Rows(j).Item("CreditAmount").ToString, -1)
                                End If
                            Else
                                dblRunningTotal = dblRunningTotal - FormatNumber(mydt.Rows(j).Item("CreditAmount").ToString, -1)
                                If mydt.Rows(j).Item("PaymentReconciled") = True Then
                                    dblRecTotal = dblRecTotal - FormatNumber(mydt.Rows(j).Item("CreditAmount").ToString, -1)
                                End If
                            End If
                    End Select


                Next
                mydt.Dispose()
                mydt = Nothing
                'Update the summary form
                grdSummary.Rows(i).Cells("colBalance").Value = FormatCurrency(dblRunningTotal, 2)
                If dblRunningTotal < 0 Then
                    grdSummary.Rows(i).Cells("colBalance").Style.ForeColor = Color.Red
                Else
                    grdSummary.Rows(i).Cells("colBalance").Style.ForeColor = Color.Black
                End If
                'format the reconciled balance depending on amount
                grdSummary.Rows(i).Cells("colRecBalance").Value = FormatCurrency(dblRecTotal, 2)
                If dblRecTotal < 0 Then
                    grdSummary.Rows(i).Cells("colRecBalance").Style.ForeColor = Color.Red
                    'Update the register form if it is being viewed
                    If CStr(lngAccountGUID) = mdiMain.lblCurrentAcctGUID.Text Then
                        mdiMain.lblRecBalance.Text = FormatCurrency(dblRecTotal, 2)
                        mdiMain.lblRecBalance.ForeColor = Color.Red
                    End If
                Else
                    grdSummary.Rows(i).Cells("colRecBalance").Style.ForeColor = Color.Black
                    'Update the register form if it is being viewed
                    If CStr(lngAccountGUID) = mdiMain.lblCurrentAcctGUID.Text Then
                        mdiMain.lblRecBalance.Text = FormatCurrency(dblRecTotal, 2)
                        mdiMain.lblRecBalance.ForeColor = Color.Black
                    End If
                End If

                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Appends one grid row per account in the table. Each row gets its GUID, type and website, a
    ''' name cell, and the Edit Account text. bClosed decides whether the name is a link and whether
    ''' the Reconciled Balance cell becomes a Delete Account link.
    ''' </summary>
    Public Sub subPopulateSummaryTable(ByRef mydatatable As DataTable, ByVal bClosed As Boolean)

        Dim mydt As New DataTable()
        Dim dblRunningTotal As Double = 0
        Dim dblRecTotal As Double = 0
        Dim cTextTemplate As New DataGridViewTextBoxCell
        ' TrackVisitedState False keeps clicked account links from changing to the visited color.
        Dim lCellTemplate As New DataGridViewLinkCell With {.TrackVisitedState = False}

        For j As Integer = 0 To mydatatable.Rows.Count - 1
            grdSummary.Rows.Add()
            ' The GUID is stored as text; callers convert it with CLng when they need a number.
            grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colGUID").Value = mydatatable.Rows(j).Item("GUID").ToString
            grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colType").Value = mydatatable.Rows(j).Item("AcctType").ToString
            grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colURL").Value = mydatatable.Rows(j).Item("Website").ToString
            If bClosed Then
                'Insert normal cell if account was closed and add delete account button
                subReplaceCell(grdSummary.Rows(grdSummary.Rows.Count - 1), "colAcctName", cTextTemplate.Clone)
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colAcctName").Value = mydatatable.Rows(j).Item("AcctName").ToString
            Else
                'Insert link cell if it is an active account
                subReplaceCell(grdSummary.Rows(grdSummary.Rows.Count - 1), "colAcctName", lCellTemplate.Clone)
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colAcctName").Value = mydatatable.Rows(j).Item("AcctName").ToString
            End If
            If bClosed Then
                'Insert delete account link cell if the account was closed
                Dim lCellDelete As New DataGridViewLinkCell
                lCellDelete.TrackVisitedState = False
                subReplaceCell(grdSummary.Rows(grdSummary.Rows.Count - 1), "colRecBalance", lCellDelete)
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colRecBalance").Value = "Delete Account"
                grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colRecBalance").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
            ' Every account row gets the Edit Account text; header and Total rows never do.
            grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colEdit").Value = "Edit Account"
            grdSummary.Rows(grdSummary.Rows.Count - 1).Cells("colEdit").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            grdSummary.Rows(grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = grdSummary.BackgroundColor
        Next

    End Sub

    ''' <summary>
    ''' Walks the grid once from top to bottom, summing balances of the rows since the last "Total:"
    ''' row. It writes the sums into the next "Total:" row, then resets them. Header rows have empty
    ''' balance cells, so they add nothing.
    ''' </summary>
    Public Sub subUpdateSummaryTotals()

        Dim dblRunningTotal As Double = 0
        Dim dblRecTotal As Double = 0

        ' Row 0 is skipped; the first row any grid build adds is a section header.
        For i As Integer = 1 To grdSummary.RowCount - 1
            If grdSummary.Rows.Item(i).Cells("colAcctName").Value <> "Total:" Then
                If grdSummary.Rows.Item(i).Cells("colBalance").Value <> Nothing Then
                    ' The currency text written by subUpdateAccountSummary is parsed back into a
                    ' number to be summed.
                    dblRunningTotal = dblRunningTotal + FormatNumber(grdSummary.Rows.Item(i).Cells("colBalance").Value, 2)
                End If
                ' Rows whose Reconciled Balance cell holds "Delete Account" are kept out of the
                ' reconciled sum.
                If grdSummary.Rows.Item(i).Cells("colRecBalance").Value <> Nothing And grdSummary.Rows.Item(i).Cells("colRecBalance").Value <> "Delete Account" Then
                    dblRecTotal = dblRecTotal + FormatNumber(grdSummary.Rows.Item(i).Cells("colRecBalance").Value, 2)
                End If
            Else
                ' Totals are stored as plain numbers, not as currency text like the account rows.
                grdSummary.Rows.Item(i).Cells("colBalance").Value = dblRunningTotal
                grdSummary.Rows.Item(i).Cells("colRecBalance").Value = dblRecTotal
                'color total red if less than 0
                If dblRunningTotal < 0 Then
                    grdSummary.Rows.Item(i).Cells("colBalance").Style.ForeColor = Color.Red
                Else
                    grdSummary.Rows.Item(i).Cells("colBalance").Style.ForeColor = Color.Black
                End If

                If dblRecTotal < 0 Then
                    grdSummary.Rows.Item(i).Cells("colRecBalance").Style.ForeColor = Color.Red
                Else
                    grdSummary.Rows.Item(i).Cells("colRecBalance").Style.ForeColor = Color.Black
                End If
                ' Resetting here lets the next section's total start from zero.
                dblRunningTotal = 0
                dblRecTotal = 0
            End If
        Next

    End Sub

    Public Sub subPopulateCurrentAcctCombo()

        Dim dtCurrentAccts As DataTable
        ' A value of -1 means there is no earlier selection to restore.
        Dim currentIndex As Integer = -1

        ' bActionEnabled stays False for the whole rebind and is set back to True only at the end.
        ' Changing the DataSource and SelectedIndex in between can raise the combo's selection
        ' events.
        bActionEnabled = False
        'Account Combo
        dtCurrentAccts = fcnBuildDataTable("Select GUID,AcctName from Accounts Order by AcctName")
        ' The previous selection is restored by its GUID, at that account's position in the new list.
        If mdiMain.cmbCurrentAccount.Text <> Nothing Then currentIndex = dtCurrentAccts.Rows.IndexOf(dtCurrentAccts.Select("GUID=" & mdiMain.cmbCurrentAccount.SelectedValue).FirstOrDefault)
        ' The earlier selection's position has already been looked up by GUID, using the old
        ' binding's SelectedValue, before the new DataSource replaces it. FirstOrDefault gives
        ' Nothing when the GUID is gone, and IndexOf then returns -1.
        mdiMain.cmbCurrentAccount.DataSource = dtCurrentAccts
        mdiMain.cmbCurrentAccount.DisplayMember = "AcctName"
        mdiMain.cmbCurrentAccount.ValueMember = "GUID"
        ' Pending window messages are processed so the new binding is in place before the index is
        ' restored.
        Application.DoEvents()

        ' If that account is no longer listed, the selection and the current GUID label are cleared.
        If currentIndex <> -1 And currentIndex <= mdiMain.cmbCurrentAccount.Items.Count - 1 Then
            ' The index check also guards against a list that has become shorter than the saved
            ' position.
            mdiMain.cmbCurrentAccount.SelectedIndex = currentIndex
        Else
            mdiMain.cmbCurrentAccount.SelectedItem = Nothing
            mdiMain.lblCurrentAcctGUID.Text = Nothing
        End If

        bActionEnabled = True

    End Sub

    ''' <summary>
    ''' The status bar hint appears only over active account links. Closed accounts' plain name
    ''' cells and empty cells clear it instead.
    ''' </summary>
    Private Sub grdSummary_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSummary.CellMouseEnter

        If e.RowIndex = -1 Then Exit Sub

        Select Case grdSummary.Columns(e.ColumnIndex).HeaderText
            'Account column selected
            Case Is = "Account"
                If grdSummary.Rows(e.RowIndex).Cells(e.ColumnIndex).GetType().Name = "DataGridViewLinkCell" And Not grdSummary.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Nothing Then
                    mdiMain.stsStatusMessage.Text = "Select to load Account data"
                Else
                    mdiMain.stsStatusMessage.Text = Nothing
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Leaving any cell clears the hint, so it never stays behind after the mouse moves off.
    ''' </summary>
    Private Sub grdSummary_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSummary.CellMouseLeave

        mdiMain.stsStatusMessage.Text = Nothing

    End Sub

    ''' <summary>
    ''' Each time the form gains focus, print options on mdiMain are turned off and the account
    ''' summary link is marked as the current view.
    ''' </summary>
    Private Sub frmAccounts_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        mdiMain.subEnableDisablePrintOptions(False)
        mdiMain.subSetLinkBorders(mdiMain.lnklblAccountSummary)

    End Sub

    ''' <summary>
    ''' The form takes its icon from mdiMain and points its help provider at the shared help file.
    ''' </summary>
    Private Sub frmAccounts_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = mdiMain.Icon
        Me.HelpProvider1.HelpNamespace = strHelpNamespace

    End Sub
End Class
