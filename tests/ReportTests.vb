''' <summary>
''' Spending, budget and taxes for a month holding a plain payment, a payment split across two
''' categories and a deposit, all entered through the register.
''' </summary>
Public Class ReportTests
    ''' <summary>
    ''' Sets up one month in which Market spends 30 on Food, Mall is split into Food 20 and Gifts
    ''' 30, and Pay deposits 200 as Salary. Food has a goal of 100, Gifts is a tax item with a goal
    ''' of 50, and Salary is a tax item.
    ''' </summary>
    Private Sub StartWithAMonthOfEntries()
        FirstStart()
        CreateAccount("Main", "Checking", "1000")
        ChooseAccount("Main")
        AddCategory("Food", strGoal:="100")
        AddCategory("Gifts", True, "50")
        AddCategory("Salary", True)
        Open(Forms.frmCheckRegister)
        AddPayment("Market", "30", strCategory:="Food")
        Forms.frmCheckRegister.cmbPaymentDescription.Text = "Mall"
        SplitPayment("Food;Bread;20", "Gifts;Toy;30")
        AddPayment("Mall", "50")
        AddDeposit("Pay", "200", "Salary")
    End Sub

    Private Function Rows(ByVal grd As DataGridView) As String
        ' Every cell is joined with ";" and every row with "|", so an empty cell shows as nothing
        ' between separators.
        Return String.Join("|", grd.Rows.Cast(Of DataGridViewRow).Select(Function(rowEach) String.Join(";", rowEach.Cells.Cast(Of DataGridViewCell).Select(Function(cellEach) cellEach.Value))))
    End Function

    <Fact>
    Public Sub SpendingByCategoryAndByDescriptionWithDetail()
        Run(Sub()
                StartWithAMonthOfEntries()
                ' Names with an apostrophe, a category's pasted in, are grouped like any other.
                AddCategory("Kid's")
                Open(Forms.frmCheckRegister)
                AddPayment("Joe's", "5", strCategory:="Kid's")
                Open(Forms.frmSpending)
                With Forms.frmSpending
                    .datepickBudgetStartDate.Value = DateAdd(DateInterval.Day, -1, Today)
                    .rdoBudgetCategory.Checked = True
                    .btnGetSpendingInfo.PerformClick()
                    ' Payments total 30 + 20 + 30 + 5 = 85. Food's 50 over two entries is 59%
                    ' (50/85 ≈ 58.8), Gifts 30 is 35%, and Kid's 5 is 6%.
                    Assert.Equal("Food;$25.00;$50.00;2;59%|Gifts;$30.00;$30.00;1;35%|Kid's;$5.00;$5.00;1;6%", Rows(.grdSpendingPayments))
                    Assert.Equal("Salary;$200.00;$200.00;1;100%", Rows(.grdSpendingDeposits))
                    Assert.Equal({"$200.00", "$85.00"}, {.lblBudgetDepositTotals.Text, .lblBudgetPaymentTotals.Text})
                    .rdoBudgetDescription.Checked = True
                    .btnGetSpendingInfo.PerformClick()
                    ' By description each split line counts on its own, so Bread 20 gives 24% of
                    ' 85. The rows come in name order here.
                    Assert.Equal("Bread;$20.00;$20.00;1;24%|Joe's;$5.00;$5.00;1;6%|Market;$30.00;$30.00;1;35%|Toy;$30.00;$30.00;1;35%", Rows(.grdSpendingPayments))
                    Dim strDetail As String = ""
                    Answer("frmBudgetDetail", Sub(formAnswer)
                                                  strDetail = formAnswer.Text & ": " & CType(formAnswer, frmBudgetDetail).grdBudgetDetail.Rows(0).Cells("colDescription").Value
                                                  formAnswer.Close()
                                              End Sub)
                    ' Row 3 is Toy. Its detail window is read and closed from inside the answer.
                    ClickContent(.grdSpendingPayments, "colPaymentDescription", 3)
                    Assert.Equal("Spending Detail: *Toy", strDetail)
                End With
                Assert.Empty(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheBudgetComparesEachGoalWithTheMonthsPayments()
        Run(Sub()
                StartWithAMonthOfEntries()
                ' The next month's first day is not in this month.
                AddPayment("Later", "7", strCategory:="Food", dateWhen:=DateAdd(DateInterval.Month, 1, DateSerial(Today.Year, Today.Month, 1)))
                Open(Forms.frmBudget)
                With Forms.frmBudget
                    .cmbBudgetMonth.Text = Today.Month.ToString
                    .cmbBudgetYear.Text = Today.Year.ToString
                    .btnShowBudget.PerformClick()
                    ' Food's goal of 100 against 30 + 20 = 50 spent leaves 50, and Gifts' 50
                    ' against 30 leaves 20. Later's 7 is not counted.
                    Assert.Equal("Food;$100.00;$50.00;$50.00|Gifts;$50.00;$30.00;$20.00", Rows(.grdBudget))
                    ' The chart's actual-spending points run in the opposite order to the grid
                    ' rows, hence the reverse.
                    Assert.Equal({50, 30}, .chrtBudget.Series("seriesActual").Points.Select(Function(pointEach) pointEach.YValues(0)).Reverse)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub TaxesListTaxItemsOfTheYearByCategory()
        Run(Sub()
                StartWithAMonthOfEntries()
                AddPayment("Shop", "12", strCategory:="Gifts")
                Open(Forms.frmTaxes)
                With Forms.frmTaxes
                    .cmbTaxYear.Text = Today.Year.ToString
                    .btnShowTaxItems.PerformClick()
                    ' Only Shop (12, filed under Gifts) and Pay (200, under Salary) are listed,
                    ' and the Mall split's 30 under Gifts is not. Each category has a header,
                    ' detail and total row, and the grand totals are 12 and 200.
                    Assert.Equal("Gifts;;;;;;|;Main;Debit;" & Today.ToString & ";Shop;12;|Total;;;;;12;|Salary;;;;;;|;Main;Deposit;" & Today.ToString & ";Pay;;200|Total;;;;;;200|Grand Totals;;;;;12;200", Rows(.grdTaxItems))
                End With
            End Sub)
    End Sub
End Class
