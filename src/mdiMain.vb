Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
''' <summary>
''' Main MDI window. It hosts the child forms, the account picker, the six-month chart and the tray
''' icon, and runs the daily processing while it is minimized.
''' </summary>
Public Class mdiMain
    'Keeps the variable iPreviousWindowState the same as the window state
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        'Saving a minimized window state into iPreviousWindowState caused
        'exceptions (such as an incorrect parameter exception) when the form
        'was restored from the system tray. The state is therefore only saved
        'when it changes to anything other than minimized.
        If iPreviousWindowState <> Me.WindowState Then
            If Me.WindowState <> FormWindowState.Minimized Then
                iPreviousWindowState = Me.WindowState
            End If
        End If
        ' The base call comes after the state is saved, so Resize handlers such as mdiMain_Resize
        ' already see the updated iPreviousWindowState.
        MyBase.OnResize(e)
    End Sub
    ''' <summary>
    ''' Close raises FormClosed, which saves the grid layouts and closes the database connection
    ''' before disposal.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
        Me.Dispose()
        'shut'er down

    End Sub

    Private Sub lnklblAccountSummary_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblAccountSummary.LinkClicked
        subLoadActivateChildForm(frmAccounts, frmAccounts.Text)
    End Sub
    Private Sub lnklblAccountRegister_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblAccountRegister.LinkClicked
        ' The hidden lblCurrentAcctGUID holds the current account. Empty means none has been
        ' chosen yet.
        If lblCurrentAcctGUID.Text = "" Then
            MsgBox("You must select an account first", MsgBoxStyle.OkOnly, "Select account")
        Else
            subLoadActivateChildForm(frmCheckRegister, frmCheckRegister.Text)
        End If

    End Sub

    'Handles all activating for MDI Child forms
    Sub subLoadActivateChildForm(ByRef mdifrmChildForm As Form, ByVal strFormName As String)
        ' Children are matched by caption, not by instance, and the first open child with
        ' strFormName is activated. Only when none matches is the passed form parented here and
        ' shown maximized, so two children must not share a caption.
        Dim bfound As Boolean = False
        For Each mdfrmChildForm In Me.MdiChildren
            If mdfrmChildForm.Text = strFormName Then
                Me.ActivateMdiChild(mdfrmChildForm)
                mdfrmChildForm.Activate()
                bfound = True
                Exit For
            End If
        Next
        If Not (bfound) Then
            mdifrmChildForm.MdiParent = Me
            mdifrmChildForm.WindowState = FormWindowState.Maximized
            mdifrmChildForm.Show()
        End If
    End Sub
    Private Sub lnklblRecurring_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblRecurring.LinkClicked
        If lblCurrentAcctGUID.Text = "" Then
            MsgBox("You must select an account first", MsgBoxStyle.OkOnly, "Select account")
        Else
            subLoadActivateChildForm(frmRecurringTransactions, frmRecurringTransactions.Text)
        End If
    End Sub
    Private Sub lnklblCategories_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblCategories.LinkClicked
        subLoadActivateChildForm(frmCategories, frmCategories.Text)
    End Sub
    Private Sub lnklblSpending_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblSpending.LinkClicked
        subLoadActivateChildForm(frmSpending, frmSpending.Text)
    End Sub

    Private Sub lnklblBudget_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblBudget.LinkClicked
        subLoadActivateChildForm(frmBudget, frmBudget.Text)
    End Sub
    Private Sub lnklblTaxes_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblTaxes.LinkClicked
        subLoadActivateChildForm(frmTaxes, frmTaxes.Text) 'Returns a form in a child form
    End Sub
    Private Sub mdiMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The tray icon goes while the window system still runs: Mono otherwise takes it down at exit and hangs.
        systrayZalledor.Dispose()

        'Save main form settings
        subSaveMainFormInfo(Me, frmCheckRegister.grdCheckRegister, frmSpending.grdSpendingPayments, _
        frmSpending.grdSpendingDeposits, frmBudget.grdBudget)
        subSaveTaxGridInfo(Me, frmTaxes.grdTaxItems)

        ' A failure here, such as a connection already closed or Nothing, is ignored so disposal
        ' still happens.
        Try
            'close the connection to SyreTec
            connZalledor.Close()
            connZalledor = Nothing
        Catch ex As Exception
            'no nothing is just fine
        End Try
        Me.Dispose()
    End Sub

    Private Sub mdiMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        F1Help.HelpNamespace = strHelpNamespace

        'Prevents activating combobox while SyreTec creating
        'new account (or working account is adding items to combobox)
        'not 100% efficient but is better than throwing
        'exceptions
        bLoadingAccount = True
        'Checks to see if /dev is passed through command line
        If My.Application.CommandLineArgs.Count > 0 Then
            ' Only the first argument is checked, and only the exact text "/dev" counts.
            If My.Application.CommandLineArgs(0) = "/dev" Then
                bDevLocation = True
            End If
        End If
        frmSplashScreen.Show()
        ' Lets the splash screen paint before the long load below blocks the UI thread.
        Application.DoEvents()


        'lets load that form shall we!
        frmCheckRegister.cmbRegisterView.Text = "1 Month"

        'Load data location
        strZalledorDataLocation = fcnLoadZalledorDataLocation()

        ' In Visual Basic an empty string also equals Nothing, so an empty saved location brings
        ' up the dialog too.
        If strZalledorDataLocation = Nothing Then
            frmSetZalledorDataLocation.ShowDialog()
        End If

        ' Checked again because the dialog can be closed without choosing a folder. End stops the
        ' process at once.
        If strZalledorDataLocation = Nothing Then
            MsgBox("You have not selected a folder for SyreTec data.  SyreTec will now exit.", MsgBoxStyle.OkOnly, "No Data Folder selected")
            Me.Close()
            Me.Dispose()
            End
        End If

        subLoadMainFormInfo()

        'Apply form colors
        subLoadFormColors()
        subSetBackColor()
        ' The calls after subOpenAccountDatabase run only once it returns, and it returns only
        ' with connZalledor open.
        subLoadTypeColors()


        'switch for account loading
        bLoadingAccount = False
        'Open syretec data
        subOpenAccountDatabase()

        'check resources for version criteria
        subCheckVersion()

        'Check the registration key of syretec
        subCheckRegistration()

        'Start the recurring transactions
        subProcessAutomaticTransactions()
        subGetAccountSummaryData()
        'Now get those categories
        subGetCategories()
        'Populate transaction date years in form combo boxes
        subPopulateYearComboboxes()
        ' The account summary is the first child shown after start.
        subLoadActivateChildForm(frmAccounts, frmAccounts.Text)

        frmSplashScreen.Close()

    End Sub
    'Opens the account database, creating it first if it does not exist
    Sub subOpenAccountDatabase()
        Dim bOpen As Boolean = False
        Dim bAttempt As Boolean = False

        'open the database connection 
        Do Until bOpen

            Try
                If FileIO.FileSystem.FileExists(strZalledorDataLocation & "\" & "SyreTec.zalledor") = True Then
                    'A newly created database is opened without asking for a password
                    If bAttempt = True Then
                        connZalledor = New System.Data.OleDb.OleDbConnection _
                        ("Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & strZalledorDataLocation & "\" & "SyreTec.zalledor;" & _
                        "Jet OLEDB:Database Password=" & strDataStorePassword)
                        connZalledor.Open()
                        bOpen = True
                    Else
                        'Password check. SyreTec accesses the database via a password box. Therefore it requests a password
                        bOpenMainDB = True
                        If frmPassword.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            connZalledor = New System.Data.OleDb.OleDbConnection _
                            ("Provider=Microsoft.Jet.OLEDB.4.0;" _
                            & "Data Source=" & strZalledorDataLocation & "\" & "SyreTec.zalledor;" & _
                            "Jet OLEDB:Database Password=" & strDataStorePassword)
                            connZalledor.Open()
                            bOpen = True
                        Else
                            Me.Close()
                            Me.Dispose()
                            End
                        End If
                    End If

                Else
                    'Create the SyreTec Basic Structure
                    subCreateDatabase()
                    ' Set only after creation, so the next pass opens the new file without
                    ' prompting.
                    bAttempt = True

                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                bOpen = False
            End Try
        Loop
    End Sub
    Private Sub SetFormColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetFormColorToolStripMenuItem.Click
        frmFormColors.ShowDialog()
    End Sub

    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click
        'Import older version files
        frmImport.ShowDialog()

    End Sub

    Private Sub mnuitemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuitemContactUs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemContactUs.Click
        Dim psi As New System.Diagnostics.ProcessStartInfo("mailto:support@vendor.example" & _
            "?Subject=SyreTec")
        System.Diagnostics.Process.Start(psi)
    End Sub

    Private Sub mnuitemRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemRegister.Click
        frmRegister.ShowDialog()
    End Sub

    Private Sub mnuitemSolroVik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemSolroVik.Click
        'go to the main web site
        Try
            Dim psi As New System.Diagnostics.ProcessStartInfo("http://www.vendor.example")
            System.Diagnostics.Process.Start(psi)
        Catch ex As Exception
            'nothing
        End Try
    End Sub

    Private Sub mnuIncludeAutoTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIncludeAutoTrans.Click
        'Checks to see if any accounts in displayed
        If lblCurrentAcctGUID.Text.Length = 0 Then Exit Sub

        'Sub that displayes automatic transactions in the current register
        If mnuIncludeAutoTrans.Checked = True Then
            'First remove them and then add them
            'if they have already been added
            frmCheckRegister.subShowPendingAutoTransactions()
            'Need to check and see if the grid is sorted
            'if so resort it
            Select Case frmCheckRegister.grdCheckRegister.SortOrder
                ' Rows added by subShowPendingAutoTransactions are not placed by the grid's sort,
                ' so the current sort column and direction are reapplied.
                Case SortOrder.Ascending
                    frmCheckRegister.grdCheckRegister.Sort(frmCheckRegister.grdCheckRegister.SortedColumn, System.ComponentModel.ListSortDirection.Ascending)
                Case SortOrder.Descending
                    frmCheckRegister.grdCheckRegister.Sort(frmCheckRegister.grdCheckRegister.SortedColumn, System.ComponentModel.ListSortDirection.Descending)
            End Select
        Else
            'Get rid of any auto pending transaction
            'simply remove them and recalculate the balance
            For i = frmCheckRegister.grdCheckRegister.RowCount - 1 To 0 Step -1
                ' Walks from the last row down so that removing a row does not shift the next one
                ' to be checked.
                If frmCheckRegister.grdCheckRegister.Rows(i).Cells("ZalledorTransaction").Value = "Auto Pending" Then
                    frmCheckRegister.grdCheckRegister.Rows.Remove(frmCheckRegister.grdCheckRegister.Rows(i))
                End If
            Next
        End If
        ' Runs in both branches because adding or removing rows changes the running balance.
        frmCheckRegister.subCalculateRegisterBalance()
    End Sub

    Private Sub mnuSetColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetColors.Click
        frmColors.ShowDialog()
    End Sub

    Public Sub subBillReminderPopUp()

        Dim strSQL As String = ""

        'sub that checks for upcoming bills/reminders
        'Call the sub that gets anything due in the next two
        'weeks. Includes recurring bills and outstanding
        'auto payments
        Dim datatblUpcomingBills As DataTable

        'first do the due recurring bills
        strSQL = ("SELECT Accounts.AcctName, RecurringTransactions.Description, " & _
            "RecurringTransactions.TransDate, RecurringTransactions.Amount " & _
            "FROM(Accounts INNER JOIN RecurringTransactions ON " & _
            "Accounts.[GUID] = RecurringTransactions.AcctGUID) where Automatic=False and TransType='Payment' and TransDate< #" & _
            Format(DateAdd(DateInterval.WeekOfYear, 2, Now), "MM\/dd\/yyyy") & _
            "# Order by TransDate")

        ' Selects non-automatic recurring payments dated before two weeks from now, with no lower
        ' bound, so overdue ones are included. Run on the 1st of a month, the cutoff is the 15th.
        datatblUpcomingBills = fcnBuildDataTable(strSQL)

        ' With no rows the grid is not cleared and no dialog is shown.
        If datatblUpcomingBills.Rows.Count > 0 Then
            frmBillReminder.grdUpcomingBills.Rows.Clear()

            For Each datarow As DataRow In datatblUpcomingBills.Rows

                frmBillReminder.grdUpcomingBills.Rows.Add( _
                    datarow("AcctName").ToString, _
                    datarow("Description").ToString, _
                    FormatDateTime(CDate(datarow("TransDate").ToString), DateFormat.ShortDate), _
                    FormatCurrency(datarow("Amount").ToString))

            Next

            ' Skipped when already visible, because ShowDialog on a form that is already shown
            ' throws.
            If Not (frmBillReminder.Visible) Then
                frmBillReminder.ShowDialog()
            End If
        End If
        datatblUpcomingBills.Dispose()
        datatblUpcomingBills = Nothing
    End Sub

    ''' <summary>
    ''' The timer fires every minute (Interval 60000) but does work at most once per calendar day,
    ''' only when today's date differs from dateTestDate.
    ''' </summary>
    Private Sub timerRecurringBills_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerDailyProcess.Tick
        Dim datetestDays As Date

        datetestDays = Now.Date
        'is date the date timer set by datetestDays
        If datetestDays <> dateTestDate Then
            'If it is a new day...then call a sub to check for bills due
            'and automatic payments
            timerDailyProcess.Enabled = False

            ' The timer is stopped above for the whole run. ShowDialog for the reminder pumps
            ' messages, so ticks would otherwise re-enter this handler while it is open.
            If Me.WindowState = FormWindowState.Minimized Then
                'Call sub to check for any upcoming bills!
                If mnuBillReminder.Checked = True Then
                    subBillReminderPopUp()
                End If
            End If
            subProcessAutomaticTransactions()
            subGetAccountSummaryData()

            If lblCurrentAcctGUID.Text <> vbNullString Then
                'Check for what register view style is displayed
                If frmCheckRegister.cmbRegisterView.Text = "Full Account" Then
                    ' Same register query as in cmbCurrentAccount_SelectedIndexChanged. Keep both
                    ' in step.
                    frmCheckRegister.subGetCheckRegisterData(strSQLAccountRegister & _
                        cmbCurrentAccount.SelectedValue & " or PaymentAcctGUID=" & _
                        cmbCurrentAccount.SelectedValue & ")", False)
                Else
                    frmCheckRegister.subGetCheckRegisterData(strSQLAccountRegister & _
                        cmbCurrentAccount.SelectedValue & " or PaymentAcctGUID=" & _
                        cmbCurrentAccount.SelectedValue & ") and TransDate >= #" & _
                        Format(frmCheckRegister.datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)

                End If
                'Update list of recurring transactions associated with the account
                frmRecurringTransactions.subGetRecurringTransactionsList()
            End If

            ' Stamping the date here, and only then re-enabling the timer, puts the next run on
            ' the following day.
            dateTestDate = datetestDays
            timerDailyProcess.Enabled = True
        End If
    End Sub

    Private Sub mnuImportTransactionFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportTransactionFile.Click

        frmOFXImport.ShowDialog()

    End Sub

    Private Sub mnuChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangePassword.Click
        subChangeDataStorePassword()
    End Sub

    Private Sub mnusubmnuBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubmnuBackup.Click

        If MsgBox("Do you want to run a full backup now?", MsgBoxStyle.YesNo, "System Backup") = MsgBoxResult.Yes Then
            stsStatusMessage.Text = "Backup in progress..."
            If System.IO.Directory.Exists(strZalledorDataLocation & "\Backups") = False Then
                'create directory
                MkDir(strZalledorDataLocation & "\Backups")
                subBackupDB()
            Else
                subBackupDB()
            End If
            stsStatusMessage.Text = "Backup complete."
        End If
    End Sub

    Private Sub mnusubmnuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubmnuRestore.Click
        ' A restore that needs a restart returns Abort, and the program ends.
        If frmRestore.ShowDialog() = Windows.Forms.DialogResult.Abort Then Me.Close()

    End Sub

    Private Sub mnuitemContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuitemContents.Click
        Try
            System.Diagnostics.Process.Start(New ProcessStartInfo(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) _
                & "\syretec.chm"))
        Catch ex As Exception
            MsgBox("Error accessing help file.  Error: " & ex.Message, MsgBoxStyle.Critical, "Error accessing Help file")
            subWriteErrorLog("Open Help file", ex.Message)
        End Try

    End Sub

    Private Sub cmbCurrentAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrentAccount.SelectedIndexChanged
        Dim i As DataGridViewRow



        ' While bActionEnabled is False this handler ignores selection changes, such as the one
        ' made from code in mnuChangeZalledorDataLocation_Click. It is turned back on right after the
        ' two checkbox updates, so the guard covers only those.
        If bActionEnabled = False Then Exit Sub
        'Disable the ability to use cmbCurrentAccount and start doing button processing
        bActionEnabled = False

        'Cleat Search Text
        frmCheckRegister.chkClearSearch.Enabled = False
        frmCheckRegister.chkClearSearch.Checked = False

        'Reenable the ability to use cmbCurrentAccount
        bActionEnabled = True
        Dim datatblWhatAcctType As DataTable

        'changes the current account when selected index is changed and updates data for that account
        'Then calls other subs to fill in the data for current account
        datatblWhatAcctType = fcnBuildDataTable("Select * from Accounts where GUID=" _
            & cmbCurrentAccount.SelectedValue)
        ' Stored before the queries below. Later steps read the current account from this label,
        ' and an empty Text means no account is selected.
        lblCurrentAcctGUID.Text = cmbCurrentAccount.SelectedValue

        'Changes the website in the check register
        frmCheckRegister.lnklblURL.Text = datatblWhatAcctType.Rows(0).Item("Website")
        ImportToolStripMenuItem.Enabled = True
        'determine the next check number and what type of acct it is
        datatbl = fcnBuildDataTable("Select NextCheckNumber,AcctType from Accounts where GUID=" _
            & (lblCurrentAcctGUID.Text))
        'enable controls populated if data exists for that field
        If datatbl.Rows.Count > 0 Then
            ' The next check number is prefilled only for Checking accounts that have one. Every
            ' other case clears the box.
            If datatbl.Rows(0).Item("NextCheckNumber").ToString.Length > 0 And _
                datatbl.Rows(0).Item("AcctType").ToString = "Checking" Then

                frmCheckRegister.txtCheckNumber.Text = datatbl.Rows(0).Item("NextCheckNumber").ToString
            Else
                frmCheckRegister.txtCheckNumber.Text = Nothing
            End If
        End If
        datatbl.Dispose()
        datatbl = Nothing

        'change the text of the tab
        If datatblWhatAcctType.Rows(0).Item("AcctType") = "Credit Card" Then
            frmCheckRegister.tabctrlTransactions.TabPages("tabPayment").Text = "Charge"
            frmCheckRegister.lbltabPayment.Text = "Charge"

            frmCheckRegister.tabctrlTransactions.TabPages("tabDeposit").Text = "Payment"
            frmCheckRegister.lbltabDeposit.Text = "Payment"

        Else
            frmCheckRegister.tabctrlTransactions.TabPages("tabPayment").Text = "Payment"
            frmCheckRegister.lbltabPayment.Text = "Payment"

            frmCheckRegister.tabctrlTransactions.TabPages("tabDeposit").Text = "Deposit"
            frmCheckRegister.lbltabDeposit.Text = "Deposit"

        End If

        ' Must be set before the payment-type default below, which reads strCurrentAcctType.
        strCurrentAcctType = datatblWhatAcctType.Rows(0).Item("AcctType")

        'Sub will clear the spending object
        frmSpending.subClearSpendingTab()

        'Sub that will cear the tax object
        frmTaxes.subClearTaxesTab()

        'Clear all the fields 
        frmCheckRegister.subClearDepositTab(True)
        frmCheckRegister.subClearPaymentTab(True)
        frmCheckRegister.subClearTransferTab()

        'Get recurring transactions
        frmRecurringTransactions.subGetRecurringTransactionsList()
        'Repopulate the comboboxes with the new accounts selected
        subPopulateComboboxWithDescriptions(frmCheckRegister.cmbPaymentDescription, _
                "Payment")
        subPopulateComboboxWithDescriptions(frmCheckRegister.cmbDepositDescription, _
                "Deposit")
        subPopulateComboboxWithDescriptions(frmRecurringTransactions.cmbRecurringTransDescription, _
                "Payment")
        subPopulateComboboxWithAccounts(frmCheckRegister.cmbTransferAccount)

        frmCheckRegister.lblTransferCurrentAccount.Text = cmbCurrentAccount.Text

        'Handle the transactions table
        If frmCheckRegister.cmbRegisterView.Text = "Full Account" Then
            ' The appended text closes a parenthesis, so strSQLAccountRegister must leave one
            ' open, ending in a GUID comparison. Any view other than "Full Account" is bounded
            ' below by the date in datetimeRegisterView.
            frmCheckRegister.subGetCheckRegisterData(strSQLAccountRegister & _
                cmbCurrentAccount.SelectedValue & " or PaymentAcctGUID=" & _
                cmbCurrentAccount.SelectedValue & ")", False)
        Else
            frmCheckRegister.subGetCheckRegisterData(strSQLAccountRegister & _
                cmbCurrentAccount.SelectedValue & " or PaymentAcctGUID=" & _
                cmbCurrentAccount.SelectedValue & ") and TransDate >= #" & _
                Format(frmCheckRegister.datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)

        End If

        'Clear the type fields of checking, transfer, deposit, payment tab
        frmCheckRegister.cmbPaymentType.Items.Clear()
        frmCheckRegister.cmbDepositType.Items.Clear()


        'Get the account type so that the tran type combo
        'boxes can be populated with their appropraite types
        Select Case datatblWhatAcctType.Rows(0).Item("AcctType")
            ' Money Market shares the Checking lists. Every other non-card type gets the
            ' non-checking payment list but the ordinary deposit list.
            Case "Checking", "Money Market"
                frmCheckRegister.cmbPaymentType.Items.AddRange(arrPaymentTypes)
                frmCheckRegister.cmbDepositType.Items.AddRange(arrDepositTypes)
            Case "Credit Card"
                frmCheckRegister.cmbPaymentType.Items.AddRange(arrPaymentTypesCreditCard)
                frmCheckRegister.cmbDepositType.Items.AddRange(arrDepositTypesCreditCard)
            Case Else
                frmCheckRegister.cmbPaymentType.Items.AddRange(arrPaymentTypesNonChecking)
                frmCheckRegister.cmbDepositType.Items.AddRange(arrDepositTypes)
        End Select
        If strCurrentAcctType = "Credit Card" Then
            frmCheckRegister.cmbPaymentType.Text = "Charge"
        Else
            frmCheckRegister.cmbPaymentType.Text = "Debit"
        End If

        frmCheckRegister.cmbDepositType.Text = "Deposit"

        'Grab the reconciled balance from the summary grid
        For Each i In frmAccounts.grdSummary.Rows
            If i.Cells("colGUID").Value = Me.cmbCurrentAccount.SelectedValue Then

                lblRecBalance.Text = FormatCurrency(i.Cells("colRecBalance").Value, 2)
                lblRecBalance.ForeColor = i.Cells("colRecBalance").Style.ForeColor
                Exit For
            End If
        Next

        'Clear the row selected in the grid view if a row was selected
        frmCheckRegister.grdCheckRegister.ClearSelection()


        'Make call to sub that populates the recurring bills view
        frmCheckRegister.subListRecurringBills()

        'Load and activate the check register form
        subLoadActivateChildForm(frmCheckRegister, frmCheckRegister.Text)
        'Code to add the spending trends chart
        subSpendingTrends()

        datatblWhatAcctType.Dispose()
        datatblWhatAcctType = Nothing
    End Sub


    Private Sub mdiMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If WindowState = FormWindowState.Minimized Then
            Me.Visible = False
            If systrayBillReminder.Checked = True Then
                ' The timer runs only while minimized with the tray bill reminder checked. It is
                ' stopped again when the window is restored from the tray.
                timerDailyProcess.Enabled = True
            End If
            ' Stamping today on minimize means the first tray-time run happens after midnight, not
            ' at once.
            dateTestDate = Now.Date()

        End If
    End Sub

    Private Sub systrayClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles systrayClose.Click
        'Use the close method so that the form closing event handles all the closing actions
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub systraySyreTec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles systraySyreTec.Click
        ' A hidden form whose state is not Minimized is forced to Minimized first, so the restore
        ' block below always runs when the form is hidden.
        If ((WindowState <> FormWindowState.Minimized) And (Visible = False)) Then
            WindowState = FormWindowState.Minimized
        End If

        If WindowState = FormWindowState.Minimized Then
            timerDailyProcess.Enabled = False
            Visible = True
            ' iPreviousWindowState is never Minimized (see OnResize), so this restores to Normal
            ' or Maximized.
            Me.WindowState = iPreviousWindowState
        End If
    End Sub

    Private Sub systrayZalledor_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles systrayZalledor.MouseDoubleClick
        If ((WindowState <> FormWindowState.Minimized) And (Me.Visible = False)) Then
            WindowState = FormWindowState.Minimized
        End If
        If WindowState = FormWindowState.Minimized Then
            timerDailyProcess.Enabled = False
            Visible = True
            ' Same restore as systraySyreTec_Click. Keep the two matching.
            Me.WindowState = iPreviousWindowState
        End If
    End Sub

    Private Sub systrayBillReminder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles systrayBillReminder.CheckedChanged
        ' The inequality test stops the two bill-reminder items from setting each other back and
        ' forth.
        If mnuBillReminder.Checked <> systrayBillReminder.Checked Then
            mnuBillReminder.Checked = systrayBillReminder.Checked
        End If
    End Sub

    Private Sub lstvwPayRecurring_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstvwPayRecurring.MouseDoubleClick
        frmCheckRegister.cmbPaymentRecurring.Text = lstvwPayRecurring.SelectedItems(0).SubItems(0).Text
        subLoadActivateChildForm(frmCheckRegister, frmCheckRegister.Text)
        frmCheckRegister.tabctrlTransactions.SelectTab(frmCheckRegister.tabPayment)
    End Sub

    ''' <summary>
    ''' Bound to Click, not CheckedChanged. With CheckOnClick, Checked is already toggled when this
    ''' runs. Setting systrayBillReminder raises its CheckedChanged, whose inequality test then
    ''' finds the two equal. Setting mnuBillReminder from code raises no Click, so the pair cannot
    ''' loop.
    ''' </summary>
    Private Sub mnuBillReminder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBillReminder.Click
        If mnuBillReminder.Checked <> systrayBillReminder.Checked Then
            systrayBillReminder.Checked = mnuBillReminder.Checked
        End If


    End Sub

    ''' <summary>
    ''' Needs an active MDI child; the print items are enabled only through
    ''' subEnableDisablePrintOptions. The output is chosen by the active child's caption, and
    ''' children other than the register and taxes print nothing.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim strActiveMDIChild As String

        'Set the document name to how it shows up in the status stip when
        'it is printing
        If printdialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Determine what file needs to be printed
            strActiveMDIChild = Me.ActiveMdiChild.Text
            Select Case strActiveMDIChild
                Case frmCheckRegister.Text
                    'reset the pointer to the first record in the grid
                    iCurrentRegisterRow = 0

                    ' The page counter and the row counter above are reset before each run, so
                    ' printing starts at the first row on page one. Margins are in hundredths of
                    ' an inch, so 50 is half an inch.
                    iCurrentPage = 1
                    frmCheckRegister.printdocCheckRegister.PrinterSettings = printdialog.PrinterSettings
                    frmCheckRegister.printdocCheckRegister.DocumentName = "Account Register"
                    frmCheckRegister.printdocCheckRegister.DefaultPageSettings.Margins.Left = 50
                    frmCheckRegister.printdocCheckRegister.DefaultPageSettings.Margins.Top = 50
                    frmCheckRegister.printdocCheckRegister.Print()
                Case frmTaxes.Text
                    iCurrentTaxRow = 0
                    iCurrentPage = 1
                    frmTaxes.printdocTaxes.PrinterSettings = printdialog.PrinterSettings
                    frmTaxes.printdocTaxes.DocumentName = "SyreTec Taxes"
                    frmTaxes.printdocTaxes.DefaultPageSettings.Margins.Left = 50
                    frmTaxes.printdocTaxes.DefaultPageSettings.Margins.Top = 50
                    frmTaxes.printdocTaxes.Print()
            End Select
        End If

    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        Dim strActiveMDIChild As String
        Dim controllerDocument As Printing.PrintController = Nothing
        'reset the pointer to the first record in the grid
        'Set the document name to how it shows up in the status stip when
        'it is printing
        prntPreview = New PrintPreviewDialog

        ' A new preview dialog is created on every call and disposed at the end.
        prntPreview.Width = 650
        prntPreview.Height = 750
        prntPreview.ShowIcon = False

        'Determine what file needs to be printed
        strActiveMDIChild = Me.ActiveMdiChild.Text
        Select Case strActiveMDIChild
            Case frmCheckRegister.Text
                ' Same resets as in mnuPrint_Click, so the preview starts at the first row on page
                ' one.
                iCurrentRegisterRow = 0
                iCurrentPage = 1
                frmCheckRegister.printdocCheckRegister.PrinterSettings = printdialog.PrinterSettings
                frmCheckRegister.printdocCheckRegister.DocumentName = "Account Register"
                frmCheckRegister.printdocCheckRegister.DefaultPageSettings.Margins.Left = 50
                frmCheckRegister.printdocCheckRegister.DefaultPageSettings.Margins.Top = 50
                controllerDocument = frmCheckRegister.printdocCheckRegister.PrintController
                'Show the print previw by first setting the document
                prntPreview.Document = frmCheckRegister.printdocCheckRegister
                'then show
                prntPreview.ShowDialog()

            Case frmTaxes.Text
                iCurrentTaxRow = 0
                iCurrentPage = 1
                frmTaxes.printdocTaxes.PrinterSettings = printdialog.PrinterSettings
                frmTaxes.printdocTaxes.DocumentName = "SyreTec Taxes"
                frmTaxes.printdocTaxes.DefaultPageSettings.Margins.Left = 50
                frmTaxes.printdocTaxes.DefaultPageSettings.Margins.Top = 50
                controllerDocument = frmTaxes.printdocTaxes.PrintController
                'Show the print previw by first setting the document
                prntPreview.Document = frmTaxes.printdocTaxes
                'then show
                prntPreview.ShowDialog()

            Case Else
                MsgBox("You must select a printable page")

        End Select
        ' Mono's preview leaves its own print controller on the document, where .NET puts the document's back.
        If prntPreview.Document IsNot Nothing Then prntPreview.Document.PrintController = controllerDocument
        prntPreview.Dispose()
    End Sub

    Public Sub subEnableDisablePrintOptions(ByVal bEnablePrint As Boolean)
        If bEnablePrint = True Then
            mnuPrint.Enabled = True
            mnuPrintPreview.Enabled = True
            mnuPrinterSetup.Enabled = True
        Else
            mnuPrint.Enabled = False
            mnuPrintPreview.Enabled = False
            mnuPrinterSetup.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Charts six months ending with the current one. The window starts on the first of the month
    ''' five months back and ends today, so in August the bars are March through August.
    ''' </summary>
    Public Sub subSpendingTrends()
        'activation method

        Dim datatblMonths As DataTable 'To create a dynamic array
        Dim strSql As String ' To hold the change of the sql string with every select
        Dim monthsAgo As Integer
        Dim datetoday As Date
        Dim datesixMonthsAgo As Date
        Dim monthSixMonthsAgo As Integer
        Dim yearSixMonthsAgo As Integer
        Dim dateSixMonthsAgoFirstDay As Date

        datesixMonthsAgo = FormatDateTime(DateAdd(DateInterval.Month, -5, Date.Now), DateFormat.ShortDate)
        'Determine what the start month will be. We are building a six month display
        'therefore the start date will be the first day of six months ago
        monthSixMonthsAgo = datesixMonthsAgo.Month
        yearSixMonthsAgo = datesixMonthsAgo.Year

        dateSixMonthsAgoFirstDay = FormatDateTime(DateSerial(yearSixMonthsAgo, monthSixMonthsAgo, 1),
                        DateFormat.ShortDate)
        datetoday = FormatDateTime(Now, DateFormat.ShortDate)
        strSql = "Select * from AccountRegister where " & "(AcctGUID=" & lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & lblCurrentAcctGUID.Text & ")" & _
        " And TransDate>=#" & Format(dateSixMonthsAgoFirstDay, "MM\/dd\/yyyy") & "# And TransDate <=#" & Format(datetoday, "MM\/dd\/yyyy") & "# Order by TransDate"
        ' If the window holds no rows, the chart is left cleared with no points.
        datatblMonths = fcnBuildDataTable(strSql)

        ' Clear chart data

        chartSpending.Series("seriesSpending").Points.Clear()
        chartSpending.Series("seriesDeposit").Points.Clear()

        chartSpending.ChartAreas("chartSpending").AxisY.LabelStyle.Format = "$0"

        Dim DataPointPayment As DataVisualization.Charting.DataPoint
        Dim DataPointDeposit As DataVisualization.Charting.DataPoint
        'create the monthly data starting five months ago

        If datatblMonths.Rows.Count > 0 Then

            ' Counts down so the oldest month is added first and the bars read left to right in
            ' time order.
            For monthsAgo = 5 To 0 Step -1

                Dim dateStartMonthView As Date
                Dim dateEndMonthView As Date
                Dim nTotalPayments As Double = 0
                Dim nTotalDeposits As Double = 0

                dateStartMonthView = FormatDateTime(fcnGetStartDate(monthsAgo), DateFormat.ShortDate)
                dateEndMonthView = FormatDateTime(fcnGetEndDate(monthsAgo), DateFormat.ShortDate)

                'examine the data in the data table per month and 
                'populate the total transactions
                For Each datarow As DataRow In datatblMonths.Select("TransDate>=#" & Format(dateStartMonthView, "MM\/dd\/yyyy") & "# and TransDate<=#" & Format(dateEndMonthView, "MM\/dd\/yyyy") & "#")
                    Select Case datarow("TransType").ToString
                        Case "Payment"
                            nTotalPayments += datarow("DebitAmount")
                        Case "Deposit"
                            nTotalDeposits += datarow("CreditAmount")
                        ' A transfer counts as a payment when this account is the paying side and
                        ' as a deposit otherwise. Both cases read CreditAmount.
                        Case "Transfer"
                            'Taking the current account into account
                            If datarow("PaymentAcctGUID").ToString = lblCurrentAcctGUID.Text Then
                                nTotalPayments += datarow("CreditAmount")
                            Else
                                nTotalDeposits += datarow("CreditAmount")
                            End If
                    End Select

                Next
                DataPointPayment = New DataVisualization.Charting.DataPoint()

                DataPointPayment.AxisLabel = MonthName(DateAdd(DateInterval.Month, monthsAgo * -1, Date.Now).Month, True)
                DataPointPayment.YValues(0) = FormatCurrency(nTotalPayments)
                DataPointPayment.ToolTip = FormatCurrency(nTotalPayments)
                DataPointPayment.Color = Color.Red
                DataPointDeposit = New DataVisualization.Charting.DataPoint()

                DataPointDeposit.AxisLabel = MonthName(DateAdd(DateInterval.Month, monthsAgo * -1, Date.Now).Month, True)
                DataPointDeposit.YValues(0) = FormatCurrency(nTotalDeposits)
                DataPointDeposit.ToolTip = FormatCurrency(nTotalDeposits)
                DataPointDeposit.Color = Color.Green
                'This sub will work only after the syretec datatable datatblmonths has 
                'been populated with data
                chartSpending.Series("seriesSpending").Points.Add(DataPointPayment)
                chartSpending.Series("seriesDeposit").Points.Add(DataPointDeposit)

                nTotalPayments = 0
                nTotalDeposits = 0

            Next

        End If
    End Sub

    ''' <summary>
    ''' Returns the first day of the month iMonthsAgo months back; 0 gives the first of the current
    ''' month. DateAdd clamps the day to the target month's end, so starting from the 31st never
    ''' skips a month.
    ''' </summary>
    Public Function fcnGetStartDate(ByVal iMonthsAgo As Integer) As Date
        Dim dateStartOfMonth As Date
        Dim dateCorrectedStartMonth As Date
        Dim iCalculatedMonth As Integer
        Dim iCalculatedYear As Integer
        'Calculate the first day of the first month that we are looking for
        dateStartOfMonth = FormatDateTime(DateAdd(DateInterval.Month, iMonthsAgo * -1, Now), DateFormat.ShortDate)
        iCalculatedMonth = dateStartOfMonth.Month
        iCalculatedYear = dateStartOfMonth.Year()
        dateCorrectedStartMonth = FormatDateTime(DateSerial(iCalculatedYear, iCalculatedMonth, 1), DateFormat.ShortDate)
        Return dateCorrectedStartMonth
    End Function
    ''' <summary>
    ''' Returns the last day of that month. DaysInMonth handles leap years, so February gives 29 in
    ''' a leap year.
    ''' </summary>
    Public Function fcnGetEndDate(ByVal iMonthsAgo As Integer) As Date
        Dim dateEndDate As Date
        Dim dateCorrectEndMonth As Date
        Dim iCalculatedMonth As Integer
        Dim iCalculatedYear As Integer
        'Calculate the month that we are looking for
        dateEndDate = FormatDateTime(DateAdd(DateInterval.Month, iMonthsAgo * -1, Now), DateFormat.ShortDate)
        iCalculatedMonth = dateEndDate.Month
        iCalculatedYear = dateEndDate.Year()
        'find the last day of the month
        dateCorrectEndMonth = FormatDateTime(DateSerial(iCalculatedYear, iCalculatedMonth, _
        DateTime.DaysInMonth(iCalculatedYear, iCalculatedMonth)), DateFormat.ShortDate)
        Return dateCorrectEndMonth
    End Function

    Private Sub mnuPrinterSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrinterSetup.Click

        Dim strActiveMDIChild As String

        strActiveMDIChild = Me.ActiveMdiChild.Text
        Select Case strActiveMDIChild
            Case frmCheckRegister.Text
                pagesetupSyreTec.Document = frmCheckRegister.printdocCheckRegister

                If pagesetupSyreTec.ShowDialog = Windows.Forms.DialogResult.OK Then
                    printdialog.PrinterSettings.DefaultPageSettings.Landscape = pagesetupSyreTec.PageSettings.Landscape
                End If
            Case frmTaxes.Text
                pagesetupSyreTec.Document = frmTaxes.printdocTaxes
                If pagesetupSyreTec.ShowDialog = Windows.Forms.DialogResult.OK Then
                    printdialog.PrinterSettings.DefaultPageSettings.Landscape = pagesetupSyreTec.PageSettings.Landscape
                End If
            Case Else
                MsgBox("You must select a printable page")

        End Select
        pagesetupSyreTec.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the current account's non-automatic recurring payments. Each item's Tag holds the
    ''' transaction GUID, and the items are sorted on column index 1, the Next Date column.
    ''' </summary>
    Public Sub subGetNonAutoPayRecurringTransactions()
        Dim datatblGetRecurrringTransactions As DataTable = New DataTable

        lstvwPayRecurring.Items.Clear()
        datatblGetRecurrringTransactions = fcnBuildDataTable("Select GUID,Description,TransDate,Amount from RecurringTransactions where AcctGUID=" & _
            lblCurrentAcctGUID.Text & " and TransType='Payment' and Automatic=False")

        If datatblGetRecurrringTransactions.Rows.Count > 0 Then
            Dim lvwitem As ListViewItem
            For iCurrentRow As Integer = 0 To datatblGetRecurrringTransactions.Rows.Count - 1
                lvwitem = lstvwPayRecurring.Items.Add(datatblGetRecurrringTransactions.Rows(iCurrentRow).Item("Description").ToString)
                lvwitem.Tag = datatblGetRecurrringTransactions.Rows(iCurrentRow).Item("GUID").ToString
                lvwitem.SubItems.Add(FormatDateTime(CDate(datatblGetRecurrringTransactions.Rows(iCurrentRow).Item("TransDate").ToString), DateFormat.ShortDate))
                lvwitem.SubItems.Add(FormatCurrency(datatblGetRecurrringTransactions.Rows(iCurrentRow).Item("Amount").ToString, 2))
            Next iCurrentRow

        End If
        lstvwPayRecurring.ListViewItemSorter = New ListViewItemComparer(1)
        lstvwPayRecurring.Sort()

    End Sub

    ''' <summary>
    ''' Order matters. The old connection is closed first, then subOpenAccountDatabase prompts for
    ''' the password or creates a new file at the new location. The register view text is saved
    ''' before every child except frmAccounts is closed, and restored after.
    ''' </summary>
    Private Sub mnuChangeZalledorDataLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeZalledorDataLocation.Click
        ' close all open database connections and restart the db process
        If frmSetZalledorDataLocation.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                connZalledor.Close()
                connZalledor.Dispose()
                'open connection
                subOpenAccountDatabase()
                Dim strCurrentRecordSearch As String
                'save the view criteria before obliterating the mdi children
                strCurrentRecordSearch = frmCheckRegister.cmbRegisterView.Text
                For Each mdiChild In Me.MdiChildren
                    If mdiChild.Name <> "frmAccounts" Then
                        mdiChild.Close()
                    End If
                Next
                'reload that information that was
                frmCheckRegister.cmbRegisterView.Text = strCurrentRecordSearch
                ' Turned off so that clearing the combobox does not load an account through
                ' cmbCurrentAccount_SelectedIndexChanged.
                bActionEnabled = False
                cmbCurrentAccount.Text = Nothing
                bActionEnabled = True
                lblCurrentAcctGUID.Text = Nothing
                lblCurrentBalance.Text = Nothing
                lstvwPayRecurring.Items.Clear()
                lblRecBalance.Text = Nothing
                chartSpending.Series("seriesSpending").Points.Clear()
                chartSpending.Series("seriesDeposit").Points.Clear()
                subProcessAutomaticTransactions()
                subGetAccountSummaryData()
                subGetCategories()
                subPopulateYearComboboxes()
                subLoadActivateChildForm(frmAccounts, frmAccounts.Text)
            Catch ex As Exception
                MsgBox("Error opening new file: " & ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Leaves only the clicked link with a border.
    ''' </summary>
    Public Sub subSetLinkBorders(ByRef lnkClickedLink As LinkLabel)
        Dim i As LinkLabel
        'When clicked are quick price update links then set their borders
        For Each i In panelLinks.Controls.OfType(Of LinkLabel)()
            If i.BorderStyle = BorderStyle.Fixed3D Then
                i.BorderStyle = BorderStyle.None
            End If
        Next
        lnkClickedLink.BorderStyle = BorderStyle.Fixed3D
    End Sub
    'Sub creates a new account in the accounts
    'datatable
    Private Sub mnuNewAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewAccount.Click
        'Clear the Account Type combobox to prepare the form for setup
        'Happens also if the account type was changed. This prevents the box
        'from populating if account was clicked again
        frmManageAccount.cmbAcctType.Items.Clear()
        'Populate the Account Type combobox
        frmManageAccount.cmbAcctType.Items.AddRange(arrAcctTypes)
        'Clear the account GUID. Sometimes it sticks around if an account was
        'updated and then another account is added
        frmManageAccount.Text = "Create Account"
        frmManageAccount.chkClosed.Enabled = False
        frmManageAccount.txtGUID.Text = Nothing
        'Display the account management form
        frmManageAccount.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same setup as mnuNewAccount_Click. Keep the two matching.
    ''' </summary>
    Private Sub lnklblNewAccount_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblNewAccount.LinkClicked
        'Clear the Account Type combobox to prepare the form for setup
        'Happens also if the account type was changed. This prevents the box
        'from populating if account was clicked again
        frmManageAccount.cmbAcctType.Items.Clear()
        'Populate the Account Type combobox
        frmManageAccount.cmbAcctType.Items.AddRange(arrAcctTypes)
        'Clear the account GUID. Sometimes it sticks around if an account was
        'updated and then another account is added
        frmManageAccount.Text = "Create Account"
        frmManageAccount.chkClosed.Enabled = False
        frmManageAccount.txtGUID.Text = Nothing
        'Display the account management form
        frmManageAccount.ShowDialog()
    End Sub
End Class
