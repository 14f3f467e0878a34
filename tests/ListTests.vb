''' <summary>Categories and recurring transactions, and the daily processing while minimised.</summary>
Public Class ListTests
    Private Function Items(ByVal lstvw As ListView) As String
        ' Subitems are joined by ; and items by |, so an item with no goal shows as its name
        ' alone.
        Return String.Join("|", lstvw.Items.Cast(Of ListViewItem).Select(Function(itemEach) String.Join(";", itemEach.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(subEach) subEach.Text))))
    End Function

    Private Sub Pick(ByVal lstvw As ListView, ByVal strText As String)
        ' Selects the first item whose text ends with strText, then runs queued messages before
        ' the caller reads the form.
        lstvw.Items.Cast(Of ListViewItem).First(Function(itemEach) itemEach.Text.EndsWith(strText)).Selected = True
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub CategoriesAreAddedRenamedAndDeletedWithBudgetTotals()
        Run(Sub()
                FirstStart()
                AddCategory("Food", strGoal:="100")
                AddCategory("Rent", strGoal:="500")
                AddCategory("Misc")
                With Forms.frmCategories
                    ' Only Food and Rent have goals, so 100 + 500 = 600 and Misc adds nothing.
                    Assert.Equal("$600.00", .lblBudgetedPaymentsTotal.Text)
                    Pick(.lstvwCategories, "Food")
                    ' Picking an item turns Add into Update, so the next click renames Food rather
                    ' than adding a category.
                    Assert.Equal("&Update", .btnCategoryAddUpdate.Text)
                    .txtCategory.Text = "Groceries"
                    .txtCategoryGoal.Text = "150"
                    .btnCategoryAddUpdate.PerformClick()
                    Assert.Equal("Groceries;$150.00|Misc|Rent;$500.00", Items(.lstvwCategories))
                    ' 150 + 500 = 650, and the difference is shown in parentheses as negative 650.
                    Assert.Equal({"$650.00", "($650.00)"}, {.lblBudgetedPaymentsTotal.Text, .lblBudgetedDifference.Text})
                    Pick(.lstvwCategories, "Rent")
                    ' Queued before Delete, which asks for confirmation.
                    AnswerMessage("Yes")
                    .btnCategoryDelete.PerformClick()
                    Assert.Equal("Groceries;$150.00|Misc", Items(.lstvwCategories))
                    ' The deletion reaches the register's payment categories too, with
                    ' (Unspecified) kept first.
                    Assert.Equal({"(Unspecified)", "Groceries", "Misc"}, Forms.frmCheckRegister.cmbPaymentCategory.Items.Cast(Of String))
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' Always a payment. The next date and the automatic flag decide whether it posts when added.
    ''' </summary>
    Private Sub AddRecurring(ByVal strDescription As String, ByVal strAmount As String, ByVal dateNext As Date, ByVal bAutomatic As Boolean)
        Open(Forms.frmRecurringTransactions)
        With Forms.frmRecurringTransactions
            .rdoRecurringTransPayment.Checked = True
            .cmbRecurringTransDescription.Text = strDescription
            .txtRecurringTransAmount.Text = strAmount
            .datepickRecurringTransNextDate.Value = dateNext
            .chkRecurringAutomatic.Checked = bAutomatic
            .btnRecurringTransAddUpdate.PerformClick()
        End With
    End Sub

    <Fact>
    Public Sub RecurringPaymentsAreAddedUpdatedDeletedAndPostedWhenDue()
        Run(Sub()
                FirstStart()
                CreateAccount("Main", "Checking", "500")
                ChooseAccount("Main")
                ' Automatic and first due 40 days ago: adding it posts both occurrences already
                ' due, 40 days ago and a month later, and moves the next date two months on.
                AddRecurring("Gym", "30", DateAdd(DateInterval.Day, -40, Today), True)
                Assert.Equal(2, fcnBuildDataTable("Select * from AccountRegister where Description='Gym'").Rows.Count)
                Assert.Equal(DateAdd(DateInterval.Month, 2, DateAdd(DateInterval.Day, -40, Today)), fcnBuildDataTable("Select TransDate from RecurringTransactions").Rows(0)(0))
                ' 500 - 2 × 30 = 440.
                Assert.Equal("$440.00", Forms.mdiMain.lblCurrentBalance.Text)
                ' The summary's Total: cell holds the raw sum, without currency format.
                Assert.Equal("440", Forms.frmAccounts.grdSummary.Rows(RowIndex(Forms.frmAccounts.grdSummary, "colAcctName", "Total:")).Cells("colBalance").Value)
                ' Manual and due in 3 days, so it shows in the main form's pay-recurring list
                ' rather than posting.
                AddRecurring("Phone", "20", DateAdd(DateInterval.Day, 3, Today), False)
                Assert.Equal("Phone", Forms.mdiMain.lstvwPayRecurring.Items(0).Text)
                With Forms.frmRecurringTransactions
                    Pick(.lstvwRecurring, "Phone")
                    .txtRecurringTransAmount.Text = "25"
                    .btnRecurringTransAddUpdate.PerformClick()
                    ' Subitems are joined by ; through Aggregate, giving Phone;date;$25.00 after
                    ' the amount edit.
                    Assert.Equal("Phone;" & DateAdd(DateInterval.Day, 3, Today).ToShortDateString & ";$25.00", Forms.mdiMain.lstvwPayRecurring.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Aggregate("", Function(strAll, subEach) If(strAll = "", "", strAll & ";") & subEach.Text))
                    Pick(.lstvwRecurring, "Gym")
                    AnswerMessage("Yes")
                    .btnRecurringTransDelete.PerformClick()
                    ' Deleting Gym leaves only Phone.
                    Assert.Equal(1, fcnBuildDataTable("Select * from RecurringTransactions").Rows.Count)
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub InTheTrayTheDailyTickPostsDueEntriesAndTheReminderListsBills()
        Run(Sub()
                FirstStart()
                CreateAccount("Main", "Checking", "500")
                ChooseAccount("Main")
                AddRecurring("Phone", "20", DateAdd(DateInterval.Day, 3, Today), False)
                AddRecurring("Gym", "30", DateAdd(DateInterval.Day, 1, Today), True)
                ' Minimised to the tray (without a window manager here the window only hides).
                Forms.mdiMain.Visible = False
                ' Yesterday's date lets the tick see a new day; afterwards it equals today.
                dateTestDate = DateAdd(DateInterval.Day, -1, Today)
                ' A day passes: the automatic payment falls due.
                subDeleteAccountData("Update RecurringTransactions Set TransDate=#" & Today.ToShortDateString & "# where Description='Gym'", "Main")
                Dim strBills As String = ""
                Answer("frmBillReminder", Sub(formAnswer)
                                              ' The reminder answer reads the first bill's second
                                              ' cell, then closes the form.
                                              strBills = CType(formAnswer, frmBillReminder).grdUpcomingBills.Rows(0).Cells(1).Value
                                              formAnswer.Close()
                                          End Sub)
                ' The tick handler is private, so reflection calls it with the daily timer as
                ' sender, as if the timer fired.
                GetType(mdiMain).GetMethod("timerRecurringBills_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.mdiMain, {Forms.mdiMain.timerDailyProcess, EventArgs.Empty})
                ' One Gym entry: it was due tomorrow when added, so only this tick posted it.
                Assert.Equal(1, fcnBuildDataTable("Select * from AccountRegister where Description='Gym'").Rows.Count)
                Assert.Equal(Today, dateTestDate)
                Forms.mdiMain.subBillReminderPopUp()
                ' The first upcoming bill is Phone, the manual one due in three days.
                Assert.Equal("Phone", strBills)
                ' Exit from the tray's menu closes the program and takes the tray icon down with it.
                Dim formMain As mdiMain = Forms.mdiMain
                formMain.systrayClose.PerformClick()
                Assert.True(formMain.IsDisposed)
                ' A Nothing Site on the tray icon shows it was taken out of the form's components
                ' when the form was disposed.
                Assert.Null(formMain.systrayZalledor.Site)
            End Sub)
    End Sub
End Class
