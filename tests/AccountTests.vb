''' <summary>
''' Drives the account screens end to end through shared helpers: each case runs inside Run, starts
''' from an empty data folder with FirstStart, then works the forms through their own controls. A
''' dialog is always answered by queuing Answer before the click that opens it. Results are read
''' back in three ways: from the database through fcnBuildDataTable, from the visible controls, and
''' from Messages, which is compared with the message texts shown.
''' </summary>
Public Class AccountTests
    <Fact>
    Public Sub ATakenAccountNameIsRefused()
        Run(Sub()
                FirstStart()
                CreateAccount("House")
                ChooseAccount("House")
                ' An account sorting before the current one leaves the current one chosen.
                CreateAccount("Boat")
                ' The box still reads House after Boat is added, and the label holding the current
                ' account's key matches the selected item's value.
                Assert.Equal("House", Forms.mdiMain.cmbCurrentAccount.Text)
                Assert.Equal(Forms.mdiMain.cmbCurrentAccount.SelectedValue.ToString, Forms.mdiMain.lblCurrentAcctGUID.Text)
                ' HOUSE differs from House only in case, so the refusal shows that the name check
                ' ignores case. The table still holds just House and Boat, the 2 counted below.
                CreateAccount("HOUSE")
                Assert.Equal({"That account already exists."}, Messages)
                Assert.Equal(2, fcnBuildDataTable("Select * from Accounts").Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheAccountFormWantsANameAndTakesALonePeriodAsNoBalance()
        Run(Sub()
                FirstStart()
                ' Starts True so the assertion below fails if the answer never runs.
                Dim bEnabledWithoutName As Boolean = True
                Answer("frmManageAccount", Sub(formAnswer)
                                               Dim formAccount As frmManageAccount = CType(formAnswer, frmManageAccount)
                                               formAccount.cmbAcctType.Text = "Checking"
                                               formAccount.txtNextCheckNumber.Text = "5"
                                               ' Read after type and check number are filled but
                                               ' before a name is typed, so it captures the button
                                               ' with only the name missing.
                                               bEnabledWithoutName = formAccount.btnUpdateAccount.Enabled
                                               formAccount.txtAcctName.Text = "Shop"
                                               formAccount.txtBeginningBalance.Text = "."
                                               ' OnLostFocus is protected, so reflection fires the
                                               ' field's leave handling without moving focus.
                                               GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(formAccount.txtBeginningBalance, {EventArgs.Empty})
                                               formAccount.btnUpdateAccount.PerformClick()
                                           End Sub)
                Forms.mdiMain.mnuNewAccount.PerformClick()
                Assert.False(bEnabledWithoutName)
                ' Joining name and balance gives "Shop 0": the lone period was stored as 0, and
                ' Assert.Empty shows no message objected.
                Assert.Equal("Shop 0", String.Join(" ", fcnBuildDataTable("Select AcctName,BeginningBalance from Accounts").Rows(0).ItemArray))
                Assert.Empty(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnAccountIsEditedClosedAndDeleted()
        Run(Sub()
                FirstStart()
                CreateAccount("Shut", "Savings", "1")
                CreateAccount("Old", "Savings", "10")
                Dim grdSummary As DataGridView = Forms.frmAccounts.grdSummary
                For Each strName As String In {"Shut", "Old"}
                    Answer("frmManageAccount", Sub(formAnswer)
                                                   ' Appends er, so Shut becomes Shuter and Old becomes
                                                   ' Older, the names the later lookups use.
                                                   CType(formAnswer, frmManageAccount).txtAcctName.Text &= "er"
                                                   CType(formAnswer, frmManageAccount).chkClosed.Checked = True
                                                   CType(formAnswer, frmManageAccount).btnUpdateAccount.PerformClick()
                                               End Sub)
                    ' Each pass queues its own answer first, since each Edit click opens one
                    ' frmManageAccount.
                    ClickContent(grdSummary, "colEdit", RowIndex(grdSummary, "colAcctName", strName))
                Next
                Dim iClosed As Integer = RowIndex(grdSummary, "colAcctName", "Older")
                ' The row before Shuter is expected to carry the Closed type, so closed accounts
                ' sit under Closed apart from the open types.
                Assert.Equal("Closed", grdSummary.Rows(RowIndex(grdSummary, "colAcctName", "Shuter") - 1).Cells("colType").Value)
                ' For a closed account the reconciled-balance cell holds the text Delete Account,
                ' and clicking its content deletes that account.
                Assert.Equal("Delete Account", grdSummary.Rows(iClosed).Cells("colRecBalance").Value)
                ClickContent(grdSummary, "colRecBalance", iClosed)
                ' One row left in Accounts: Older is gone and Shuter remains.
                Assert.Equal(1, fcnBuildDataTable("Select * from Accounts").Rows.Count)
                Assert.Equal(2, grdSummary.RowCount)
                ' A closed account is no current account to choose.
                Assert.Equal(0, Forms.mdiMain.cmbCurrentAccount.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSummaryGroupsAccountsWithBalancesAndTotals()
        Run(Sub()
                FirstStart()
                CreateAccount("Wallet", "Checking", "100")
                CreateAccount("Bank", "Checking", "$1,250.50")
                CreateAccount("Piggy", "Savings", "5")
                Dim grdSummary As DataGridView = Forms.frmAccounts.grdSummary
                ' Each row is flattened to Type;Name;Balance and the rows are joined by |, so the
                ' whole layout is checked at once.
                Dim strRows As String = String.Join("|", grdSummary.Rows.Cast(Of DataGridViewRow).Select(Function(rowEach) rowEach.Cells("colType").Value & ";" & rowEach.Cells("colAcctName").Value & ";" & rowEach.Cells("colBalance").Value))
                ' Per type there is a header row with only the type, then account rows with
                ' currency balances, then a Total: row with a raw sum. For example, 100 + 1,250.50
                ' = 1350.5, and the typed $1,250.50 was accepted.
                Assert.Equal("Checking;;|Checking;Wallet;$100.00|Checking;Bank;$1,250.50|;Total:;1350.5|Savings;;|Savings;Piggy;$5.00|;Total:;5", strRows)
            End Sub)
    End Sub
End Class
