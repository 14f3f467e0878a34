Option Explicit On
Imports System.Data.OleDb

Public Class frmRestore

    Dim connRestore As OleDbConnection

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub rdoFullSystem_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoFullSystem.CheckedChanged
        Call subEnableDisableControls()
    End Sub

    Sub subEnableDisableControls()
        ' Change availability of controls based on the Restore Scope selected:
        '
        ' If the scope is Full System, enable the Delete Backup button and the Restore full System button, and make the other items unvailable.
        ' If the scope is Full Account, enable the Account list and the Restore Account button, and make the other items unvailable.
        '
        Select Case True
            ' Select Case True takes the first checked option, and the radio buttons allow only
            ' one.
            Case rdoFullSystem.Checked
                Me.lstRestoreAccounts.Enabled = False
                Me.btnDeleteBackupFile.Enabled = True
                Me.btnRestoreFullSystem.Enabled = True
                Me.btnRestoreAccount.Enabled = False
            Case rdoFullAccount.Checked
                Me.lstRestoreAccounts.Enabled = True
                Me.btnDeleteBackupFile.Enabled = False
                Me.btnRestoreFullSystem.Enabled = False
                Me.btnRestoreAccount.Enabled = True
        End Select

    End Sub

    Private Sub rdoFullAccount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFullAccount.CheckedChanged
        Call subEnableDisableControls()
    End Sub

    Private Sub rdoSelectedRecords_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call subEnableDisableControls()
    End Sub

    Private Sub frmRestore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = mdiMain.Icon
        Me.BackColor = mdiMain.BackColor

        Me.hlpProvider.HelpNamespace = strHelpNamespace

        If System.IO.Directory.Exists(strZalledorDataLocation & "\Backups") Then
            ' Only populate the list box if there is a Backups folder

            Dim dirinfoBackupsFolder As New System.IO.DirectoryInfo(strZalledorDataLocation & "\Backups")
            Dim fileinfoBackupFiles() As System.IO.FileInfo

            fileinfoBackupFiles = dirinfoBackupsFolder.GetFiles("*.bbux")

            Dim fileinfoBackupFile As System.IO.FileInfo
            Dim lstitem As System.Windows.Forms.ListViewItem

            For Each fileinfoBackupFile In fileinfoBackupFiles
                lstitem = lstvwRestoreFileList.Items.Add(fileinfoBackupFile.Name)
                ' The backup date shown is the file's creation time, not a value read from inside
                ' the backup.
                lstitem.SubItems.Add(FormatDateTime(fileinfoBackupFile.CreationTime, DateFormat.GeneralDate))
            Next

            ' Sort the listview in ascending order by Date Backup:
            Me.lstvwRestoreFileList.ListViewItemSorter = New ListViewItemComparer(1)

            ' Call the sort method to manually sort.
            lstvwRestoreFileList.Sort()
        End If

    End Sub

    ''' <summary>
    ''' This event fires for deselection as well as selection. The count check skips the case where
    ''' nothing is left selected.
    ''' </summary>
    Private Sub lstvwRestoreFileList_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lstvwRestoreFileList.ItemSelectionChanged
        Dim booRetVal As Boolean
        Dim dtblRestoreAccount As DataTable

        Cursor.Current = Cursors.WaitCursor

        If lstvwRestoreFileList.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        booRetVal = fcnOpenRestoreDatabase(e.Item.Text)

        If booRetVal Then
            ' Open the Database: CONNECT TO DB and select all records from Account
            dtblRestoreAccount = fcnBuildRestoreTable("Select GUID,AcctName from Accounts")

            ' Add DataSource to the list:
            Me.lstRestoreAccounts.DataSource = dtblRestoreAccount

            ' Binds the account list to the backup's account names, keeping each GUID as the
            ' item's value.
            Me.lstRestoreAccounts.DisplayMember = "AcctName"
            Me.lstRestoreAccounts.ValueMember = "GUID"

            ' The account list keeps its rows in the DataTable, so the backup can be closed once
            ' the list is loaded.
            connRestore.Close()
            connRestore.Dispose()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads through connRestore, so it must already point at the selected backup file.
    ''' </summary>
    Function fcnBuildRestoreTable(ByVal strSQLQuery As String) As DataTable
        'This function fills a table from the open restore database.

        Dim dtblRestoreTable As New DataTable
        Dim dtaRestore As OleDbDataAdapter
        Dim dcmdRestore As OleDbCommandBuilder

        dtaRestore = New OleDb.OleDbDataAdapter(strSQLQuery, connRestore)
        dcmdRestore = New OleDb.OleDbCommandBuilder(dtaRestore)

        dtaRestore.Fill(dtblRestoreTable)

        fcnBuildRestoreTable = dtblRestoreTable

        dtblRestoreTable.Dispose()
        dtblRestoreTable = Nothing
        dtaRestore.Dispose()
        dtaRestore = Nothing
        dcmdRestore.Dispose()
        dcmdRestore = Nothing
    End Function

    Private Sub btnRestoreFullSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreFullSystem.Click

        ' On Click event for Restore Full System button, restore full system from backup file:
        '
        '- close current data and copy the selected backup file over the main data file

        If rdoFullSystem.Checked AndAlso lstvwRestoreFileList.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to replace ALL accounts with those from the backup?", MsgBoxStyle.YesNo, "Full System Restore") = vbYes Then

                Cursor.Current = Cursors.WaitCursor

                ' Unload the frmAccount form since it no longer will be valid:
                Call mdiMain.subLoadActivateChildForm(frmAccounts, frmAccounts.Text)
                ' Close Main DB:
                connZalledor.Close()

                ' Copy the selected backup to the main data file:
                FileCopy(strZalledorDataLocation & "\Backups\" & lstvwRestoreFileList.SelectedItems(0).Text, _
                         strZalledorDataLocation & "\SyreTec.zalledor")
                ' The program exits after the copy, because open forms and data were read from the
                ' replaced file.
                MsgBox("You will need to restart SyreTec to complete the restore.  SyreTec will now exit.", _
                     MsgBoxStyle.OkOnly, "Restart SyreTec")

                Cursor.Current = Cursors.Default
                ' The main form closes when this dialog returns Abort: Mono ignores a close request to
                ' a form that an open dialog disables.
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            End If
        End If
    End Sub

    ''' <summary>
    ''' lngAccountToRestore is the GUID from the backup's Accounts table, as loaded into the account
    ''' list. The account is matched between the two databases by name, because GUIDs differ from
    ''' file to file.
    ''' </summary>
    Sub subFullAccountRestore(ByVal lngAccountToRestore As Long, ByVal strAccountNameToRestore As String)
        Dim lngActiveGUID As Long
        Dim lngBackupGUID As Long

        Dim dtblRestoreTemp As DataTable
        Dim dtblRestoreTable As DataTable
        Dim datatblActiveTable As DataTable

        ' Now open the backup file:
        Me.connRestore = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strZalledorDataLocation & _
                                                                           "\Backups\" & Me.lstvwRestoreFileList.SelectedItems(0).Text & _
                                                                           ";Jet OLEDB:Database Password=" & strRestorePassword)

        connRestore.Open()

        ' Fix GUID information:
        datatblActiveTable = New DataTable

        ' Create account id variables for the active db and the backup:
        lngBackupGUID = 0
        lngActiveGUID = 0

        ' Quote the account name for use in the queries:
        Dim strAccountNameSQL As String = Replace(strAccountNameToRestore, "'", "''")

        'Check to see if the Account record selected exists in the backup db - if it doesn't exist, then the
        '   backup GUID value will be left at 0.
        dtblRestoreTemp = fcnBuildRestoreTable("Select GUID,AcctName from Accounts Where AcctName='" & _
                                               strAccountNameSQL & "'")
        ' If the name is not in the backup, lngBackupGUID stays 0 and the queries below select
        ' rows with AcctGUID=0.
        If dtblRestoreTemp.Rows.Count > 0 Then
            ' Account record exists in the backup db - get the GUID value:
            lngBackupGUID = CLng(dtblRestoreTemp.Rows(0).Item("GUID"))
        End If

        ' Check to see if the Account record selected exists in the main db:
        dtblRestoreTemp = fcnBuildDataTable("Select GUID,AcctName from Accounts Where AcctName='" & _
                                            strAccountNameSQL & "'")

        If dtblRestoreTemp.Rows.Count > 0 Then
            ' Account record exists in the active db - get the GUID value:
            lngActiveGUID = CLng(dtblRestoreTemp.Rows(0).Item("GUID"))
        Else
            ' The Account record does not exist in the main db, so we need to restore the record into the Accounts table:
            dtblRestoreTemp = fcnBuildRestoreTable("Select * from Accounts Where AcctName='" & _
                                                   strAccountNameSQL & "'")

            ' Now update the account in the current database from the selected backup database:
            Call subFixGUIDs(dtblRestoreTemp, 0, 0, "Accounts")
            Call subRestoreAccount(dtblRestoreTemp, "Accounts")

            ' We need to re-read the Accounts table to get the new active GUID value, and then we can run the Transactions update:
            dtblRestoreTemp = fcnBuildDataTable("Select GUID,AcctName from Accounts Where AcctName='" & _
                                                strAccountNameSQL & "'")
            If dtblRestoreTemp.Rows.Count > 0 Then
                ' Account record exists in the active db - get the GUID value:
                lngActiveGUID = CLng(dtblRestoreTemp.Rows(0).Item("GUID"))
            End If

        End If

        ' Restore a single account from the selected backup file:
        ' First, delete all transaction data from the current database for the Account selected
        'Delete from transaction data from the current db:
        subDeleteAccountData("Delete from AccountRegister Where AcctGUID=" & lngActiveGUID & " and TransType<>'Transfer'", _
                             "AccountRegister")
        subDeleteAccountData("Delete from SplitEntry Where AcctGUID=" & lngActiveGUID, "SplitEntry")
        subDeleteAccountData("Delete from RecurringTransactions Where AcctGUID=" & lngActiveGUID, "RecurringTransactions")

        ' Transactions and Register Table:
        dtblRestoreTable = fcnBuildRestoreTable("Select * from AccountRegister Where AcctGUID=" & lngBackupGUID & _
                                                " and TransType<>'Transfer' Order by TransDate")

        ' Now copy Transactions and it's related values from the selected backup database:
        Call subFixGUIDs(dtblRestoreTable, lngBackupGUID, lngActiveGUID, "AccountRegister")
        Call subRestoreAccount(dtblRestoreTable, "AccountRegister")

        ' Recurring Transactions Table:
        dtblRestoreTable = fcnBuildRestoreTable("Select * from RecurringTransactions Where AcctGUID=" & lngBackupGUID)

        ' Now copy Transactions and it's related values from the selected backup database:
        Call subFixGUIDs(dtblRestoreTable, lngBackupGUID, lngActiveGUID, "RecurringTransactions")
        Call subRestoreAccount(dtblRestoreTable, "RecurringTransactions")

        'Split Entries Table:
        dtblRestoreTable = fcnBuildRestoreTable("Select * from AccountRegister Where AcctGUID=" & lngBackupGUID & _
                                                " and Category='Split Transaction' Order by GUID")
        ' This must run after the AccountRegister rows are written, because it reads the new
        ' split-transaction GUIDs from the main database.
        Call subRestoreSplitEntries(dtblRestoreTable, lngActiveGUID, lngBackupGUID)

        connRestore.Close()
        connRestore.Dispose()
    End Sub

    ''' <summary>
    ''' Prepares backup rows for insertion into the main database. Account references are moved from
    ''' lngBackupGUID to lngActiveGUID only for AccountRegister and RecurringTransactions. Every
    ''' row's GUID is cleared and the row is marked Added.
    ''' </summary>
    Sub subFixGUIDs(ByRef datatblFixGUID As DataTable, ByVal lngBackupGUID As Long, ByVal lngActiveGUID As Long, _
                    ByVal strTableName As String)
        Dim datarowRestoreTable As DataRow
        Dim datarowAccountRegister As DataRow
        Dim datarowRecurringTransactions As DataRow
        Dim exError As Exception

        Try
            ' Now go through and update the account and category GUID references.
            ' Account GUID
            If lngActiveGUID <> lngBackupGUID Then
                ' If the GUID for the Account in the backup database does not match the account GUID in the current database,
                '   update the record:
                ' If the table is Account Register or Recurring Transactions, update all Account GUID and Payment Account GUID fields in the table:
                Select Case strTableName
                    Case "AccountRegister", "RecurringTransactions"
                        For Each datarowAccountRegister In datatblFixGUID.Select("AcctGUID=" & lngBackupGUID)
                            datarowAccountRegister.Item("AcctGUID") = lngActiveGUID
                        Next datarowAccountRegister

                        ' PaymentAcctGUID is changed only where it points at the account being
                        ' restored. References to other accounts keep their backup values.
                        For Each datarowRecurringTransactions In datatblFixGUID.Select("PaymentAcctGUID=" & lngBackupGUID)
                            datarowRecurringTransactions.Item("PaymentAcctGUID") = lngActiveGUID
                        Next datarowRecurringTransactions
                End Select

            End If

            For Each datarowRestoreTable In datatblFixGUID.Rows
                ' Clear the GUID value:
                datarowRestoreTable.Item("GUID") = DBNull.Value
                ' Accept first so SetAdded can be applied; the row is then inserted, not updated.
                datarowRestoreTable.AcceptChanges()
                datarowRestoreTable.SetAdded()
            Next datarowRestoreTable

        Catch exError
            MsgBox("Error restoring table: " & exError.Message)
            Call subWriteErrorLog("Error Updating GUID", exError.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The command builder derives the insert from "Select * from" the same table in the main
    ''' database. Only rows in the Added state are written, so the DataTable's columns must match
    ''' that table.
    ''' </summary>
    Sub subRestoreAccount(ByVal datatblRestoreAccount As DataTable, ByVal strTable As String)
        Dim dataadAppendToTable As New OleDbDataAdapter("Select * from " & strTable, connZalledor)
        Dim cmdCommandBuilder As New OleDbCommandBuilder(dataadAppendToTable)

        dataadAppendToTable.Update(datatblRestoreAccount)

        dataadAppendToTable.Dispose()
        dataadAppendToTable = Nothing
        cmdCommandBuilder.Dispose()
        cmdCommandBuilder = Nothing
    End Sub

    ''' <summary>
    ''' Copies the split entries of the restored account. datatblRestoreAccount holds the backup's
    ''' split-transaction register rows in GUID order. Each one is paired by position with the
    ''' active database's split-transaction rows, also in GUID order.
    ''' </summary>
    Sub subRestoreSplitEntries(ByVal datatblRestoreAccount As DataTable, ByVal lngActiveAcct As Long, _
                               ByVal lngBackupAcct As Long)
        Dim intMaxIndex As Integer = datatblRestoreAccount.Rows.Count - 1
        ' Column 0 holds backup transaction GUIDs and column 1 the active ones at the same index.
        ' With no backup split transactions intMaxIndex is -1, the loops below do nothing and no
        ' split entries are written.
        Dim intTransactionArray(intMaxIndex, 2) As Integer
        Dim intRowCount As Integer
        Dim datarowRestoreTable As DataRow
        Dim datarowActiveTable As DataRow
        Dim datarowSplitEntry As DataRow
        Dim intArrayCount As Integer
        Dim datatblActiveTable As DataTable
        Dim datatblRestoreTable As DataTable
        Dim dataadRestoreTable As OleDbDataAdapter
        Dim dcmdCommandBuilder As OleDbCommandBuilder

        ' Fix GUID information:
        ' First - we need to create a variable to hold the GUID values in the active main DB and backup DB.  These values will match
        '         the array index.

        ' First, go through the Transactions table data that are being repopulated - store the GUID values so we can easily retrieve them:
        intRowCount = 0
        For Each datarowRestoreTable In datatblRestoreAccount.Rows
            intTransactionArray(intRowCount, 0) = CInt(datarowRestoreTable.Item("GUID"))
            intRowCount += 1
        Next datarowRestoreTable

        ' Second - go through the current active account split entry table to get the new GUID value that we will use to populate the restore
        '          values with:
        datatblActiveTable = fcnBuildDataTable("Select * from AccountRegister Where AcctGUID=" & _
                                                     lngActiveAcct & " and Category='Split Transaction' Order by GUID")

        ' The nth active split transaction takes the place of the nth backup one. For example,
        ' backup GUIDs 12, 40, 41 and active 305, 306, 307 send entries with TransactionGUID 40 to
        ' 306. The pairing only holds if both lists have the same rows in the same order.
        intRowCount = 0
        For Each datarowActiveTable In datatblActiveTable.Rows
            intTransactionArray(intRowCount, 1) = CInt(datarowActiveTable.Item("GUID"))
            intRowCount += 1
        Next datarowActiveTable

        ' Third - fix the split entry table from the backup database based on the GUID information:
        ' Open the Split Entry table from the main db
        dataadRestoreTable = New OleDbDataAdapter("Select * from SplitEntry", connZalledor)
        dcmdCommandBuilder = New OleDbCommandBuilder(dataadRestoreTable)

        'Open the split entry table from the backup db By account (the account number used when opening the restore db)
        datatblRestoreTable = fcnBuildRestoreTable("Select * from SplitEntry Where AcctGUID=" & lngBackupAcct _
                                                   & " Order by GUID")

        ' Update the AcctGUID, TrnxGUID (GUID of the matching transaction entry from the Account Tranasction table in the main db),
        '          and GUID values on each record
        For intArrayCount = 0 To intMaxIndex
            For Each datarowSplitEntry In datatblRestoreTable.Select("TransactionGUID=" & _
                                                                      intTransactionArray(intArrayCount, 0))
                datarowSplitEntry.Item("AcctGUID") = lngActiveAcct
                datarowSplitEntry.Item("TransactionGUID") = intTransactionArray(intArrayCount, 1)
                datarowSplitEntry.Item("GUID") = DBNull.Value
                ' SetAdded only works on an Unchanged row, so the edits are accepted first. The
                ' row is then inserted rather than sent as an update to a key that does not exist
                ' in the main database.
                datarowSplitEntry.AcceptChanges()
                datarowSplitEntry.SetAdded()
            Next
        Next

        ' After all GUIDs are updated, updates the datatable to the main db:
        dataadRestoreTable.Update(datatblRestoreTable)

        dataadRestoreTable.Dispose()
        dataadRestoreTable = Nothing
        dcmdCommandBuilder.Dispose()
        dcmdCommandBuilder = Nothing

    End Sub

    Private Sub btnDeleteBackupFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteBackupFile.Click
        Dim exError As Exception

        If MsgBox("Are you sure you want to delete the selected backup file?", MsgBoxStyle.YesNo, "Delete Backup File") = vbYes Then
            ' > YES
            Cursor.Current = Cursors.WaitCursor

            Try
                ' The list item is removed only after the file is deleted, so on failure the list
                ' still matches the folder.
                Kill(strZalledorDataLocation & "\Backups\" & lstvwRestoreFileList.SelectedItems(0).Text)
                ' Delete the file name from the Listview:
                lstvwRestoreFileList.SelectedItems(0).Remove()
            Catch exError
                MsgBox("Unable to delete backup file! Error: " & exError.Message)
                Call subWriteErrorLog("Delete backup file", exError.Message)
            End Try

            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub btnRestoreAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreAccount.Click
        If rdoFullAccount.Checked AndAlso lstvwRestoreFileList.SelectedItems.Count > 0 Then
            If MsgBox("Are you sure you want to replace ALL account entries with those from the backup?", MsgBoxStyle.YesNo, "Full Account Restore") = vbYes Then
                ' > YES
                ' Restore the selected account from the backup file:
                Cursor.Current = Cursors.WaitCursor

                ' Unload Account form while we restore the backup:
                Call mdiMain.subLoadActivateChildForm(frmAccounts, frmAccounts.Text)

                ' The account record is on the restoration db, so we will simply delete all existing associated records from the main
                '   db Transactions table, and then we'll add the transactions from the backup with a new GUID from the main db 
                '   into the main db.
                Call subFullAccountRestore(CLng(Me.lstRestoreAccounts.SelectedValue), Me.lstRestoreAccounts.Text)

                MsgBox("You will need to restart SyreTec to complete the restore.  SyreTec will now exit.", _
                       MsgBoxStyle.OkOnly, "Restart SyreTec")

                Cursor.Current = Cursors.Default
                ' The main form closes when this dialog returns Abort: Mono ignores a close request to
                ' a form that an open dialog disables.
                Me.DialogResult = Windows.Forms.DialogResult.Abort

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True with connRestore open on the backup, or False if the user cancels the password
    ''' prompt. On success with the stored password, strRestorePassword is set so later connections
    ''' to the same file can reuse it.
    ''' </summary>
    Function fcnOpenRestoreDatabase(ByVal strBackupFileName As String) As Boolean
        Dim blnRetVal As Boolean

        fcnOpenRestoreDatabase = False

        'First see if we can open the restore database with our stored password:
        Try
            Me.connRestore = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                        "Data Source=" & _
                                                        strZalledorDataLocation & _
                                                        "\Backups\" & strBackupFileName & _
                                                        ";Jet OLEDB:Database Password=" & strDataStorePassword)

            connRestore.Open()

            ' Set Restore password:
            strRestorePassword = strDataStorePassword
            blnRetVal = True
            fcnOpenRestoreDatabase = True

        Catch exError As Exception
            blnRetVal = False
        End Try

        ' Ask for the password until the backup db opens or the user cancels:
        Do While blnRetVal = False
            ' the stored password did not work
            Try
                ' Prevent FrmPassword from bring a new copy of frmMain (causes a stack overflow)
                bOpenMainDB = False

                ' Unsuccessful at opening using a stored password - ask for the password.
                ' If the result is OK then we have a password to try, otherwise we exit the function.
                If frmPassword.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    'Create the connection to the backup db with the password from the frmPassword form:
                    Me.connRestore = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                                "Data Source=" & _
                                                               strZalledorDataLocation & _
                                                               "\Backups\" & strBackupFileName & _
                                                               ";Jet OLEDB:Database Password=" & strRestorePassword)

                    connRestore.Open()
                    blnRetVal = True
                    fcnOpenRestoreDatabase = True
                Else
                    ' Exit
                    blnRetVal = True
                    fcnOpenRestoreDatabase = False
                End If

            Catch exError As Exception
                MsgBox(exError.Message)
                ' A wrong password shows the error and asks again.
                blnRetVal = False
            End Try
        Loop

    End Function

End Class
