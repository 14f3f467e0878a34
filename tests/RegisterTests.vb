''' <summary>
''' Drives the check register of a two-account setup through its forms and checks the grid text,
''' balance labels, summary grid, chart points and stored rows after each step. Each test starts
''' with Main (opening 100, with a type and first check number chosen per test) and Other (Savings,
''' opening 50), and has Main chosen. Reload switches to Other and back so the register is rebuilt
''' from the database; tests use it to show that a change was stored and not just displayed. Summary
''' reads the balance text the accounts summary grid shows for a named account. A confirmation
''' answer is always queued before the click that raises the dialog.
''' </summary>
Public Class RegisterTests
    Private Sub StartWithAccounts(ByVal strType As String, Optional ByVal strNextCheck As String = "")
        FirstStart()
        CreateAccount("Main", strType, "100", strNextCheck)
        CreateAccount("Other", "Savings", "50")
        ChooseAccount("Main")
    End Sub

    ''' <summary>Chooses another account and this one again, which reloads it.</summary>
    Private Sub Reload()
        ChooseAccount("Other")
        ChooseAccount("Main")
    End Sub

    ''' <summary>
    ''' The row is found by account name, so this works whatever order the summary lists accounts
    ''' in.
    ''' </summary>
    Private Function Summary(ByVal strAccount As String) As String
        Dim grdSummary As DataGridView = Forms.frmAccounts.grdSummary
        Return CStr(grdSummary.Rows(RowIndex(grdSummary, "colAcctName", strAccount)).Cells("colBalance").Value)
    End Function

    <Fact>
    Public Sub ChoosingAnAccountLoadsItsRegisterAndSixMonthChart()
        Run(Sub()
                StartWithAccounts("Checking")
                AddPayment("Rent", "40", dateWhen:=DateAdd(DateInterval.Month, -1, Today))
                AddDeposit("Pay", "60")
                AddPayment("Food", "15")
                Reload()
                Assert.Contains(Forms.frmCheckRegister, Forms.mdiMain.MdiChildren)
                ' Each row reads description, payment, deposit and balance, and an empty column
                ' leaves a double space. The running balance is 100 − 40 = 60, then 60 + 60 = 120,
                ' then 120 − 15 = 105.
                Assert.Equal("Rent $40.00  $60.00|Pay  $60.00 $120.00|Food $15.00  $105.00", RegisterRows())
                Dim seriesSpending = Forms.mdiMain.chartSpending.Series("seriesSpending").Points
                Assert.Equal(MonthName(Today.Month, True), seriesSpending(5).AxisLabel)
                ' There are six monthly points ending with the current month. Rent falls in point
                ' 4 (last month) and Food in point 5; the deposit appears only in point 5.
                Assert.Equal({0, 0, 0, 0, 40, 15}, seriesSpending.Select(Function(pointEach) pointEach.YValues(0)))
                Assert.Equal({0, 0, 0, 0, 0, 60}, Forms.mdiMain.chartSpending.Series("seriesDeposit").Points.Select(Function(pointEach) pointEach.YValues(0)))
            End Sub)
    End Sub

    <Fact>
    Public Sub APaymentIsAddedEditedAndDeletedAndTheCheckNumberAdvances()
        Run(Sub()
                StartWithAccounts("Checking", "101")
                Assert.Equal("101", Forms.frmCheckRegister.txtCheckNumber.Text)
                AddPayment("Grocer", "25", "Check")
                Assert.Equal("Grocer $25.00  $75.00", RegisterRows())
                ' Entering a "Check" payment advances the next check number from 101 to 102.
                Assert.Equal("102", Forms.frmCheckRegister.txtCheckNumber.Text)
                ClickContent(Forms.frmCheckRegister.grdCheckRegister, "Description", 0)
                Assert.Equal("&Update", Forms.frmCheckRegister.btnPaymentAddUpdate.Text)
                ' Loading the row shows its own check number, 101, not the next one, and switches
                ' the button to update.
                Assert.Equal("101", Forms.frmCheckRegister.txtCheckNumber.Text)
                Forms.frmCheckRegister.txtPaymentAmount.Text = "30"
                Forms.frmCheckRegister.btnPaymentAddUpdate.PerformClick()
                ' The edited amount gives 100 − 30 = 70 in both the row and the balance label.
                Assert.Equal("Grocer $30.00  $70.00", RegisterRows())
                Assert.Equal("$70.00", Forms.mdiMain.lblCurrentBalance.Text)
                ClickContent(Forms.frmCheckRegister.grdCheckRegister, "Description", 0)
                AnswerMessage("Yes")
                Forms.frmCheckRegister.btnPaymentDelete.PerformClick()
                Assert.Equal("", RegisterRows())
                Assert.Equal("$100.00", Forms.mdiMain.lblCurrentBalance.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ADepositIsAddedEditedDeletedAndPrefilledFromAnEarlierOne()
        Run(Sub()
                StartWithAccounts("Savings")
                AddDeposit("Salary", "500")
                Assert.Equal("Salary  $500.00 $600.00", RegisterRows())
                ClickContent(Forms.frmCheckRegister.grdCheckRegister, "Description", 0)
                Forms.frmCheckRegister.txtDepositAmount.Text = "450"
                Forms.frmCheckRegister.btnDepositAddUpdate.PerformClick()
                Assert.Equal("Salary  $450.00 $550.00", RegisterRows())
                AddPayment("Cafe", "4")
                Reload()
                With Forms.frmCheckRegister
                    .cmbDepositDescription.SelectedIndex = .cmbDepositDescription.FindStringExact("Salary")
                    ' After the reload, choosing an earlier description fills in that entry's last
                    ' amount.
                    Assert.Equal("$450.00", .txtDepositAmount.Text)
                    .cmbPaymentDescription.SelectedIndex = .cmbPaymentDescription.FindStringExact("Cafe")
                    Assert.Equal("$4.00", .txtPaymentAmount.Text)
                End With
                ' Row 0 is Salary here, since deleting it leaves only Cafe at 100 − 4 = 96.
                ClickContent(Forms.frmCheckRegister.grdCheckRegister, "Description", 0)
                AnswerMessage("Yes")
                Forms.frmCheckRegister.btnDepositDelete.PerformClick()
                Assert.Equal("Cafe $4.00  $96.00", RegisterRows())
            End Sub)
    End Sub

    <Fact>
    Public Sub ATransferMovesBothBalancesWhenAddedUpdatedAndDeleted()
        Run(Sub()
                StartWithAccounts("Checking")
                With Forms.frmCheckRegister
                    .tabctrlTransactions.SelectedTab = .tabTransfer
                    .btnTransferNew.PerformClick()
                    .cmbTransferToFrom.Text = "Transfer To:"
                    .cmbTransferAccount.SelectedIndex = .cmbTransferAccount.FindStringExact("Other")
                    .txtTransferAmount.Text = "30"
                    .btnTransferAddUpdate.PerformClick()
                    Assert.Equal("Transfer to - Other $30.00  $70.00", RegisterRows())
                    ' A transfer of 30 to Other takes Main to 100 − 30 = 70 and Other to 50 + 30 =
                    ' 80.
                    Assert.Equal({"$70.00", "$80.00"}, {Summary("Main"), Summary("Other")})
                    ClickContent(.grdCheckRegister, "Description", 0)
                    Assert.Equal("&Update", .btnTransferAddUpdate.Text)
                    .txtTransferAmount.Text = "40"
                    .btnTransferAddUpdate.PerformClick()
                    Assert.Equal("Transfer to - Other $40.00  $60.00", RegisterRows())
                    Assert.Equal({"$60.00", "$90.00"}, {Summary("Main"), Summary("Other")})
                    ChooseAccount("Other")
                    ' Seen from Other, the same transfer is a 40 deposit from Main, giving 50 + 40
                    ' = 90.
                    Assert.Equal("Transfer from - Main  $40.00 $90.00", RegisterRows())
                    ClickContent(.grdCheckRegister, "Description", 0)
                    AnswerMessage("Yes")
                    .btnTransferDelete.PerformClick()
                    ' Deleting from Other's side undoes both accounts' sides.
                    Assert.Equal({"$100.00", "$50.00"}, {Summary("Main"), Summary("Other")})
                    .btnTransferNew.PerformClick()
                    .cmbTransferAccount.SelectedIndex = .cmbTransferAccount.FindStringExact("Main")
                    .txtTransferAmount.Text = "10"
                    .datepickTransfer.Value = DateAdd(DateInterval.Month, -2, Today)
                    .btnTransferAddUpdate.PerformClick()
                    ' This transfer is two months old, outside the register's default view, so the
                    ' grid shows nothing. Other's balance rises from 50 to 60, so the money came
                    ' in from Main.
                    Assert.Equal("", RegisterRows())
                    Assert.Equal("$60.00", Forms.mdiMain.lblCurrentBalance.Text)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub APaymentIsSplitIntoCategories()
        Run(Sub()
                StartWithAccounts("Checking")
                AddCategory("Food")
                AddCategory("Fuel")
                Open(Forms.frmCheckRegister)
                Forms.frmCheckRegister.cmbPaymentDescription.Text = "Store"
                SplitPayment("Food;Bread;12.50", "Fuel;Gas;30")
                ' The split total is 12.50 + 30 = 42.50, and the category reads as a split.
                Assert.Equal({"Split Transaction", "$42.50"}, {Forms.frmCheckRegister.cmbPaymentCategory.Text, Forms.frmCheckRegister.txtPaymentAmount.Text})
                ' The amount is left empty because the split already set it; the balance becomes
                ' 100 − 42.50 = 57.50.
                AddPayment("Store", "")
                Dim SplitLines = Function() String.Join("|", fcnBuildDataTable("Select Category,Description,Amount from SplitEntry Order by GUID").Rows.Cast(Of DataRow).Select(Function(rowEach) String.Join(" ", rowEach.ItemArray)))
                ' Amounts come back as stored numbers, so 12.50 joins as 12.5.
                Assert.Equal("Food Bread 12.5|Fuel Gas 30", SplitLines())
                Assert.Equal("Store $42.50  $57.50", RegisterRows())
                ClickContent(Forms.frmCheckRegister.grdCheckRegister, "Description", 0)
                Assert.True(Forms.frmCheckRegister.lblPaymentSplitTransaction.Visible)
                ' Reopened and saved unchanged, the split keeps its lines.
                SplitPayment()
                Forms.frmCheckRegister.btnPaymentAddUpdate.PerformClick()
                Assert.Equal("Food Bread 12.5|Fuel Gas 30", SplitLines())
            End Sub)
    End Sub

    <Fact>
    Public Sub ReconcileVoidAndATaxCategory()
        Run(Sub()
                StartWithAccounts("Checking", "7")
                AddCategory("Charity", bTaxItem:=True)
                Open(Forms.frmCheckRegister)
                With Forms.frmCheckRegister
                    .cmbPaymentCategory.SelectedIndex = .cmbPaymentCategory.FindStringExact("Charity")
                    ' Choosing a tax-item category ticks the tax box, and going back to
                    ' (Unspecified) clears it.
                    Assert.True(.chkPaymentTaxItem.Checked)
                    .cmbPaymentCategory.SelectedIndex = .cmbPaymentCategory.FindStringExact("(Unspecified)")
                    Assert.False(.chkPaymentTaxItem.Checked)
                    AddPayment("Gift", "20", "Check")
                    ClickCell(.grdCheckRegister, "Reconciled", 0)
                    Assert.Equal(True, fcnBuildDataTable("Select Reconciled from AccountRegister").Rows(0)(0))
                    ' The reconciled tick is stored in the database, and the reconciled balance
                    ' becomes 100 − 20 = 80.
                    Assert.Equal("$80.00", Forms.mdiMain.lblRecBalance.Text)
                    ClickContent(.grdCheckRegister, "Description", 0)
                    .chkPaymentVoid.Checked = True
                    .btnPaymentAddUpdate.PerformClick()
                    Assert.Equal("Gift $20.00  -- VOID --", RegisterRows())
                    ' A void row shows the VOID mark in place of a balance, and its 20 no longer
                    ' counts.
                    Assert.Equal("$100.00", Forms.mdiMain.lblCurrentBalance.Text)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub AReloadedRegisterIsInDateOrderWithItsReconciledRowsTicked()
        Run(Sub()
                StartWithAccounts("Checking")
                Forms.frmCheckRegister.cmbRegisterView.Text = "Full Account"
                AddPayment("Later", "10", dateWhen:=#12/14/2026#)
                AddPayment("Earlier", "5", dateWhen:=#12/5/2026#)
                ClickCell(Forms.frmCheckRegister.grdCheckRegister, "Reconciled", RowIndex(Forms.frmCheckRegister.grdCheckRegister, "Description", "Earlier"))
                Reload()
                ' The rows are entered later-first but reload in date order: 100 − 5 = 95, then 95
                ' − 10 = 85.
                Assert.Equal("Earlier $5.00  $95.00|Later $10.00  $85.00", RegisterRows())
                ' The tick made on Earlier comes back from the database after the reload.
                Assert.Equal({True, False}, Forms.frmCheckRegister.grdCheckRegister.Rows.Cast(Of DataGridViewRow).Select(Function(rowEach) rowEach.Cells("Reconciled").Value))
            End Sub)
    End Sub

    <Fact>
    Public Sub ARecurringDepositKeepsItsTaxItemWhenEntered()
        Run(Sub()
                StartWithAccounts("Savings")
                Open(Forms.frmRecurringTransactions)
                With Forms.frmRecurringTransactions
                    .rdoRecurringTransDeposit.Checked = True
                    .cmbRecurringTransDescription.Text = "Rent In"
                    .txtRecurringTransAmount.Text = "300"
                    .chkRecurringTransTaxItem.Checked = True
                    .btnRecurringTransAddUpdate.PerformClick()
                End With
                With Forms.frmCheckRegister
                    .tabctrlTransactions.SelectedTab = .tabDeposit
                    ' The deposit is entered from the recurring list, not typed in, and still
                    ' carries the tax item set on the recurring entry.
                    .cmbDepositRecurring.SelectedIndex = .cmbDepositRecurring.FindStringExact("Rent In")
                    .btnDepositAddUpdate.PerformClick()
                End With
                Assert.Equal(True, fcnBuildDataTable("Select TaxItem from AccountRegister where Description='Rent In'").Rows(0)(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub UnderADayFirstSettingTheViewStartsOnItsOwnDay()
        Run(Sub()
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-AU")
                Try
                    StartWithAccounts("Checking")
                    Forms.frmCheckRegister.cmbRegisterView.Text = "Full Account"
                    ' The view is switched to Full Account first so both payments show when
                    ' entered.
                    AddPayment("Old", "10", dateWhen:=#11/5/2026#)
                    AddPayment("New", "5", dateWhen:=#12/4/2026#)
                    With Forms.frmCheckRegister
                        .cmbRegisterView.Text = "Custom"
                        ' A VB date literal is always month-first, so the view starts on 3
                        ' December whatever the culture. Old, dated 5 November, is left out of the
                        ' rows but still counts in the balance: 100 − 10 − 5 = 85.
                        .datetimeRegisterView.Value = #12/3/2026#
                        .btnUpdateRegisterView.PerformClick()
                        Assert.Equal("New $5.00  $85.00", RegisterRows())
                    End With
                    Assert.Equal("$85.00", Forms.mdiMain.lblCurrentBalance.Text)
                Finally
                    ' The thread culture is set to en-US even if the test fails, so later tests on
                    ' this thread run under it.
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TheViewPeriodSearchAndDeleteAllChangeWhatTheRegisterShows()
        Run(Sub()
                StartWithAccounts("Checking")
                AddPayment("Old", "10", dateWhen:=DateAdd(DateInterval.Month, -2, Today))
                AddPayment("New", "5")
                ' In the 1 Month view a payment before the view is only in the balance brought forward.
                Assert.Equal("New $5.00  $85.00", RegisterRows())
                With Forms.frmCheckRegister
                    .cmbRegisterView.Text = "Full Account"
                    ' Full Account shows both rows: 100 − 10 = 90, then 90 − 5 = 85.
                    Assert.Equal("Old $10.00  $90.00|New $5.00  $85.00", RegisterRows())
                    .cmbRegisterView.Text = "1 Month"
                    Assert.Equal("New $5.00  $85.00", RegisterRows())
                    .cmbRegisterView.Text = "Custom"
                    Assert.True(.btnUpdateRegisterView.Enabled)
                    ' A custom start three months back again includes the two-month-old payment.
                    .datetimeRegisterView.Value = DateAdd(DateInterval.Month, -3, Today)
                    .btnUpdateRegisterView.PerformClick()
                    Assert.Equal("Old $10.00  $90.00|New $5.00  $85.00", RegisterRows())
                    .tabctrlTransactions.SelectedTab = .tabSearch
                    .cmbSearchDescription.Text = "Old"
                    .btnSearch.PerformClick()
                    ' Search results show no balance column, which leaves the trailing spaces.
                    Assert.Equal("Old $10.00  ", RegisterRows())
                    .chkClearSearch.Checked = False
                    Assert.Equal("Old $10.00  $90.00|New $5.00  $85.00", RegisterRows())
                    AnswerMessage("Yes")
                    ' The button is made visible so it can be clicked. Every register row goes,
                    ' and the balance returns to the opening 100.
                    .btnDeleteAll.Visible = True
                    .btnDeleteAll.PerformClick()
                    Assert.Equal("", RegisterRows())
                    Assert.Equal(0, fcnBuildDataTable("Select * from AccountRegister").Rows.Count)
                    Assert.Equal("$100.00", Forms.mdiMain.lblCurrentBalance.Text)
                End With
            End Sub)
    End Sub
End Class
