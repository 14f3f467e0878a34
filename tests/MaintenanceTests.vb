''' <summary>Backup, restore, the database password and the data folder (Options menu).</summary>
Public Class MaintenanceTests
    ''' <summary>
    ''' The field is computed once per test instance from strDataFolder as it stands when the class
    ''' is constructed.
    ''' </summary>
    Private ReadOnly strBackups As String = IO.Path.Combine(strDataFolder, "Backups")

    ''' <summary>
    ''' Leaves exactly one backup, and that backup holds a single register row, "Kept". The restore
    ''' tests depend on this to tell restored rows from rows added afterwards.
    ''' </summary>
    Private Sub StartAndBackUp()
        FirstStart()
        CreateAccount("Main", "Checking", "100")
        ChooseAccount("Main")
        AddPayment("Kept", "10")
        Forms.mdiMain.mnusubmnuBackup.PerformClick()
    End Sub

    ''' <summary>Opens Backup/Restore > Restore and picks the one backup, then does the rest there.</summary>
    Private Sub Restore(ByVal actionRestore As Action(Of frmRestore))
        ' The answer is queued before the menu click because the restore form is shown from inside
        ' that click. Item 0 is the only backup the tests make, so selecting it gives the restore
        ' buttons a file to act on.
        Answer("frmRestore", Sub(formAnswer)
                                 Dim formRestore As frmRestore = CType(formAnswer, frmRestore)
                                 formRestore.lstvwRestoreFileList.Items(0).Selected = True
                                 actionRestore(formRestore)
                             End Sub)
        Forms.mdiMain.mnusubmnuRestore.PerformClick()
    End Sub

    <Fact>
    Public Sub ABackupIsMadeAndDeleted()
        Run(Sub()
                StartAndBackUp()
                ' The status text, one file matching the backup name pattern, and today's date in
                ' LastBackup together show that the backup ran to the end.
                Assert.Equal("Backup complete.", Forms.mdiMain.stsStatusMessage.Text)
                Assert.Single(IO.Directory.GetFiles(strBackups, "SyreTec_*.bbux"))
                Assert.Equal(Today, fcnBuildDataTable("Select LastBackup from ZalledorInfo").Rows(0)(0))
                Restore(Sub(formRestore)
                            formRestore.rdoFullSystem.Checked = True
                            ' Deleting the selected backup empties the Backups folder completely,
                            ' which the assertion after the restore checks.
                            formRestore.btnDeleteBackupFile.PerformClick()
                            formRestore.btnClose.PerformClick()
                        End Sub)
                Assert.Empty(IO.Directory.GetFiles(strBackups))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheFullSystemIsRestoredFromABackup()
        Run(Sub()
                StartAndBackUp()
                ' "Later" exists only after the backup, so its absence after the restart proves
                ' the data came from the backup file.
                AddPayment("Later", "5")
                ' The form is captured before the restore so the checks below examine the window
                ' that was open during it, not whatever Forms.mdiMain returns afterwards.
                Dim formMain As mdiMain = Forms.mdiMain
                Restore(Sub(formRestore)
                            formRestore.rdoFullSystem.Checked = True
                            formRestore.btnRestoreFullSystem.PerformClick()
                        End Sub)
                ' The program ends: the main form closed, letting go of the database and the tray icon.
                Assert.Null(connZalledor)
                Assert.True(formMain.IsDisposed)
                ' A null Site shows that the tray icon's container was disposed along with the
                ' form.
                Assert.Null(formMain.systrayZalledor.Site)
                Restart("secret")
                Assert.Equal("Kept", String.Join("|", fcnBuildDataTable("Select Description from AccountRegister").Rows.Cast(Of DataRow).Select(Function(rowEach) rowEach(0))))
            End Sub)
    End Sub

    <Fact>
    Public Sub OneAccountIsRestoredAfterItsRowsChanged()
        Run(Sub()
                StartAndBackUp()
                ' Spare exists only in the live database. The two Accounts rows counted at the end
                ' are Main and Spare, which shows that restoring one account leaves the others in
                ' place and does not duplicate Main.
                CreateAccount("Spare", "Savings", "1")
                ChooseAccount("Main")
                AddPayment("Later", "5")
                ' Numbers differ from file to file: here Main is 7, and the backup's 1 is no account.
                subDeleteAccountData("Update Accounts Set GUID=7 where AcctName='Main'", "Accounts")
                ' Every register row, Kept and Later alike, now points at 7. Only Kept is left
                ' after the restore, so the backup's rows replaced this account's rows.
                subDeleteAccountData("Update AccountRegister Set AcctGUID=7", "AccountRegister")
                ' The backup keeps the password it was made with, so the restore asks for it.
                AnswerSetPassword("new")
                Forms.mdiMain.mnuChangePassword.PerformClick()
                AnswerPassword("secret")
                Restore(Sub(formRestore)
                            formRestore.rdoFullAccount.Checked = True
                            formRestore.lstRestoreAccounts.SelectedIndex = formRestore.lstRestoreAccounts.FindStringExact("Main")
                            formRestore.btnRestoreAccount.PerformClick()
                        End Sub)
                ' Starting with "new" shows that the account restore kept the database's current
                ' password rather than the backup's.
                Restart("new")
                Assert.Equal("Kept", String.Join("|", fcnBuildDataTable("Select Description from AccountRegister").Rows.Cast(Of DataRow).Select(Function(rowEach) rowEach(0))))
                Assert.Equal(2, fcnBuildDataTable("Select * from Accounts").Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub AChangedPasswordRefusesTheOldOne()
        Run(Sub()
                FirstStart("old")
                AnswerSetPassword("new")
                Forms.mdiMain.mnuChangePassword.PerformClick()
                ' The old password is tried first and refused with the single message checked
                ' below, and the new one then opens the connection.
                Restart("old", "new")
                Assert.Equal({"Not a valid password."}, Messages)
                Assert.Equal(ConnectionState.Open, connZalledor.State)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheDataFolderMovesAndTheProgramGoesOnThere()
        Run(Sub()
                ' Appending "Moved" to the path gives a sibling folder. Any leftover from an
                ' earlier run is removed so the existence check starts from nothing.
                Dim strNewFolder As String = strDataFolder & "Moved"
                If IO.Directory.Exists(strNewFolder) Then IO.Directory.Delete(strNewFolder, True)
                FirstStart()
                CreateAccount("Main")
                Answer("frmSetZalledorDataLocation", Sub(formAnswer)
                                                         CType(formAnswer, frmSetZalledorDataLocation).txtDataDirectory.Text = strNewFolder
                                                         CType(formAnswer, frmSetZalledorDataLocation).btnSaveLocation.PerformClick()
                                                     End Sub)
                ' Both answers are queued before the menu click, because the location form and
                ' then the password prompt are shown during it.
                AnswerPassword("secret")
                Forms.mdiMain.mnuChangeZalledorDataLocation.PerformClick()
                Assert.True(IO.File.Exists(IO.Path.Combine(strNewFolder, "SyreTec.zalledor")))
                ' The original folder is gone, so the move deletes the old location rather than
                ' copying it.
                Assert.False(IO.Directory.Exists(strDataFolder))
                Assert.Equal("Main", Forms.frmAccounts.grdSummary.Rows(1).Cells("colAcctName").Value)
                ' The saved location now reads back as the new folder, which is where the next
                ' start would look.
                Assert.Equal(strNewFolder, fcnLoadZalledorDataLocation())
            End Sub)
    End Sub
End Class
