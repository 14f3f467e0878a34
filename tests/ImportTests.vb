''' <summary>Bank files (OFX 1.x SGML, OFX 2.x XML) and the older version's file.</summary>
Public Class ImportTests
    ''' <summary>A copy of a sample file: the import rewrites the file it reads.</summary>
    Private Function SampleCopy(ByVal strName As String) As String
        ' The copy goes in the scratch folder and overwriting is allowed, so each run starts from
        ' the untouched sample.
        Dim strCopy As String = IO.Path.Combine(IO.Path.GetTempPath(), "SyreTecTests", strName)
        ' Samples are read from the Data folder next to the test assembly.
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ImportTests).Assembly.Location), "Data", strName), strCopy, True)
        Return strCopy
    End Function

    ''' <summary>Imports a bank file into Main, which holds the statement's grocer payment.</summary>
    Private Sub ImportBankFile(ByVal strName As String)
        FirstStart()
        CreateAccount("Main", "Checking", "100")
        ChooseAccount("Main")
        ' A 25 payment named GROCER on the statement's date, for the file's grocer entry to match.
        AddPayment("GROCER", "25", dateWhen:=#12/10/2026#)
        Dim strPath As String = SampleCopy(strName)
        ' Both values are filled inside the dialog's answer and checked only after the import
        ' returns.
        Dim strActions As String = ""
        Dim bPairedRowSelected As Boolean
        Answer("frmOFXImport", Sub(formAnswer)
                                   Dim formImport As frmOFXImport = CType(formAnswer, frmOFXImport)
                                   ' The path is set in the label and Process File is enabled
                                   ' directly, rather than through a chosen file.
                                   formImport.lblInputFile.Text = strPath
                                   formImport.btnProcessFile.Enabled = True
                                   formImport.btnProcessFile.PerformClick()
                                   ' The current Action cell left unchanged keeps its action.
                                   formImport.grdFromTransactionFile.CurrentCell = formImport.grdFromTransactionFile.Rows(1).Cells("colFileDescription")
                                   ' The SyreTec grid follows to the row entered.
                                   bPairedRowSelected = formImport.grdFromSyreTec.Rows(1).Selected
                                   ' Each file row is read as Description Action: the matched
                                   ' grocer row is expected on Ignore and the unmatched payroll
                                   ' row on Add.
                                   strActions = String.Join("|", formImport.grdFromTransactionFile.Rows.Cast(Of DataGridViewRow).Select(Function(rowEach) rowEach.Cells("colFileDescription").Value & " " & rowEach.Cells("colFileAction").Value))
                                   ' A matched row is left to Ignore; the user sets it to Reconcile.
                                   formImport.grdFromTransactionFile.Rows(0).Cells("colFileAction").Value = "Reconcile"
                                   ' Update Account applies the actions: GROCER is reconciled
                                   ' against the existing payment and PAYROLL is added as a 500
                                   ' credit, as the register check below shows.
                                   formImport.btnUpdateAcct.PerformClick()
                                   formImport.btnClose.PerformClick()
                               End Sub)
        Answer("frmSelectAccount", Sub(formAnswer)
                                       ' The account choice ties the file to Main.
                                       Dim grdSelect As DataGridView = CType(formAnswer, frmSelectAccount).grdSelectAccount
                                       ' With no account chosen, Select Account does nothing.
                                       grdSelect.ClearSelection()
                                       CType(formAnswer, frmSelectAccount).btnSelectAccount.PerformClick()
                                       ' Main's row is found by its name cell and selected, so the
                                       ' second click goes through.
                                       grdSelect.Rows(RowIndex(grdSelect, "colAcctName", "Main")).Selected = True
                                       CType(formAnswer, frmSelectAccount).btnSelectAccount.PerformClick()
                                   End Sub)
        ' Both answers are queued, then the menu runs the whole import.
        Forms.mdiMain.mnuImportTransactionFile.PerformClick()
        Assert.Equal("GROCER MARKET Ignore|PAYROLL Add", strActions)
        Assert.True(bPairedRowSelected)
        ' The file's account number is stored on Main, the only row in Accounts.
        Assert.Equal("000111222", fcnBuildDataTable("Select AcctNumber from Accounts").Rows(0)(0))
        Dim datatblRegister As DataTable = fcnBuildDataTable("Select Description,Reconciled,CreditAmount from AccountRegister Order by GUID")
        ' GROCER has no credit amount, which the join turns into a trailing space before the bar.
        Assert.Equal("GROCER True |PAYROLL False 500", String.Join("|", datatblRegister.Rows.Cast(Of DataRow).Select(Function(rowEach) String.Join(" ", rowEach.ItemArray))))
        ' Only the completion message is required among those shown.
        Assert.Contains("Account data import complete!", Messages)
    End Sub

    <Fact>
    Public Sub AFileWithNoOfxBlockCannotBeConverted()
        Run(Sub()
                FirstStart()
                ' A zero-length file is made on the spot, and both it and the copied sample go
                ' through the same dialog.
                Dim strEmpty As String = IO.Path.Combine(IO.Path.GetTempPath(), "SyreTecTests", "empty.ofx")
                IO.File.WriteAllText(strEmpty, "")
                For Each strPath As String In {SampleCopy("not-a-bank-file.ofx"), strEmpty}
                    Answer("frmOFXImport", Sub(formAnswer)
                                               CType(formAnswer, frmOFXImport).lblInputFile.Text = strPath
                                               CType(formAnswer, frmOFXImport).btnProcessFile.Enabled = True
                                               CType(formAnswer, frmOFXImport).btnProcessFile.PerformClick()
                                               CType(formAnswer, frmOFXImport).btnClose.PerformClick()
                                           End Sub)
                    Forms.mdiMain.mnuImportTransactionFile.PerformClick()
                Next
                ' An empty file cannot be trimmed either; it is let go and found no bank file.
                Assert.Equal(3, Messages.Count)
                Assert.Equal({"Unable to convert file!", "Unable to convert file!"}, {Messages(0), Messages(2)})
                ' StartsWith, because the trim message goes on with error text after the colon.
                Assert.StartsWith("Unable to remove file white spaces: ", Messages(1))
            End Sub)
    End Sub

    ''' <summary>The older version's file, made through the program's own database classes, with no password.</summary>
    Private Function OlderVersionFile() As String
        ' The file is deleted first so Catalog.Create starts from no file; File.Delete ignores a
        ' missing one.
        Dim strPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "SyreTecTests", "older.mdb")
        ' Types are looked up by name in the program's assembly and called late-bound through
        ' Object.
        Dim asmProgram As Reflection.Assembly = GetType(frmImport).Assembly
        Dim strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strPath
        IO.File.Delete(strPath)
        Activator.CreateInstance(asmProgram.GetType("ADOX.Catalog")).Create(strConnection)
        Dim objConnection As Object = Activator.CreateInstance(asmProgram.GetType("System.Data.OleDb.OleDbConnection"), strConnection)
        objConnection.Open()
        ' Flags are kept as X or empty text, amounts as Currency, and DatePaid as a day count.
        ' Rent has a Null TransType, and Refund is marked Void.
        For Each strSQL As String In {"Create Table Account ([Description] Text(50), [Transaction] Text(20), [Category] Text(50), [Comments] Memo, [TransType] Text(10), [Amount] Currency, [TaxItem] Text(1), [Void] Text(1), [Reconciled] Text(1), [DatePaid] Long)",
                                      "Insert into Account Values ('Rent', '101', 'Housing', 'December', Null, 500, 'X', '', 'X', 13492)",
                                      "Insert into Account Values ('Salary', 'AutoDep', 'Pay', '', 'Credit', 900, '', '', '', 13493)",
                                      "Insert into Account Values ('Refund', 'AutoDep', 'Pay', '', 'Credit', 50, '', 'X', '', 13491)",
                                      "Create Table Categories ([CategoryDescription] Text(50), [TaxItem] Text(1))",
                                      "Insert into Categories Values ('Housing', 'X')", "Insert into Categories Values ('Pay', '')"}
            ' Each statement goes through the program's own subCreateTableOrIndex on the open
            ' connection.
            subCreateTableOrIndex(objConnection, strSQL, "older")
        Next
        objConnection.Close()
        Return strPath
    End Function

    <Fact>
    Public Sub TheOlderVersionsTransactionsAndCategoriesAreImported()
        Run(Sub()
                FirstStart()
                CreateAccount("Main", "Checking", "0")
                ChooseAccount("Main")
                Dim strPath As String = OlderVersionFile()
                ' Two passes over the same file, transactions then categories, switching the radio
                ' buttons between them.
                For Each bTransactions As Boolean In {True, False}
                    Forms.frmImport.txtImportAccount.Text = strPath
                    Forms.frmImport.rdoTransactions.Checked = bTransactions
                    Forms.frmImport.rdoCategories.Checked = Not bTransactions
                    ' Queued before ShowDialog so the Import click happens inside the shown
                    ' dialog.
                    Answer("frmImport", Sub(formAnswer) CType(formAnswer, frmImport).btnImport.PerformClick())
                    Forms.frmImport.ShowDialog()
                Next
                Dim datatblRegister As DataTable = fcnBuildDataTable("Select Description,ZalledorTransaction,TransType,DebitAmount,CreditAmount,TaxItem,Reconciled,TransDate from AccountRegister Order by GUID")
                ' Rent's Null type becomes Payment with its check number kept, AutoDep becomes
                ' Deposit in both columns, and X flags become True. DatePaid is added as days to
                ' the base date.
                Assert.Equal("Rent 101 Payment 500  True True " & DateAdd(DateInterval.Day, 13492, #1/1/1990#).ToString & "|Salary Deposit Deposit  900 False False " & DateAdd(DateInterval.Day, 13493, #1/1/1990#).ToString & "|Refund Deposit Deposit  50 False False " & DateAdd(DateInterval.Day, 13491, #1/1/1990#).ToString,
                             String.Join("|", datatblRegister.Rows.Cast(Of DataRow).Select(Function(rowEach) String.Join(" ", rowEach.ItemArray))))
                ' A voided deposit counts in no balance.
                Forms.frmCheckRegister.cmbRegisterView.Text = "Full Account"
                ' In date order Refund, Rent, Salary: the voided Refund shows -- VOID -- in place
                ' of a balance, then 0 - 500 gives ($500.00) and -500 + 900 = 400.
                Assert.Equal("Refund  $50.00 -- VOID --|Rent $500.00  ($500.00)|Salary  $900.00 $400.00", RegisterRows())
                Assert.Equal("$400.00", Forms.mdiMain.lblCurrentBalance.Text)
                ' The category pass adds Housing and Pay after (Unspecified), and Housing's X flag
                ' makes it a tax item.
                Assert.Equal({"(Unspecified)", "Housing", "Pay"}, Forms.frmCheckRegister.cmbPaymentCategory.Items.Cast(Of String))
                Assert.True(fcnCheckIfTaxItem("Housing"))
                ' No messages across both passes.
                Assert.Empty(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnOfxSgmlFileIsMatchedAddedAndReconciled()
        Run(Sub() ImportBankFile("bank-sgml.ofx"))
    End Sub

    <Fact>
    Public Sub AnOfxXmlFileIsMatchedAddedAndReconciled()
        Run(Sub() ImportBankFile("bank-xml.ofx"))
    End Sub
End Class
