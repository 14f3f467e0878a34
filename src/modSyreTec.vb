' Shared state and data helpers for an account register stored in a password-protected Jet
' database reached through the single shared connection connZalledor. fcnBuildDataTable and
' fcnBuildDataTableWithParameter run every read query, and most routines here turn their results
' into rows of forms such as frmAccounts, frmCategories and frmBudgetDetail. On a new data folder,
' subCreateDatabase builds the tables, indexes and the BudgetDetail view. subCheckVersion,
' subCheckRegistration and subProcessAutomaticTransactions keep the ZalledorInfo row and due
' recurring entries up to date. The account summary grid is filled in a fixed order: group header,
' account rows and a "Total:" row per group, then per-account balances, then group totals, and
' last the closed accounts. subBackupDB and subChangeDataStorePassword close connZalledor, work on
' the file, and then open a connection again.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Module modSyreTec
    Public connZalledor As OleDbConnection
    ''' <summary>
    ''' The text ends in an open parenthesis after AcctGUID=, so a caller must append the account
    ''' number and a closing parenthesis before it is a complete query.
    ''' </summary>
    Public strSQLAccountRegister As String = "Select * from AccountRegister where (AcctGUID="
    ''' <summary>
    ''' Fixed lists of type names. The credit-card arrays word the two sides differently from the
    ''' checking arrays, and the non-checking payment list is the checking list without Check.
    ''' </summary>
    Public arrPaymentTypes() As String = {"ATM", "Debit", "Check", "Other"}
    Public arrPaymentTypesNonChecking() As String = {"ATM", "Debit", "Other"}
    Public arrDepositTypes() As String = {"ATM", "Credit", "Interest", "Dividend", "Deposit", "Other"}
    Public arrAcctTypes() As String = {"Checking", "Savings", "Money Market", "Credit Card", "Other"}
    ''' <summary>
    ''' These four strings are exactly the Case labels that subProcessAutomaticTransactions matches
    ''' against the Recurrence column, so a stored Recurrence must be one of them, character for
    ''' character, to advance the date.
    ''' </summary>
    Public arrAutoRecurringInterval() As String = {"Day(s)", "Week(s)", "Month(s)", "Year(s)"}
    Public arrPaymentTypesCreditCard() As String = {"Charge", "Interest", "Debit", "Other"}
    Public arrDepositTypesCreditCard() As String = {"Payment", "Credit", "Refund", "Return", "Other"}
    ''' <summary>
    ''' The checking payment and deposit types joined, with ATM and Other listed once each: eight
    ''' names.
    ''' </summary>
    Public arrTransactionTypeAll() As String = {"ATM", "Credit", "Interest", "Dividend", "Deposit", "Debit", "Check", "Other"}
    Public lngEval As Long
    Public bRegistered As Boolean
    ''' <summary>
    ''' Day zero for the day count that subCheckRegistration stores: DateDiff("d", STARTDATE, today)
    ''' gives the number of whole days from this date to the current date.
    ''' </summary>
    Public Const STARTDATE As String = "1/1/1990"
    ''' <summary>
    ''' subCheckRegistration compares the registration text it loads with this constant. Only an
    ''' exact match sets bRegistered and disables the Register menu item without showing
    ''' frmRegister.
    ''' </summary>
    Public Const REGISTRATIONVALUE As String = "PCL8-EYJU-5XL2-57P8"
    ''' <summary>
    ''' Row colors that subSetRowBackColor chooses from. Unreconciled, pending and auto-pending rows
    ''' are tinted, and reconciled rows use plain white.
    ''' </summary>
    Public colorUnreconciled As Color = Color.FromArgb(255, 220, 185)
    Public colorReconciled As Color = Color.White
    Public colorPending As Color = Color.FromArgb(255, 255, 151)
    Public colorAutoPending As Color = Color.FromArgb(187, 255, 187)
    Public datatblSplitEntry As New DataTable
    Public strDataStorePassword As String
    Public strDataStoreOldPassword As String
    Public strRestorePassword As String
    Public bOpenMainDB As Boolean = False
    Public bDevLocation As Boolean = False
    ''' <summary>
    ''' Shared table that subGetAccountSummaryData and subUpdateAccountSummary both assign, dispose
    ''' and set to Nothing. Neither can keep data in it across a call to the other, and the local of
    ''' the same name in fcnBuildDataTable shadows it.
    ''' </summary>
    Public datatbl As New DataTable
    Public bLoadingAccount As Boolean = True
    Public bVoidStatusChanged As Boolean = False
    ''' <summary>
    ''' subPopulateCurrentAcctCombo sets this False while it rebinds the current-account combo and
    ''' sets it True again afterwards.
    ''' </summary>
    Public bActionEnabled As Boolean = True

    Public iCurrentPage As Integer = 1
    Public iCurrentTaxRow As Integer = 0
    Public iCurrentRegisterRow As Integer = 0
    Public clrBackColor As Color = Color.FromArgb(219, 227, 227)
    ''' <summary>
    ''' Folder that holds the database file, the Backups subfolder and the error log. Every path
    ''' here is built by appending a backslash and a name, so the value is expected without a
    ''' trailing backslash.
    ''' </summary>
    Public strZalledorDataLocation As String
    Public strOldZalledorDataLocation As String
    Public strHelpNamespace As String = "syretec.chm"
    Public clrBackColorList As Color = Color.FromArgb(219, 227, 227)
    Public strCurrentAcctType As String
    Public dateTestDate As Date
    Public iPreviousWindowState As Integer = 0

    ''' <summary>
    ''' Runs a query on connZalledor and returns the filled table. Disposing the DataTable does not
    ''' remove its rows, so the caller still receives the data.
    ''' </summary>
    Function fcnBuildDataTable(ByVal strSQLQuery As String) As DataTable
        Dim datatbl As New DataTable
        Dim dataAdapter As New OleDbDataAdapter(strSQLQuery, connZalledor)

        dataAdapter.Fill(datatbl)
        fcnBuildDataTable = datatbl
        datatbl.Dispose()
        datatbl = Nothing
        dataAdapter.Dispose()
        dataAdapter = Nothing
    End Function
    ''' <summary>
    ''' OleDb binds parameters by position, so the query must contain exactly one "?" placeholder,
    ''' which receives strParameterValue. A Nothing value is sent as an empty string. Unlike
    ''' fcnBuildDataTable, the returned table is not disposed.
    ''' </summary>
    Function fcnBuildDataTableWithParameter(ByVal strSQLQuery As String, ByVal strParameterValue As String) As DataTable
        Dim datatbl As New DataTable
        Dim myCommand As New OleDbCommand(strSQLQuery, connZalledor)
        Dim dataAdapter As OleDbDataAdapter

        myCommand.Parameters.AddWithValue("?", If(strParameterValue, ""))
        dataAdapter = New OleDbDataAdapter(myCommand)
        dataAdapter.Fill(datatbl)
        fcnBuildDataTableWithParameter = datatbl
        dataAdapter.Dispose()
        dataAdapter = Nothing
        myCommand.Dispose()
        myCommand = Nothing
    End Function
    ''' <summary>
    ''' Runs one DDL statement on the connection it is given. A failure is shown with strTableName
    ''' and logged, and the method then returns normally, so subCreateDatabase continues with its
    ''' next statement even if an earlier table or index was not created.
    ''' </summary>
    Sub subCreateTableOrIndex(ByRef myConn As OleDbConnection, ByVal strSQLTableDef As String, ByVal strTableName As String)
        Dim myCommand As OleDbCommand
        Try
            myCommand = New OleDbCommand(strSQLTableDef, myConn)
            myCommand.ExecuteNonQuery()
            myCommand.Dispose()
            myCommand = Nothing
        Catch ex As Exception
            MsgBox("Error creating Table/Index: " & strTableName & " - " & ex.Message, , "Table/Index Create Error")
            subWriteErrorLog("Create Table or Index", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Makes the data folder if it is missing, asks for a password, creates an empty database file
    ''' with ADOX, and then runs the table, index and view statements on a second connection opened
    ''' on the new file. connZalledor is not touched here.
    ''' </summary>
    Public Sub subCreateDatabase()
        Dim cat As New ADOX.Catalog
        Dim strSQLIndex As String
        Dim strSQLTable As String
        Dim result As DialogResult
        Dim cn2 As OleDbConnection

        ' If the folder cannot be created, the error is shown and the method still goes on to the
        ' password dialog.
        If FileIO.FileSystem.DirectoryExists(strZalledorDataLocation) = False Then
            Try
                My.Computer.FileSystem.CreateDirectory(strZalledorDataLocation)
            Catch ex As Exception
                MsgBox("Unable to create data directory '" & strZalledorDataLocation & "' Error:" & ex.Message)
            End Try
        End If
        'First, create a database.
        result = frmSetPassword.ShowDialog()
        ' strDataStorePassword is read into both connection strings only after the dialog returns
        ' OK. Any other result closes and disposes the main form, and End stops the process,
        ' because the program has no database to open.
        If result = DialogResult.OK Then
            ' Same connection string as the one given to Catalog.Create below. Create makes the
            ' file, and this connection is opened on it afterwards to run the DDL.
            cn2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strZalledorDataLocation & "\SyreTec.zalledor;Jet OLEDB:Database Password=" & strDataStorePassword)
            Try
                cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strZalledorDataLocation & "\SyreTec.zalledor;Jet OLEDB:Database Password=" & strDataStorePassword)
                cn2.Open()
                'Adding tables
                ' AccountRegister
                strSQLTable = "Create Table AccountRegister ([GUID] COUNTER, [Description] Text(100), [ZalledorTransaction] Text(50), [Reconciled] Logical, [DebitAmount] Currency, "
                strSQLTable &= "[CreditAmount] Currency, [TransDate] Date, [ZalledorComments] Memo, [Void] Logical, [Category] Text(50), [TransType] Text(15),"
                strSQLTable &= "[TaxItem] Logical, [AcctGUID] Long, [PaymentAcctGUID] Long, [PaymentDescription] Text(100), [PaymentReconciled] Logical)"
                ' Each table is followed by a unique primary index. The COUNTER GUID columns give
                ' the auto-numbered ids that AcctGUID, PaymentAcctGUID and TransactionGUID in
                ' other tables refer to.
                subCreateTableOrIndex(cn2, strSQLTable, "AccountRegister")
                strSQLIndex = "CREATE UNIQUE INDEX idx_GUID ON AccountRegister ([GUID]) WITH Primary"
                subCreateTableOrIndex(cn2, strSQLIndex, "AccountRegister")
                ' Accounts Table
                strSQLTable = "Create Table Accounts ([GUID] COUNTER, [AcctName] Text(100), [AcctType] Text(50), [AcctClosed] Logical, [BeginningBalance] Currency, "
                strSQLTable &= "[AcctNumber] Text(100), [BankName] Text(100), [Website] Text(100), [SubAcctType] Text(50), [NextCheckNumber] Long, [Favorite] Logical, "
                strSQLTable &= "[InBudget] Logical, [InTaxes] Logical)"
                subCreateTableOrIndex(cn2, strSQLTable, "Accounts")
                strSQLIndex = "CREATE UNIQUE INDEX idx_GUID ON Accounts ([GUID]) WITH Primary"
                subCreateTableOrIndex(cn2, strSQLIndex, "Accounts")
                ' The unique index on AcctName means two accounts cannot share a name. A second
                ' create with an existing name fails at insert time.
                strSQLIndex = "CREATE UNIQUE INDEX idx_AcctName ON Accounts ([AcctName])"
                subCreateTableOrIndex(cn2, strSQLIndex, "Accounts")
                ' ZalledorInfo
                strSQLTable = "Create Table ZalledorInfo ([Version] Text(10), [LastBackup] Date)"
                subCreateTableOrIndex(cn2, strSQLTable, "ZalledorInfo")
                ' ZalledorInfo's key is Version. OleDbCommandBuilder needs a primary key in the
                ' selected columns to produce UPDATE commands, which subSetLastBackupDate,
                ' subCheckVersion and subCheckRegistration rely on.
                strSQLIndex = "CREATE UNIQUE INDEX idx_Version ON ZalledorInfo ([Version]) WITH Primary"
                subCreateTableOrIndex(cn2, strSQLIndex, "ZalledorInfo")
                'Categories
                strSQLTable = "Create Table Categories ([CategoryDescription] Text(50), [TaxItem] Logical, [InBudget] Logical, [Goal] Currency)"
                subCreateTableOrIndex(cn2, strSQLTable, "Categories")
                strSQLIndex = "CREATE UNIQUE INDEX idx_CategoryDescription ON Categories ([CategoryDescription]) WITH Primary"
                ' Categories is keyed by its description text, which is the value
                ' fcnCheckIfTaxItem looks up and the text the category combos list.
                subCreateTableOrIndex(cn2, strSQLIndex, "Categories")
                'RecurringTransactions
                strSQLTable = "Create Table RecurringTransactions ([GUID] COUNTER, [Description] Text(100), [ZalledorTransaction] Text(50), [Amount] Currency, "
                strSQLTable &= "[AcctGUID] Long, [TransDate] Date, [ZalledorComments] Memo, [Category] Text(50), [TransType] Text(15),"
                strSQLTable &= "[TaxItem] Logical, [Automatic] Logical, [Use4Budget] Logical, [PaymentAcctGUID] Long, [Recurrence] Text(20), [ZalledorInterval] Long)"
                subCreateTableOrIndex(cn2, strSQLTable, "RecurringTransactions")
                strSQLIndex = "CREATE UNIQUE INDEX idx_GUID ON RecurringTransactions ([GUID]) WITH Primary"
                subCreateTableOrIndex(cn2, strSQLIndex, "RecurringTransactions")
                'SplitEntry
                strSQLTable = "Create Table SplitEntry ([GUID] COUNTER, [AcctGUID] Long, [TransactionGUID] Long, [Description] Text(100), [Amount] Currency, "
                strSQLTable &= "[TransDate] Date, [Category] Text(50))"
                subCreateTableOrIndex(cn2, strSQLTable, "SplitEntry")
                strSQLIndex = "CREATE UNIQUE INDEX idx_GUID ON SplitEntry ([GUID]) WITH Primary"
                subCreateTableOrIndex(cn2, strSQLIndex, "SplitEntry")

                'Create Views
                strSQLTable = "CREATE VIEW BudgetDetail AS SELECT AccountRegister.*, Accounts.AcctName, SplitEntry.Description, SplitEntry.Amount, SplitEntry.Category "
                strSQLTable &= "FROM ((AccountRegister LEFT OUTER JOIN SplitEntry ON AccountRegister.[GUID] = SplitEntry.TransactionGUID) LEFT OUTER JOIN Accounts ON AccountRegister.AcctGUID = Accounts.[GUID]) "
                strSQLTable &= "WHERE (Accounts.InBudget = True)"
                ' The LEFT joins keep register rows that have no split entries. A register row
                ' with several split entries appears once per entry. The WHERE clause keeps only
                ' rows whose account has InBudget set, and subGetBudgetDetailInfo reads rows of
                ' this shape.
                subCreateTableOrIndex(cn2, strSQLTable, "BudgetDetail")
            Catch ex As COMException
                MessageBox.Show(ex.Message, "Error creating database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                subWriteErrorLog("Create Database", ex.Message)
            Finally
                cn2.Close()
                cn2.Dispose()
                cn2 = Nothing
                cat = Nothing
            End Try
        Else
            mdiMain.Close()
            mdiMain.Dispose()
            End
        End If

    End Sub
    Public Sub DB35Updates()

    End Sub
    ''' <summary>
    ''' Closes the shared connection so the database file can be copied while it is not in use, then
    ''' reopens it and records the backup date. The Backups folder is not created here, so the copy
    ''' fails into the Catch if that folder is missing; the connection is reopened there.
    ''' </summary>
    Public Sub subBackupDB()
        Dim strDateFileName As String

        Cursor.Current = Cursors.WaitCursor
        Try
            connZalledor.Close()
            ' The name joins month, day, year, hour and minute as plain numbers with no
            ' separators, followed by the .bbux extension, in the Backups subfolder.
            strDateFileName = String.Concat(Now.Month.ToString, Now.Day.ToString, Now.Year.ToString, Now.Hour.ToString, Now.Minute.ToString)
            FileCopy(strZalledorDataLocation & "\SyreTec.zalledor", strZalledorDataLocation & "\Backups\SyreTec_" & strDateFileName & ".bbux")
            connZalledor.Open()
            ' The backup date is written only after the copy and the reopen both succeed. Any
            ' exception jumps straight to the Catch and skips it.
            subSetLastBackupDate()
        Catch ex As Exception
            MsgBox("Backup failed! " & ex.Message)
            subWriteErrorLog("Backup failed", ex.Message)
            If connZalledor.State = ConnectionState.Closed Then connZalledor.Open()
        End Try
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Stores today's short date as LastBackup on the first ZalledorInfo row. Nothing is written when
    ''' the table is empty.
    ''' </summary>
    Public Sub subSetLastBackupDate()
        Dim datatblInfo As New DataTable
        Dim dataAdapter As New OleDbDataAdapter
        Dim datarowInfo As DataRow
        Dim mycommandbuilder As New OleDbCommandBuilder

        dataAdapter = New OleDbDataAdapter("Select TOP 1 * from ZalledorInfo", connZalledor)
        ' The builder derives its UPDATE from the SELECT and the Version primary key. Without that
        ' key, Update would fail and land in the Catch below.
        mycommandbuilder = New OleDbCommandBuilder(dataAdapter)
        dataAdapter.Fill(datatblInfo)
        If datatblInfo.Rows.Count > 0 Then
            datarowInfo = datatblInfo.Rows(0)
            datarowInfo("LastBackup") = Now.ToShortDateString
            Try
                dataAdapter.Update(datatblInfo)
            Catch ex As Exception
                MsgBox(ex.Message)
                subWriteErrorLog("Set Last Backup Date", ex.Message)
            End Try
        End If
        datatblInfo.Dispose()
        datatblInfo = Nothing
        dataAdapter.Dispose()
        dataAdapter = Nothing
        mycommandbuilder.Dispose()
        mycommandbuilder = Nothing

    End Sub
    Public Sub subChangeDataStorePassword()
        Dim mycommand As OleDbCommand
        Dim myconn2 As OleDbConnection
        Dim result As DialogResult

        ' Inside this method, strDataStorePassword is read after the dialog as the new password,
        ' so the current value is kept first. Only the OK result goes on to change anything.
        strDataStoreOldPassword = strDataStorePassword
        result = frmSetPassword.ShowDialog()
        If result = DialogResult.OK Then
            Try
                mycommand = New OleDbCommand
                ' Jet changes a database password only on an exclusive open. That is why the
                ' shared connection is closed and a second connection is opened with Share Deny
                ' Read and Share Deny Write, using the old password.
                connZalledor.Close()
                myconn2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strZalledorDataLocation & "\SyreTec.zalledor;Jet OLEDB:Database Password=" & strDataStoreOldPassword & ";Mode=Share Deny Read|Share Deny Write;")
                myconn2.Open()
                mycommand.Connection = myconn2
                ' Jet takes the new password first and the old one second, each in square
                ' brackets.
                mycommand.CommandText = "ALTER DATABASE PASSWORD [" & strDataStorePassword & "][" & strDataStoreOldPassword & "]"
                mycommand.ExecuteNonQuery()
                myconn2.Close()
                ' A new connection object with the new password replaces the shared one, because
                ' the old object's connection string still holds the old password.
                connZalledor = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strZalledorDataLocation & "\SyreTec.zalledor;Jet OLEDB:Database Password=" & strDataStorePassword)
                connZalledor.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
                subWriteErrorLog("Change Password error", ex.Message)
                ' The file keeps its old password: the exclusive connection is let go and the
                ' shared one opened again with the old password.
                If myconn2 IsNot Nothing Then myconn2.Close()
                ' Restoring the variable makes later connection strings use the password the file
                ' still has.
                strDataStorePassword = strDataStoreOldPassword
                If connZalledor.State = ConnectionState.Closed Then connZalledor.Open()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Deletes in a fixed order: the account's register rows, then its recurring transactions, then
    ''' the Accounts row. Each step has its own error handling in subDeleteAccountData, so a failure
    ''' is shown and logged and the later steps still run. Only rows whose AcctGUID equals the
    ''' account are matched.
    ''' </summary>
    Public Sub subDeleteAccount(ByVal lngAcctGUID As Long, ByVal strAcctName As String)
        Dim strDeleteString As String
        'Delete all AccountRegister items for account
        strDeleteString = "Delete from AccountRegister where AcctGUID=" & lngAcctGUID
        subDeleteAccountData(strDeleteString, strAcctName)
        'Delete all of the Reccurring Transactions for the account
        strDeleteString = "Delete from RecurringTransactions where AcctGUID=" & lngAcctGUID
        subDeleteAccountData(strDeleteString, strAcctName)
        'Delete account
        strDeleteString = "Delete from Accounts where GUID=" & lngAcctGUID
        subDeleteAccountData(strDeleteString, strAcctName)

    End Sub
    ''' <summary>
    ''' Runs one delete statement on the shared connection. strAcctName is used only in the error
    ''' message.
    ''' </summary>
    Public Sub subDeleteAccountData(ByVal strDeleteString As String, ByVal strAcctName As String)
        Dim mycommand As OleDbCommand

        Try
            mycommand = New OleDbCommand(strDeleteString, connZalledor)
            mycommand.ExecuteNonQuery()
            mycommand.Dispose()
            mycommand = Nothing
        Catch ex As Exception
            MsgBox("Error deleting account: " & strAcctName & " - " & ex.Message, , "Account Delete Error")
            subWriteErrorLog("Delete account", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Decides the registration state at startup. An empty ZalledorInfo table gets seeded registration
    ''' information and shows the register dialog. Otherwise a value different from
    ''' REGISTRATIONVALUE shows the dialog, and the application ends unless lngEval is non-zero or
    ''' the dialog sets bRegistered.
    ''' </summary>
    Public Sub subCheckRegistration()
        Dim strRegistration As String
        Dim datatblInfo As New DataTable
        Dim dataAdapter As New OleDbDataAdapter
        Dim datarowInfo As DataRow
        Dim mycommandbuilder As OleDbCommandBuilder

        Cursor.Current = Cursors.WaitCursor
        ' Cleared first, so that during this call only a matching stored value or frmRegister can
        ' set it.
        bRegistered = False
        dataAdapter = New OleDbDataAdapter("Select * from ZalledorInfo", connZalledor)
        mycommandbuilder = New OleDbCommandBuilder(dataAdapter)
        dataAdapter.Fill(datatblInfo)
        ' An empty ZalledorInfo table means this is the first check on this database. The seeded
        ' value is a day count, for example "100" when today is 100 days after STARTDATE, which
        ' cannot equal REGISTRATIONVALUE.
        If datatblInfo.Rows.Count = 0 Then
            Call subSaveZalledorRegistrationInformation(CStr(DateDiff("d", STARTDATE, Format(Now, "Short Date"))))
            Try
                dataAdapter.Update(datatblInfo)
            Catch ex As Exception
                MsgBox("Check Registration: " & ex.Message)
            End Try
            frmRegister.ShowDialog()
        Else
            ' The first ZalledorInfo row is kept so that a stored Registration column can be read
            ' when fcnLoadZalledorRegistrationInformation returns nothing.
            datarowInfo = datatblInfo.Rows(0)
            strRegistration = fcnLoadZalledorRegistrationInformation()
            If strRegistration = vbNullString Then
                ' The ZalledorInfo table created by subCreateDatabase has two columns. A third column
                ' is read as a stored Registration value and used when the saved information is
                ' empty.
                If datarowInfo.ItemArray.Count = 3 Then
                    strRegistration = datarowInfo("Registration")
                Else
                    strRegistration = CStr(DateDiff("d", STARTDATE, Format(Now, "Short Date")))
                End If
                Call subSaveZalledorRegistrationInformation(strRegistration)
            End If

            ' Any text that differs, including the day-count values seeded above, leads to
            ' frmRegister.
            If strRegistration <> REGISTRATIONVALUE Then
                frmRegister.ShowDialog()
                If lngEval = 0 And bRegistered = False Then
                    mdiMain.Dispose()
                    mdiMain.Close()
                    End
                End If
            Else
                mdiMain.mnuitemRegister.Enabled = False
                bRegistered = True
            End If
        End If
        datatblInfo.Dispose()
        datatblInfo = Nothing
        datarowInfo = Nothing
        dataAdapter.Dispose()
        dataAdapter = Nothing
        mycommandbuilder.Dispose()
        mycommandbuilder = Nothing
    End Sub
    ''' <summary>
    ''' Stores the running Major.Minor version in ZalledorInfo. It inserts a row when the table is empty
    ''' and otherwise only ever raises the stored number. Both are compared as versions, so
    ''' "3.10" is above "3.9".
    ''' </summary>
    Public Sub subCheckVersion()
        Dim datatblInfo As New DataTable
        Dim dataAdapter As New OleDbDataAdapter
        Dim datarowInfo As DataRow
        Dim mycommandbuilder As OleDbCommandBuilder
        Dim strVersionNumber As String

        Cursor.Current = Cursors.WaitCursor
        strVersionNumber = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        dataAdapter = New OleDbDataAdapter("Select * from ZalledorInfo", connZalledor)
        mycommandbuilder = New OleDbCommandBuilder(dataAdapter)

        dataAdapter.Fill(datatblInfo)
        ' The inserted row sets only Version, so LastBackup stays null. subSetLastBackupDate
        ' writes only when a row exists, so on a new database this method has to run before a
        ' backup date can be recorded.
        If datatblInfo.Rows.Count = 0 Then
            datarowInfo = datatblInfo.NewRow
            datarowInfo("Version") = strVersionNumber
            datatblInfo.Rows.Add(datarowInfo)
            Try
                dataAdapter.Update(datatblInfo)
            Catch ex As Exception
                MsgBox("Check Version: " & ex.Message)

            End Try

        Else
            datarowInfo = datatblInfo.Rows(0)
            If New Version(datarowInfo("Version").ToString) < New Version(strVersionNumber) Then
                datarowInfo("Version") = strVersionNumber
                Try
                    dataAdapter.Update(datatblInfo)
                Catch ex As Exception
                    MsgBox("Check Version: " & ex.Message)
                End Try
            End If
        End If
        datatblInfo.Dispose()
        datatblInfo = Nothing
        datarowInfo = Nothing
        dataAdapter.Dispose()
        dataAdapter = Nothing
        mycommandbuilder.Dispose()
        mycommandbuilder = Nothing

    End Sub
    ''' <summary>
    ''' Appends one line per error to SyreTecError.log in the data folder. WriteLine writes the
    ''' time, module and message as comma-separated quoted fields, and file number 1 is opened and
    ''' closed within this call.
    ''' </summary>
    Public Sub subWriteErrorLog(ByVal strErrorModule As String, ByVal strErrorMessage As String)
        ' A bound of 2 gives three elements, one per field on the log line.
        Dim objErrorObject(2) As Object
        FileOpen(1, strZalledorDataLocation & "\SyreTecError.log", OpenMode.Append)

        objErrorObject(0) = Now.ToString
        objErrorObject(1) = strErrorModule
        objErrorObject(2) = strErrorMessage
        WriteLine(1, objErrorObject)

        FileClose(1)

    End Sub

    ''' <summary>
    ''' Refills the category list view and the three category combos from Categories sorted by
    ''' description. Budget categories get an icon, a tooltip and their Goal as a currency subitem.
    ''' </summary>
    Public Sub subGetCategories()
        Dim datatblCategories As New DataTable
        Dim lstItem As ListViewItem
        Dim lstSubItem As ListViewItem

        frmCategories.lstvwCategories.Items.Clear()
        frmCheckRegister.cmbPaymentCategory.Items.Clear()
        frmCheckRegister.cmbDepositCategory.Items.Clear()
        frmRecurringTransactions.cmbRecurringTransCategory.Items.Clear()
        datatblCategories = fcnBuildDataTable("Select CategoryDescription,InBudget,Goal from Categories order by CategoryDescription")
        ' "(Unspecified)" is added before any category, so it is item 0 in each of the three
        ' combos even when the table is empty.
        frmCheckRegister.cmbPaymentCategory.Items.Add("(Unspecified)")
        frmCheckRegister.cmbDepositCategory.Items.Add("(Unspecified)")
        frmRecurringTransactions.cmbRecurringTransCategory.Items.Add("(Unspecified)")
        If datatblCategories.Rows.Count > 0 Then
            For x As Integer = 0 To datatblCategories.Rows.Count - 1
                ' ImageIndex 1 marks a budget category. ImageIndex -1 shows no image, so
                ' non-budget rows stay plain and have no Goal subitem.
                If datatblCategories.Rows(x).Item("InBudget") = True Then
                    lstItem = frmCategories.lstvwCategories.Items.Add(datatblCategories.Rows(x).Item("CategoryDescription").ToString)
                    lstItem.ImageIndex = 1
                    lstItem.ToolTipText = "In Budget"
                    lstItem.SubItems.Add(FormatCurrency(datatblCategories.Rows(x).Item("Goal"), 2))
                Else
                    lstSubItem = frmCategories.lstvwCategories.Items.Add(datatblCategories.Rows(x).Item("CategoryDescription").ToString)
                    lstSubItem.ImageIndex = -1
                End If

                frmCheckRegister.cmbPaymentCategory.Items.Add(datatblCategories.Rows(x).Item("CategoryDescription").ToString)
                frmCheckRegister.cmbDepositCategory.Items.Add(datatblCategories.Rows(x).Item("CategoryDescription").ToString)
                frmRecurringTransactions.cmbRecurringTransCategory.Items.Add(datatblCategories.Rows(x).Item("CategoryDescription").ToString)
            Next x
            ' Recalculated only when at least one category exists. With an empty table, the three
            ' budget labels keep whatever text they had before.
            subCalculateBudgetNumbers()
        End If
        datatblCategories.Dispose()
        datatblCategories = Nothing

    End Sub
    ''' <summary>
    ''' Budget difference = planned income minus planned spending. For example, recurring Use4Budget
    ''' amounts 2000 and 500 with category goals 1200, 300 and 400 give 2500 − 1900 = 600, shown as
    ''' currency.
    ''' </summary>
    Public Sub subCalculateBudgetNumbers()
        Dim dblDepositTotal As Double
        Dim dblPaymentTotal As Double
        Dim dblDiff As Double

        dblDepositTotal = fcnBudgetGetDepositTotal()
        dblPaymentTotal = fcnBudgetGetPaymentTotal()
        dblDiff = dblDepositTotal - dblPaymentTotal
        frmCategories.lblBudgetedDepositTotal.Text = FormatCurrency(dblDepositTotal, 2)
        frmCategories.lblBudgetedPaymentsTotal.Text = FormatCurrency(dblPaymentTotal, 2)
        frmCategories.lblBudgetedDifference.Text = FormatCurrency(dblDiff, 2)

    End Sub
    ''' <summary>
    ''' Planned spending is the sum of Goal over every category with InBudget set. No such
    ''' categories gives 0.
    ''' </summary>
    Public Function fcnBudgetGetPaymentTotal() As Double
        Dim datatblSearch As DataTable
        Dim dblSum As Double

        dblSum = 0
        datatblSearch = fcnBuildDataTable("Select Goal from Categories Where InBudget=True")
        If datatblSearch.Rows.Count > 0 Then
            For Each datarowSearch As DataRow In datatblSearch.Rows
                dblSum += datarowSearch.Item("Goal")
            Next
        End If
        fcnBudgetGetPaymentTotal = dblSum
    End Function

    ''' <summary>
    ''' Planned income is the sum of Amount over every recurring transaction flagged Use4Budget
    ''' whose account has InBudget set. The inner join drops recurring rows whose account no longer
    ''' exists.
    ''' </summary>
    Public Function fcnBudgetGetDepositTotal() As Double
        Dim datatblSearch As DataTable
        Dim dblSum As Double

        dblSum = 0
        datatblSearch = fcnBuildDataTable("SELECT RecurringTransactions.Amount FROM (Accounts INNER JOIN RecurringTransactions ON Accounts.[GUID] = RecurringTransactions.AcctGUID) WHERE (Accounts.InBudget = True and RecurringTransactions.Use4Budget=True)")
        If datatblSearch.Rows.Count > 0 Then
            For Each datarowSearch As DataRow In datatblSearch.Rows
                dblSum += datarowSearch.Item("Amount")
            Next
        End If
        fcnBudgetGetDepositTotal = dblSum
    End Function

    ''' <summary>
    ''' Posts every automatic recurring transaction that is due, skipping closed accounts. For each
    ''' one it adds register entries and moves TransDate forward by its interval until the next date
    ''' is after today. All the changed dates are then saved with one adapter Update.
    ''' </summary>
    Public Sub subProcessAutomaticTransactions()
        Dim mycommandbuilder As OleDbCommandBuilder
        Dim dataAdapter As OleDbDataAdapter
        Dim datarowTransaction As DataRow
        Dim datatblRecurringTransactions As New DataTable
        Dim bTransactionCreatedOK As Boolean
        Dim strNewDate As String
        Dim datatblMyTable As DataTable
        Dim datarowMyRow As DataRow
        Dim mystring As String

        dataAdapter = New OleDbDataAdapter
        bTransactionCreatedOK = False
        strNewDate = ""
        datatblMyTable = New DataTable
        mystring = ""
        Cursor.Current = Cursors.WaitCursor
        datatblMyTable = fcnBuildDataTable("Select GUID from Accounts where AcctClosed=TRUE")
        ' Builds an exclusion clause from the closed accounts. For GUIDs 3 and 7 the text grows to
        ' " and (AcctGUID<>3 and AcctGUID<>7 and ". The Substring then drops the trailing five
        ' characters " and " and the ")" closes it: " and (AcctGUID<>3 and AcctGUID<>7)".
        If datatblMyTable.Rows.Count > 0 Then
            mystring = " and ("
            For Each datarowMyRow In datatblMyTable.Rows
                mystring += "AcctGUID<>" & datarowMyRow("GUID") & " and "
            Next
            mystring = mystring.Substring(0, mystring.Length - 5) & ")"
        Else
            ' Nothing concatenates as empty text, so with no closed accounts the query gets no
            ' extra clause.
            mystring = Nothing
        End If
        ' Jet reads #...# date literals month first. The escaped slashes in the format keep a
        ' literal "/" whatever the locale's date separator is. Using <= makes entries dated today
        ' due.
        dataAdapter = New OleDbDataAdapter("Select * from RecurringTransactions where Automatic=True and TransDate <= #" & Format(Now, "MM\/dd\/yyyy") & "# " & mystring & " Order by GUID", connZalledor)
        ' The builder lets the single Update after the loop write each advanced TransDate back to
        ' RecurringTransactions.
        mycommandbuilder = New OleDbCommandBuilder(dataAdapter)
        dataAdapter.Fill(datatblRecurringTransactions)
        If datatblRecurringTransactions.Rows.Count > 0 Then
            For x As Integer = 0 To datatblRecurringTransactions.Rows.Count - 1
                datarowTransaction = datatblRecurringTransactions.Rows(x)
                ' Catch-up loop. For example, TransDate on the 10th, "Month(s)" with interval 1,
                ' and today the 15th two months later: entries are posted for the 10th of all
                ' three months, and the loop ends when the next date lands a month after today. A
                ' next date equal to today gives a DateDiff of 0, which is not < 0, so today's
                ' entry is posted too. OrElse keeps CDate from running once posting fails.
                Do
                    bTransactionCreatedOK = fcnAddAutoTransactionToAccountRegister(datarowTransaction)
                    'Update datarow in recurring transaction
                    If bTransactionCreatedOK = True Then
                        strNewDate = Nothing
                        Select Case datarowTransaction("Recurrence")
                            Case "Day(s)"
                                strNewDate = DateAdd(DateInterval.Day, datarowTransaction("ZalledorInterval"), datarowTransaction("TransDate"))
                            Case "Week(s)"
                                strNewDate = DateAdd(DateInterval.WeekOfYear, datarowTransaction("ZalledorInterval"), datarowTransaction("TransDate"))
                            Case "Month(s)"
                                strNewDate = DateAdd(DateInterval.Month, datarowTransaction("ZalledorInterval"), datarowTransaction("TransDate"))
                            Case "Year(s)"
                                strNewDate = DateAdd(DateInterval.Year, datarowTransaction("ZalledorInterval"), datarowTransaction("TransDate"))
                        End Select
                        ' The advanced date is written only to the in-memory row. It reaches the
                        ' database through the Update after the loop.
                        datarowTransaction("TransDate") = strNewDate
                    End If
                    ' An entry that cannot be saved stops this transaction's catch-up; its date stays.
                Loop Until bTransactionCreatedOK = False OrElse DateDiff(DateInterval.Day, CDate(strNewDate), CDate(FormatDateTime(Now, DateFormat.ShortDate))) < 0

            Next
            Try
                ' Register entries were already saved one by one inside
                ' fcnAddAutoTransactionToAccountRegister. This call writes only the advanced
                ' TransDate values of the recurring rows.
                dataAdapter.Update(datatblRecurringTransactions)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
        datatblRecurringTransactions.Dispose()
        datatblRecurringTransactions = Nothing
        datarowTransaction = Nothing
        dataAdapter.Dispose()
        dataAdapter = Nothing
        mycommandbuilder.Dispose()
        mycommandbuilder = Nothing
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Inserts one AccountRegister row built from a recurring-transaction row and returns whether
    ''' the insert succeeded. subProcessAutomaticTransactions uses that result to decide whether to
    ''' advance the date and keep catching up. The recurring row is only read here.
    ''' </summary>
    Public Function fcnAddAutoTransactionToAccountRegister(ByRef datarowTransaction As DataRow) As Boolean
        Dim mycommandbuilder As OleDbCommandBuilder
        Dim dataAdapter As OleDbDataAdapter
        Dim datarowAccountRegister As DataRow
        Dim datatblAccountRegister As New DataTable
        Dim bAccountRegisterUpdateSucceeded As Boolean
        dataAdapter = New OleDbDataAdapter

        'Copy data to AccountRegister
        dataAdapter = New OleDbDataAdapter("Select * from AccountRegister where AcctGUID=" & datarowTransaction("AcctGUID").ToString & " Order by GUID", connZalledor)
        mycommandbuilder = New OleDbCommandBuilder(dataAdapter)
        ' Filling with the account's existing rows gives the table its columns for NewRow, and
        ' lets the command builder produce the INSERT that Update uses for the one added row.
        dataAdapter.Fill(datatblAccountRegister)
        datarowAccountRegister = datatblAccountRegister.NewRow

        ' Payments put the amount in DebitAmount and deposits in CreditAmount, both unreconciled.
        ' The amount is formatted to two decimals before it goes into the Currency column.
        Select Case datarowTransaction("TransType").ToString
            Case "Payment"
                datarowAccountRegister("AcctGUID") = datarowTransaction("AcctGUID").ToString
                datarowAccountRegister("Category") = datarowTransaction("Category").ToString
                datarowAccountRegister("ZalledorComments") = datarowTransaction("ZalledorComments").ToString
                datarowAccountRegister("DebitAmount") = FormatNumber(datarowTransaction("Amount").ToString, 2)
                datarowAccountRegister("TransDate") = FormatDateTime(datarowTransaction("TransDate"), DateFormat.ShortDate)
                datarowAccountRegister("Description") = datarowTransaction("Description").ToString
                datarowAccountRegister("Reconciled") = False
                datarowAccountRegister("TaxItem") = datarowTransaction("TaxItem")
                datarowAccountRegister("ZalledorTransaction") = datarowTransaction("ZalledorTransaction").ToString
                datarowAccountRegister("TransType") = "Payment"
            Case "Deposit"
                datarowAccountRegister("AcctGUID") = datarowTransaction("AcctGUID").ToString
                datarowAccountRegister("Category") = datarowTransaction("Category").ToString
                datarowAccountRegister("ZalledorComments") = datarowTransaction("ZalledorComments").ToString
                datarowAccountRegister("CreditAmount") = FormatNumber(datarowTransaction("Amount").ToString, 2)
                datarowAccountRegister("TransDate") = FormatDateTime(datarowTransaction("TransDate"), DateFormat.ShortDate)
                datarowAccountRegister("Description") = datarowTransaction("Description").ToString
                datarowAccountRegister("Reconciled") = False
                datarowAccountRegister("TaxItem") = datarowTransaction("TaxItem")
                datarowAccountRegister("ZalledorTransaction") = datarowTransaction("ZalledorTransaction").ToString
                datarowAccountRegister("TransType") = "Deposit"
            ' A transfer is stored once: CreditAmount on the receiving account AcctGUID, with the
            ' source account in PaymentAcctGUID. subUpdateAccountSummary adds the amount for the
            ' receiving account and subtracts it for the source account. The two descriptions name
            ' the other side by account name.
            Case "Transfer"
                datarowAccountRegister("AcctGUID") = datarowTransaction("AcctGUID").ToString
                datarowAccountRegister("Category") = datarowTransaction("Category").ToString
                datarowAccountRegister("ZalledorComments") = datarowTransaction("ZalledorComments").ToString
                datarowAccountRegister("CreditAmount") = FormatNumber(datarowTransaction("Amount").ToString, 2)
                datarowAccountRegister("TransDate") = FormatDateTime(datarowTransaction("TransDate"), DateFormat.ShortDate)
                datarowAccountRegister("Reconciled") = False
                datarowAccountRegister("TaxItem") = datarowTransaction("TaxItem")
                datarowAccountRegister("ZalledorTransaction") = datarowTransaction("ZalledorTransaction").ToString
                datarowAccountRegister("PaymentAcctGUID") = datarowTransaction("PaymentAcctGUID").ToString
                datarowAccountRegister("PaymentDescription") = "Transfer to - " & fcnGetAccountDescription(datarowTransaction("AcctGUID"))
                datarowAccountRegister("Description") = "Transfer from - " & fcnGetAccountDescription(datarowTransaction("PaymentAcctGUID"))
                datarowAccountRegister("TransType") = "Transfer"
        End Select

        datatblAccountRegister.Rows.Add(datarowAccountRegister)
        Try
            ' Only the newly added row is pending, so Update performs a single INSERT. A failure
            ' is shown and reported to the caller as False.
            dataAdapter.Update(datatblAccountRegister)
            bAccountRegisterUpdateSucceeded = True
        Catch ex As Exception
            MsgBox(ex.Message)
            bAccountRegisterUpdateSucceeded = False
        End Try

        datatblAccountRegister.Dispose()
        datatblAccountRegister = Nothing
        datarowAccountRegister = Nothing
        dataAdapter.Dispose()
        dataAdapter = Nothing
        mycommandbuilder.Dispose()
        mycommandbuilder = Nothing
        fcnAddAutoTransactionToAccountRegister = bAccountRegisterUpdateSucceeded

    End Function
    ''' <summary>
    ''' Returns the account's name, or "(Unknown)" when no Accounts row has that GUID.
    ''' </summary>
    Public Function fcnGetAccountDescription(ByVal lngAcctGUID As Long) As String
        Dim datatblAcctDescription As New DataTable

        datatblAcctDescription = fcnBuildDataTable("Select AcctName from Accounts where GUID=" & lngAcctGUID)
        If datatblAcctDescription.Rows.Count > 0 Then
            fcnGetAccountDescription = datatblAcctDescription.Rows(0)("AcctName").ToString
        Else
            fcnGetAccountDescription = "(Unknown)"
        End If
        datatblAcctDescription.Dispose()
        datatblAcctDescription = Nothing

    End Function

    ''' <summary>
    ''' Applies clrBackColor to forms, tabs and chart page borders, and clrBackColorList to grids
    ''' and list views. Everything runs inside one Try, so the first failing assignment skips all
    ''' the later ones and is only logged.
    ''' </summary>
    Public Sub subSetBackColor()
        Try
            mdiMain.BackColor = clrBackColor
            mdiMain.chartSpending.BorderSkin.PageColor = clrBackColor
            frmCheckRegister.BackColor = clrBackColor
            frmSpending.BackColor = clrBackColor
            frmAccounts.BackColor = clrBackColor
            frmBudget.BackColor = clrBackColor
            frmCategories.BackColor = clrBackColor
            frmTaxes.BackColor = clrBackColor
            frmRecurringTransactions.BackColor = clrBackColor
            frmCategories.lblCategoryDescription.BackColor = clrBackColor
            frmCheckRegister.tabDeposit.BackColor = clrBackColor
            frmCheckRegister.tabPayment.BackColor = clrBackColor
            frmCheckRegister.tabTransfer.BackColor = clrBackColor
            frmCheckRegister.tabSearch.BackColor = clrBackColor
            frmBudget.chrtBudget.BorderSkin.PageColor = clrBackColor

            frmCheckRegister.grdCheckRegister.BackgroundColor = clrBackColorList
            frmSpending.grdSpendingDeposits.BackgroundColor = clrBackColorList
            frmBudget.grdBudget.BackgroundColor = clrBackColorList
            frmAccounts.grdSummary.BackgroundColor = clrBackColorList
            frmSpending.grdSpendingPayments.BackgroundColor = clrBackColorList
            frmTaxes.grdTaxItems.BackgroundColor = clrBackColorList
            frmCategories.lstvwCategories.BackColor = clrBackColorList
            frmRecurringTransactions.lstvwRecurring.BackColor = clrBackColorList
            mdiMain.lstvwPayRecurring.BackColor = clrBackColorList
        Catch ex As Exception
            subWriteErrorLog("Set back colors", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the accounts grid from scratch. The favourites group comes first, then one group
    ''' per account type for the remaining open accounts. Each group has a header row, one row per
    ''' account and a "Total:" row. Balances and group totals are then filled in, closed accounts
    ''' are appended last, and the current-account combo is refreshed. Any error is only logged.
    ''' </summary>
    Public Sub subGetAccountSummaryData()
        Dim lngGuid As Long
        Dim strGroupName As String = ""
        Dim datarowAcctType As DataRow
        Dim datatblAcctType As DataTable
        Dim dblAccountBalance As Double = 0
        Dim dblAccountRecBalance As Double = 0
        Dim datacellText As New DataGridViewTextBoxCell
        Dim x As Integer

        frmAccounts.grdSummary.Rows.Clear()

        Try
            ' Load all favorite accounts first.
            datatbl = fcnBuildDataTable("Select [GUID],[AcctName],[BeginningBalance],[AcctType],[Website] from Accounts Where Favorite=True and AcctClosed=False Order By AcctType")
            ' The header row takes the grid background as its normal and selected color, so it
            ' reads as a label and not as a selectable account.
            If datatbl.Rows.Count > 0 Then
                frmAccounts.grdSummary.Rows.Add()
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colType").Value = "Favorites"
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colType").Style.Font = New Font(frmAccounts.grdSummary.Font, FontStyle.Bold)
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = frmAccounts.grdSummary.BackgroundColor
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = frmAccounts.grdSummary.BackgroundColor
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
                subPopulateSummaryTable(datatbl, False)
                frmAccounts.grdSummary.Rows.Add()
                ' The name cell becomes a plain text cell holding "Total:". subUpdateSummaryTotals
                ' finds the rows it writes group sums into by that exact text.
                subReplaceCell(frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1), "colAcctName", datacellText.Clone)
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colAcctName").Value = "Total:"
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colAcctName").Style.Font = New Font(frmAccounts.grdSummary.Font, FontStyle.Bold)
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colAcctName").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = Color.PaleTurquoise
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.PaleTurquoise
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
            End If
            datatbl.Dispose()
            datatbl = Nothing


            'Load all other accounts.
            datatbl = fcnBuildDataTable("Select distinct [AcctType] from Accounts Where Favorite=False and AcctClosed=False Order by AcctType")
            ' One group per distinct account type. Each type's accounts are fetched with the type
            ' bound as the query's single parameter.
            If datatbl.Rows.Count > 0 Then
                For Each datarowAcctType In datatbl.Rows
                    datatblAcctType = fcnBuildDataTableWithParameter("Select [GUID],[AcctName],[BeginningBalance],[AcctType],[Website] from Accounts Where Favorite=False and AcctClosed=False and AcctType=?", datarowAcctType("AcctType").ToString)
                    ' Add group
                    frmAccounts.grdSummary.Rows.Add()
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colType").Value = datarowAcctType("AcctType")
                    lngGuid = frmAccounts.grdSummary.Rows.Count
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colType").Style.Font = New Font(frmAccounts.grdSummary.Font, FontStyle.Bold)
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = frmAccounts.grdSummary.BackgroundColor
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = frmAccounts.grdSummary.BackgroundColor
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black

                    '  Add accounts
                    subPopulateSummaryTable(datatblAcctType, False)

                    frmAccounts.grdSummary.Rows.Add()
                    subReplaceCell(frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1), "colAcctName", datacellText.Clone)
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colAcctName").Value = "Total:"
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colAcctName").Style.Font = New Font(frmAccounts.grdSummary.Font, FontStyle.Bold)
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colAcctName").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = Color.PaleTurquoise
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = Color.PaleTurquoise
                    frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
                    Next
            End If
            datatbl.Dispose()
            datatbl = Nothing

            ' Update column data.
            For x = 0 To frmAccounts.grdSummary.RowCount - 1
                ' Only account rows have a colGUID value. Header and Total rows are skipped, and
                ' each account row gets its balance from subUpdateAccountSummary before the totals
                ' are summed.
                If frmAccounts.grdSummary.Rows(x).Cells("colGUID").Value <> Nothing Then
                    subUpdateAccountSummary(frmAccounts.grdSummary.Rows(x).Cells("colGUID").Value)
                End If
            Next
            ' Set Total Balance Row.
            subUpdateSummaryTotals()

            'Load closed accounts
            datatbl = fcnBuildDataTable("Select [GUID],[AcctName],[BeginningBalance],[AcctType],[Website] from Accounts Where AcctClosed=True")
            ' Closed accounts are added after the balances and totals are computed, so they get no
            ' balance and no Total row. Their colRecBalance holds the "Delete Account" link that
            ' subUpdateSummaryTotals skips.
            If datatbl.Rows.Count > 0 Then
                frmAccounts.grdSummary.Rows.Add()
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colType").Value = "Closed"
                lngGuid = frmAccounts.grdSummary.Rows.Count - 1
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colType").Style.Font = New Font(frmAccounts.grdSummary.Font, FontStyle.Bold)
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = frmAccounts.grdSummary.BackgroundColor
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = frmAccounts.grdSummary.BackgroundColor
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.SelectionForeColor = Color.Black
                subPopulateSummaryTable(datatbl, True)
            End If
            datatbl.Dispose()
            datatbl = Nothing
            subPopulateCurrentAcctCombo()
        Catch ex As Exception
            subWriteErrorLog("Get account summary data", ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the tax-year and budget-year combos with every year from the earliest register date up
    ''' to the current year. With no register rows, only the current year is listed.
    ''' </summary>
    Sub subPopulateYearComboboxes()
        Dim datatblYears As DataTable
        Dim lngCurrentYear As Long
        Dim lngEarliestYear As Long
        Dim datDate As Date

        frmTaxes.cmbTaxYear.Items.Clear()
        frmBudget.cmbBudgetYear.Items.Clear()
        lngCurrentYear = Now.Year()

        datatblYears = fcnBuildDataTable("Select TOP 1 TransDate from AccountRegister Order by TransDate")
        ' For example, earliest entry three years back: that year is added, then the loop adds
        ' each following year, giving four entries ending with the current year. An earliest year
        ' equal to or after the current year gives just that one entry.
        If datatblYears.Rows.Count > 0 Then
            datDate = datatblYears.Rows(0)("TransDate")
            lngEarliestYear = datDate.Year
            frmTaxes.cmbTaxYear.Items.Add(lngEarliestYear)
            frmBudget.cmbBudgetYear.Items.Add(lngEarliestYear)
            ' If the earliest date is before the current year,  add the intervening years,
            Do Until lngEarliestYear >= lngCurrentYear
                lngEarliestYear += 1
                frmTaxes.cmbTaxYear.Items.Add(lngEarliestYear)
                frmBudget.cmbBudgetYear.Items.Add(lngEarliestYear)
            Loop
        Else
            ' If no records, add current year.
            frmTaxes.cmbTaxYear.Items.Add(lngCurrentYear)
            frmBudget.cmbBudgetYear.Items.Add(lngCurrentYear)
        End If

    End Sub
    ''' <summary>
    ''' Adds one grid row per account. It stores the GUID, type and website, and puts the name in a
    ''' link cell for open accounts or a text cell for closed ones. Closed rows also get a "Delete
    ''' Account" link in colRecBalance, and every row gets the "Edit Account" text.
    ''' </summary>
    Public Sub subPopulateSummaryTable(ByRef mydatatable As DataTable, ByVal bClosed As Boolean)
        Dim x As Integer
        Dim datatblAcctType As New DataTable
        Dim dblAccountBalance As Double
        Dim dblAccountRecBalance As Double
        Dim datacellText As System.Windows.Forms.DataGridViewTextBoxCell
        Dim datacellLink As System.Windows.Forms.DataGridViewLinkCell
        dblAccountBalance = 0
        dblAccountRecBalance = 0
        datacellText = New System.Windows.Forms.DataGridViewTextBoxCell
        datacellLink = New System.Windows.Forms.DataGridViewLinkCell
        datacellLink.TrackVisitedState = False

        ' Add row per account
        For x = 0 To mydatatable.Rows.Count() - 1
            ' Add type record
            frmAccounts.grdSummary.Rows.Add()
            ' The GUID is stored as text. subGetAccountSummaryData passes it to
            ' subUpdateAccountSummary, which compares it with the account number to find this row.
            frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colGUID").Value = mydatatable.Rows(x)("GUID").ToString
            frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colType").Value = mydatatable.Rows(x)("AcctType").ToString
            frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colURL").Value = mydatatable.Rows(x)("Website").ToString
            If bClosed = True Then
                ' Each row receives a Clone, because one grid cell instance can belong to only one
                ' row.
                subReplaceCell(frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1), "colAcctName", datacellText.Clone)
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colAcctName").Value = mydatatable.Rows(x)("AcctName").ToString
            Else
                subReplaceCell(frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1), "colAcctName", datacellLink.Clone)
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colAcctName").Value = mydatatable.Rows(x)("AcctName").ToString
            End If
            If bClosed = True Then
                ' A new link cell is made on each pass, so every closed row gets its own instance.
                Dim datacellDeleteLink As New System.Windows.Forms.DataGridViewLinkCell
                datacellDeleteLink.TrackVisitedState = False
                subReplaceCell(frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1), "colRecBalance", datacellDeleteLink)
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colRecBalance").Value = "Delete Account"
                frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colRecBalance").Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            End If
            frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colEdit").Value = "Edit Account"
            frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).Cells("colEdit").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            frmAccounts.grdSummary.Rows(frmAccounts.grdSummary.Rows.Count - 1).DefaultCellStyle.BackColor = frmAccounts.grdSummary.BackgroundColor

        Next x
    End Sub
    ''' <summary>
    ''' Reloads the current-account dropdown with open accounts sorted by name while bActionEnabled
    ''' is off. Selection is restored by GUID. If that account is no longer listed, both the
    ''' selection and the current GUID label are cleared.
    ''' </summary>
    Public Sub subPopulateCurrentAcctCombo()
        Dim datatlAccounts As DataTable
        Dim iSelectedAcctListIndex As Integer = -1

        bActionEnabled = False

        'Load current account combo dropdown box
        datatlAccounts = fcnBuildDataTable("Select GUID,AcctName from Accounts where AcctClosed=False Order by AcctName")
        ' The index is looked up in the new table by the GUID of the current selection.
        ' FirstOrDefault gives Nothing when the account is gone, and IndexOf then returns -1. The
        ' table is in the same name order as the combo will be, so the row index is also the item
        ' index.
        If mdiMain.cmbCurrentAccount.Text <> Nothing Then
            iSelectedAcctListIndex = datatlAccounts.Rows.IndexOf(datatlAccounts.Select("GUID=" & mdiMain.cmbCurrentAccount.SelectedValue).FirstOrDefault)
        End If
        mdiMain.cmbCurrentAccount.DataSource = datatlAccounts
        mdiMain.cmbCurrentAccount.DisplayMember = "AcctName"
        mdiMain.cmbCurrentAccount.ValueMember = "GUID"
        Application.DoEvents()
        ' Restores the selection only when a matching row was found and is within the combo's item
        ' count.
        If iSelectedAcctListIndex <> -1 And iSelectedAcctListIndex <= mdiMain.cmbCurrentAccount.Items.Count - 1 Then
            mdiMain.cmbCurrentAccount.SelectedIndex = iSelectedAcctListIndex
        Else
            mdiMain.cmbCurrentAccount.SelectedItem = Nothing
            mdiMain.lblCurrentAcctGUID.Text = Nothing
        End If
        bActionEnabled = True
    End Sub
    ''' <summary>
    ''' Recomputes one account's balance and reconciled balance from BeginningBalance plus its
    ''' register rows dated today or earlier, then writes both to the account's grid row. If the
    ''' account is the current one, it also updates the main window's labels. Red marks a negative
    ''' value.
    ''' </summary>
    Public Sub subUpdateAccountSummary(ByVal lngAccountGUID As Long)

        Dim datatblAcctRegister As New DataTable
        Dim dblAccountBalance As Double = 0
        Dim dblAccountRecBalance As Double = 0
        Dim x As Integer
        Dim y As Integer

        ' Uses the shared datatbl field, so whatever that field held before this call is replaced
        ' and then set to Nothing.
        datatbl = fcnBuildDataTable("Select [BeginningBalance] from Accounts where GUID=" & lngAccountGUID)
        If datatbl.Rows.Count > 0 Then
            dblAccountBalance = FormatNumber(datatbl.Rows(0)("BeginningBalance").ToString, 2)
            dblAccountRecBalance = FormatNumber(datatbl.Rows(0)("BeginningBalance").ToString, 2)
        End If
        datatbl.Dispose()
        datatbl = Nothing
        For x = 0 To frmAccounts.grdSummary.Rows.Count - 1
            If lngAccountGUID = frmAccounts.grdSummary.Rows(x).Cells("colGUID").Value Then
                ' Rows where the account is on either side are fetched, so transfers out of it (as
                ' PaymentAcctGUID) are included. Entries dated after today are left out of both
                ' balances.
                datatblAcctRegister = fcnBuildDataTable("Select * from AccountRegister where (AcctGUID=" & lngAccountGUID & " or PaymentAcctGUID=" & lngAccountGUID & ") and TransDate<= #" & Format(Now, "MM\/dd\/yyyy") & "#")

                For y = 0 To datatblAcctRegister.Rows.Count - 1
                    ' Worked example: beginning 500, a reconciled payment of 120, an unreconciled
                    ' deposit of 50 and an unreconciled transfer in of 30 give a balance of 500 −
                    ' 120 + 50 + 30 = 460 and a reconciled balance of 500 − 120 = 380. Voided
                    ' payments and deposits are skipped.
                    Select Case datatblAcctRegister.Rows(y)("TransType")
                        Case "Payment"
                            If datatblAcctRegister.Rows(y)("Void") = False Then
                                dblAccountBalance -= FormatNumber(datatblAcctRegister.Rows(y)("DebitAmount").ToString, -1)
                                If datatblAcctRegister.Rows(y)("Reconciled") = True Then
                                    dblAccountRecBalance -= FormatNumber(datatblAcctRegister.Rows(y)("DebitAmount").ToString, -1)
                                End If
                            End If
                        Case "Deposit"
                            If datatblAcctRegister.Rows(y)("Void") = False Then
                                dblAccountBalance += FormatNumber(datatblAcctRegister.Rows(y)("CreditAmount").ToString, -1)
                                If datatblAcctRegister.Rows(y)("Reconciled") = True Then
                                    dblAccountRecBalance += FormatNumber(datatblAcctRegister.Rows(y)("CreditAmount").ToString, -1)
                                End If
                            End If
                        ' For a transfer, the receiving account (AcctGUID) adds CreditAmount and
                        ' uses Reconciled. The source account subtracts the same amount and uses
                        ' PaymentReconciled, so each side is reconciled on its own.
                        Case "Transfer"
                            If datatblAcctRegister.Rows(y)("AcctGUID") = lngAccountGUID Then
                                dblAccountBalance += FormatNumber(datatblAcctRegister.Rows(y)("CreditAmount").ToString, -1)
                                If datatblAcctRegister.Rows(y)("Reconciled") = True Then
                                    dblAccountRecBalance += FormatNumber(datatblAcctRegister.Rows(y)("CreditAmount").ToString, -1)
                                End If
                            Else
                                dblAccountBalance -= FormatNumber(datatblAcctRegister.Rows(y)("CreditAmount").ToString, -1)
                                If datatblAcctRegister.Rows(y)("PaymentReconciled") = True Then
                                    dblAccountRecBalance -= FormatNumber(datatblAcctRegister.Rows(y)("CreditAmount").ToString, -1)
                                End If
                            End If
                    End Select
                Next

                datatblAcctRegister.Dispose()
                datatblAcctRegister = Nothing

                ' Set summary table balance information.
                frmAccounts.grdSummary.Rows(x).Cells("colBalance").Value = FormatCurrency(dblAccountBalance, 2)
                ' The main window's labels are updated only when this account's number matches the
                ' text of lblCurrentAcctGUID.
                If CStr(lngAccountGUID) = mdiMain.lblCurrentAcctGUID.Text Then
                    mdiMain.lblCurrentBalance.Text = FormatCurrency(dblAccountBalance, 2)
                End If
                If dblAccountBalance < 0 Then
                    frmAccounts.grdSummary.Rows(x).Cells("colBalance").Style.ForeColor = Color.Red
                    If CStr(lngAccountGUID) = mdiMain.lblCurrentAcctGUID.Text Then
                        mdiMain.lblCurrentBalance.ForeColor = Color.Red
                    End If
                Else
                    frmAccounts.grdSummary.Rows(x).Cells("colBalance").Style.ForeColor = Color.Black
                    If CStr(lngAccountGUID) = mdiMain.lblCurrentAcctGUID.Text Then
                        mdiMain.lblCurrentBalance.ForeColor = Color.Black
                    End If
                End If
                frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Value = FormatCurrency(dblAccountRecBalance, 2)
                If dblAccountRecBalance < 0 Then
                    frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Style.ForeColor = Color.Red
                    If CStr(lngAccountGUID) = mdiMain.lblCurrentAcctGUID.Text Then
                        mdiMain.lblRecBalance.Text = FormatCurrency(dblAccountRecBalance, 2)
                        mdiMain.lblRecBalance.ForeColor = Color.Red
                    End If
                Else
                    frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Style.ForeColor = Color.Black
                    If CStr(lngAccountGUID) = mdiMain.lblCurrentAcctGUID.Text Then
                        mdiMain.lblRecBalance.Text = FormatCurrency(dblAccountRecBalance, 2)
                        mdiMain.lblRecBalance.ForeColor = Color.Black
                    End If
                End If

                ' Stops at the first grid row with this GUID.
                Exit For
            End If
        Next x
    End Sub
    ''' <summary>
    ''' Walks the grid from row 1, because row 0 is a group header in the layout
    ''' subGetAccountSummaryData builds. Balances are summed until a "Total:" row, written there,
    ''' and then reset for the next group.
    ''' </summary>
    Public Sub subUpdateSummaryTotals()
        Dim dblTotalAcctBalance As Double = 0
        Dim dblTotalAcctRecBalance As Double = 0
        Dim x As Integer

        For x = 1 To frmAccounts.grdSummary.RowCount - 1
            If frmAccounts.grdSummary.Rows(x).Cells("colAcctName").Value <> "Total:" Then
                ' Account balances are read back from their currency text. Header rows have no
                ' value and add nothing. For example, balances of 100.00 and −30.00 give 70 on the
                ' group's Total row, shown in black.
                If frmAccounts.grdSummary.Rows(x).Cells("colBalance").Value <> Nothing Then dblTotalAcctBalance += FormatNumber(frmAccounts.grdSummary.Rows(x).Cells("colBalance").Value, 2)
                ' Closed-account rows hold the "Delete Account" link text in this column, which is
                ' excluded so it is not parsed as a number.
                If frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Value <> Nothing And frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Value <> "Delete Account" Then dblTotalAcctRecBalance += FormatNumber(frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Value, 2)
            Else
                frmAccounts.grdSummary.Rows(x).Cells("colBalance").Value = dblTotalAcctBalance
                frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Value = dblTotalAcctRecBalance
                If dblTotalAcctBalance < 0 Then
                    frmAccounts.grdSummary.Rows(x).Cells("colBalance").Style.ForeColor = Color.Red
                Else
                    frmAccounts.grdSummary.Rows(x).Cells("colBalance").Style.ForeColor = Color.Black
                End If
                If dblTotalAcctRecBalance < 0 Then
                    frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Style.ForeColor = Color.Red
                Else
                    frmAccounts.grdSummary.Rows(x).Cells("colRecBalance").Style.ForeColor = Color.Black
                End If
                dblTotalAcctBalance = 0
                dblTotalAcctRecBalance = 0
            End If
        Next x
    End Sub
    ''' <summary>
    ''' Lists the names of open accounts other than the current one. lblCurrentAcctGUID must hold a
    ''' numeric GUID, because its text is placed directly into the query.
    ''' </summary>
    Public Sub subPopulateComboboxWithAccounts(ByRef cmbCombobox As ComboBox)
        Dim datatblAcctList As DataTable
        Dim x As Integer

        cmbCombobox.Items.Clear()
        datatblAcctList = fcnBuildDataTable("Select AcctName from Accounts where GUID <>" & mdiMain.lblCurrentAcctGUID.Text & " and AcctClosed=False")
        For x = 0 To datatblAcctList.Rows.Count - 1
            cmbCombobox.Items.Add(datatblAcctList.Rows(x)("AcctName").ToString)
        Next x
    End Sub

    ''' <summary>
    ''' Puts a cell of another kind in a row's column. Removed and inserted, since Mono's cell
    ''' indexer inserts the new cell beside the old one instead of replacing it.
    ''' </summary>
    Sub subReplaceCell(ByVal grdRow As DataGridViewRow, ByVal strColumn As String, ByVal cellNew As DataGridViewCell)
        Dim iColumn As Integer = grdRow.DataGridView.Columns(strColumn).Index

        grdRow.Cells.RemoveAt(iColumn)
        grdRow.Cells.Insert(iColumn, cellNew)
    End Sub

    ''' <summary>
    ''' Unreconciled rows are colored by their ZalledorTransaction text ("Pending", "Auto Pending" or
    ''' anything else). Reconciled rows are always white.
    ''' </summary>
    Sub subSetRowBackColor(ByRef grdSelectedRow As DataGridViewRow)
        If grdSelectedRow.Cells("Reconciled").Value = False Then
            ' Set row color for unreconciled items
            Select Case grdSelectedRow.Cells("ZalledorTransaction").Value
                Case "Pending"
                    grdSelectedRow.DefaultCellStyle.BackColor = colorPending
                Case "Auto Pending"
                    grdSelectedRow.DefaultCellStyle.BackColor = colorAutoPending
                Case Else
                    grdSelectedRow.DefaultCellStyle.BackColor = colorUnreconciled
            End Select
        Else
            grdSelectedRow.DefaultCellStyle.BackColor = colorReconciled
        End If
    End Sub
    ''' <summary>
    ''' Fills a combo with the distinct descriptions of the current account's entries of one type
    ''' from the last year. strTransType is the query's only parameter. The cutoff date is built
    ''' month first, matching how Jet reads #...# literals.
    ''' </summary>
    Sub subPopulateComboboxWithDescriptions(ByRef cmbDescriptionBox As ComboBox, ByVal strTransType As String)
        Dim datatblDescriptions As DataTable = New DataTable
        Dim x As Integer

        cmbDescriptionBox.Items.Clear()
        datatblDescriptions = fcnBuildDataTableWithParameter("Select distinct Description from AccountRegister where TransType=? and AcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & " and TransDate > #" & Format(DateAdd(DateInterval.Year, -1, Now), "MM\/dd\/yyyy HH:mm:ss") & "#", strTransType)
        If datatblDescriptions.Rows.Count > 0 Then

            For x = 0 To datatblDescriptions.Rows.Count - 1
                cmbDescriptionBox.Items.Add(datatblDescriptions.Rows(x)("Description").ToString)
            Next x
        End If
        datatblDescriptions.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the category's TaxItem flag. With no matching category, the function's default value
    ''' False is returned.
    ''' </summary>
    Public Function fcnCheckIfTaxItem(ByVal strCategoryDescription As String) As Boolean
        Dim datatblCategories As New DataTable

        datatblCategories = fcnBuildDataTableWithParameter("Select TaxItem from Categories where CategoryDescription=?", strCategoryDescription)
        If datatblCategories.Rows.Count > 0 Then
            fcnCheckIfTaxItem = datatblCategories.Rows(0)("TaxItem")
        End If
        datatblCategories.Dispose()
        datatblCategories = Nothing

    End Function
    ''' <summary>
    ''' Shortens text to fit a printed column by dropping one character at a time from the end until
    ''' its measured width is at most iWidth. It then trims trailing spaces and appends "...". The
    ''' first pass already drops one character, and the measured width does not include the
    ''' ellipsis.
    ''' </summary>
    Public Function fcnTrimString(ByVal strStringtoTrim As String, ByVal iWidth As Integer, ByVal fontTrim As Font, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As String
        Dim mysize As SizeF
        Dim strMysubstring As String
        Dim x As Integer = strStringtoTrim.Length - 1

        Do
            strMysubstring = strStringtoTrim.Substring(0, x)
            x -= 1
            mysize = e.Graphics.MeasureString(strMysubstring, fontTrim)
        Loop While mysize.ToSize().Width > iWidth
        fcnTrimString = RTrim(strMysubstring) & "..."
    End Function

    ''' <summary>
    ''' Lists budget-detail rows in frmBudgetDetail and shows it modally with the given title.
    ''' Payments show DebitAmount, deposits show CreditAmount, and split transactions show each
    ''' split entry's category, description and amount with a "*" prefix. Nothing is shown when the
    ''' table is empty.
    ''' </summary>
    Public Sub subGetBudgetDetailInfo(ByVal datatblBudgetDetail As DataTable, ByVal strFormTitle As String)
        Dim datarowEach As DataRow

        If datatblBudgetDetail.Rows.Count > 0 Then
            For Each datarowEach In datatblBudgetDetail.Rows
                Select Case datarowEach.Item("TransType")
                    Case "Payment"
                        frmBudgetDetail.grdBudgetDetail.Rows.Add()
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colAccount").Value = datarowEach.Item("AcctName")
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colTransaction").Value = datarowEach.Item("ZalledorTransaction")
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDate").Value = datarowEach.Item("TransDate")
                        ' Because the view selects both AccountRegister.* and SplitEntry's
                        ' Description and Category, those two names arrive qualified by table.
                        ' Amount comes only from SplitEntry, so it is unqualified.
                        If datarowEach.Item("AccountRegister.Category") = "Split Transaction" Then
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colCategory").Value = "*" & datarowEach.Item("SplitEntry.Category")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").Value = "*" & datarowEach.Item("SplitEntry.Description")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colAmount").Value = datarowEach.Item("Amount")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").ToolTipText = "Main Transaction: " & datarowEach.Item("AccountRegister.Description") & vbNewLine & vbNewLine & "Notes: " & datarowEach.Item("ZalledorComments")
                        Else
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colCategory").Value = datarowEach.Item("AccountRegister.Category")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").Value = datarowEach.Item("AccountRegister.Description")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colAmount").Value = datarowEach.Item("DebitAmount")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").ToolTipText = "Notes:" & vbNewLine & datarowEach.Item("ZalledorComments")
                        End If
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colReconciled").Value = datarowEach.Item("Reconciled")
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colVoid").Value = datarowEach.Item("Void")
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colTaxItem").Value = datarowEach.Item("TaxItem")
                    Case "Deposit"
                        frmBudgetDetail.grdBudgetDetail.Rows.Add()
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colAccount").Value = datarowEach.Item("AcctName")
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colTransaction").Value = datarowEach.Item("ZalledorTransaction")
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDate").Value = datarowEach.Item("TransDate")
                        If datarowEach.Item("AccountRegister.Category") = "Split Transaction" Then
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colCategory").Value = "*" & datarowEach.Item("SplitEntry.Category")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").Value = "*" & datarowEach.Item("SplitEntry.Description")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colAmount").Value = datarowEach.Item("Amount")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").ToolTipText = "Main Transaction: " & datarowEach.Item("AccountRegister.Description") & vbNewLine & vbNewLine & "Notes: " & datarowEach.Item("ZalledorComments")
                        Else
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colCategory").Value = datarowEach.Item("AccountRegister.Category")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").Value = datarowEach.Item("AccountRegister.Description")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colAmount").Value = datarowEach.Item("CreditAmount")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").ToolTipText = "Notes:" & vbNewLine & datarowEach.Item("ZalledorComments")
                        End If
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colReconciled").Value = datarowEach.Item("Reconciled")
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colVoid").Value = datarowEach.Item("Void")
                        frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colTaxItem").Value = datarowEach.Item("TaxItem")
                    Case "Transfer"
                        ' A transfer is listed only when the current account is its source
                        ' (PaymentAcctGUID). It is shown with PaymentDescription and the
                        ' transferred CreditAmount.
                        If datarowEach.Item("PaymentAcctGUID").ToString = mdiMain.lblCurrentAcctGUID.Text Then
                            frmBudgetDetail.grdBudgetDetail.Rows.Add()
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colAccount").Value = datarowEach.Item("AcctName")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colTransaction").Value = datarowEach.Item("ZalledorTransaction")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDate").Value = datarowEach.Item("TransDate")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colCategory").Value = datarowEach.Item("AccountRegister.Category")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").Value = datarowEach.Item("PaymentDescription")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colAmount").Value = datarowEach.Item("CreditAmount")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colReconciled").Value = datarowEach.Item("Reconciled")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colVoid").Value = datarowEach.Item("Void")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colTaxItem").Value = datarowEach.Item("TaxItem")
                            frmBudgetDetail.grdBudgetDetail.Rows(frmBudgetDetail.grdBudgetDetail.RowCount - 1).Cells("colDescription").ToolTipText = "Notes:" & vbNewLine & datarowEach.Item("ZalledorComments")
                        End If
                End Select
            Next
            ' The caller's table is disposed here once it has been read, and the form is shown
            ' only after all rows are added.
            datatblBudgetDetail.Dispose()
            datatblBudgetDetail = Nothing

            frmBudgetDetail.Text = strFormTitle
            frmBudgetDetail.ShowDialog()
        End If
    End Sub
End Module
