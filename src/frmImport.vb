' Copies records from another Jet database file, picked by the user, into the program's own
' database reached through connZalledor. btnImport_Click reads the source table into TransTable2
' and the destination table into TransTable. It appends one converted row per source row and
' writes the new rows back through an adapter whose commands come from an OleDbCommandBuilder. The
' checked radio button chooses between transactions for the current account
' (mdiMain.lblCurrentAcctGUID) and categories. Afterwards the matching summary, register or
' category data is reloaded and the form closes.
Imports System.Data.OleDb

Public Class frmImport

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        ' Only an OK result replaces the path, so cancelling keeps whatever was already typed.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtImportAccount.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()
        Dispose()

    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Dim intCount As Integer
        Dim dblReconciledBalance As Double = 0
        Dim SQLDataAdapterImport, SQLDataAdapterExport As OleDbDataAdapter
        Dim commandBuilder As OleDbCommandBuilder
        ' The data source is the raw text of txtImportAccount, so an empty or wrong path only
        ' shows up when the first Fill tries to open connImport.
        Dim cnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source=" & txtImportAccount.Text
        ' connImport is never opened here; each Fill opens the closed connection and closes it
        ' again.
        Dim connImport As New OleDbConnection(cnString)
        Dim TransTable As New DataTable()
        Dim TransTable2 As New DataTable()

        Cursor.Current = Cursors.WaitCursor
        SQLDataAdapterImport = New OleDbDataAdapter
        SQLDataAdapterExport = New OleDbDataAdapter
        ' Select Case True runs the first Case whose radio button is checked; with neither checked
        ' nothing is imported and the form just closes.
        Select Case True
            Case rdoTransactions.Checked
                ' Filling with the current GUID gives TransTable the destination schema plus the
                ' existing rows, which come back Unchanged, so Update inserts only the rows added
                ' below.
                SQLDataAdapterImport = New OleDbDataAdapter("Select * from AccountRegister where GUID=?", connZalledor)
                SQLDataAdapterImport.SelectCommand.Parameters.AddWithValue("GUID", mdiMain.lblCurrentAcctGUID.Text)

                ' The builder derives the insert command for Update from this select text, so the
                ' adapter must keep this select command.
                commandBuilder = New OleDbCommandBuilder(SQLDataAdapterImport)
                SQLDataAdapterImport.Fill(TransTable)
                SQLDataAdapterExport = New OleDbDataAdapter("Select * from Account", connImport)
                SQLDataAdapterExport.Fill(TransTable2)
                ' CHANGE PROGRESS BAR SIZE TO RECORD COUNT.
                prgrssbarImport.Maximum = TransTable2.Rows.Count
                prgrssbarImport.Value = 0
                ' The progress bar moves once per source row; an empty source table skips the loop
                ' and Update has nothing to write.
                For intCount = 0 To TransTable2.Rows.Count - 1
                    prgrssbarImport.PerformStep()
                    ' Rows.Add() appends a row holding column defaults, and that row is always the
                    ' last one, which is why every assignment addresses Rows.Count - 1.
                    TransTable.Rows.Add()
                    TransTable.Rows(TransTable.Rows.Count - 1).Item("AcctGUID") = mdiMain.lblCurrentAcctGUID.Text
                    TransTable.Rows(TransTable.Rows.Count - 1).Item("Description") = TransTable2.Rows(intCount).Item("Description")
                    ' AutoDep becomes Deposit and Xfer becomes Transfer; any other transaction
                    ' text is copied unchanged.
                    Select Case TransTable2.Rows(intCount).Item("Transaction")
                        Case Is = "AutoDep"
                            TransTable.Rows(TransTable.Rows.Count - 1).Item("ZalledorTransaction") = "Deposit"
                        Case Is = "Xfer"
                            TransTable.Rows(TransTable.Rows.Count - 1).Item("ZalledorTransaction") = "Transfer"
                        Case Else
                            TransTable.Rows(TransTable.Rows.Count - 1).Item("ZalledorTransaction") = TransTable2.Rows(intCount).Item("Transaction")
                    End Select
                    TransTable.Rows(TransTable.Rows.Count - 1).Item("Category") = TransTable2.Rows(intCount).Item("Category")
                    TransTable.Rows(TransTable.Rows.Count - 1).Item("ZalledorComments") = TransTable2.Rows(intCount).Item("Comments")
                    ' Only the exact text Credit maps to Deposit; every other value, including an
                    ' empty field, maps to Payment.
                    If TransTable2.Rows(intCount).Item("TransType").ToString = "Credit" Then
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("TransType") = "Deposit"
                    Else
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("TransType") = "Payment"
                    End If
                    ' The source marks flags with X; anything else, including a null field whose
                    ' ToString is empty, becomes False.
                    If TransTable2.Rows(intCount).Item("TaxItem").ToString = "X" Then
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("TaxItem") = True
                    Else
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("TaxItem") = False
                    End If
                    If TransTable2.Rows(intCount).Item("Void").ToString = "X" Then
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("Void") = True
                    Else
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("Void") = False
                    End If
                    ' The amount lands in CreditAmount or DebitAmount, never both; the other
                    ' column keeps its default.
                    If TransTable2.Rows(intCount).Item("TransType").ToString = "Credit" Then
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("CreditAmount") = TransTable2.Rows(intCount).Item("Amount")
                    Else
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("DebitAmount") = TransTable2.Rows(intCount).Item("Amount")
                    End If
                    ' Reconciled rows also add credits and subtract debits, so a reconciled credit
                    ' of 100 and debit of 30 give a balance of 70.
                    If TransTable2.Rows(intCount).Item("Reconciled").ToString = "X" Then
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("Reconciled") = True
                        If TransTable2.Rows(intCount).Item("TransType").ToString = "Credit" Then
                            dblReconciledBalance += TransTable2.Rows(intCount).Item("Amount")
                        Else
                            dblReconciledBalance -= TransTable2.Rows(intCount).Item("Amount")
                        End If
                    Else
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("Reconciled") = False
                    End If
                    ' DatePaid counts days from 1 January 1990; for example, 31 becomes 1 February
                    ' 1990.
                    TransTable.Rows(TransTable.Rows.Count - 1).Item("TransDate") = DateAdd(DateInterval.Day, CDbl(TransTable2.Rows(intCount).Item("DatePaid")), DateValue("1/1/1990"))

                Next
                ' A failed Update is only reported in a message box; cleanup and the refresh below
                ' still run.
                Try
                    SQLDataAdapterImport.Update(TransTable)
                Catch objException As Exception
                    MsgBox(objException.Message)
                End Try
                TransTable.Dispose()
                TransTable = Nothing
                TransTable2.Dispose()
                TransTable2 = Nothing
                SQLDataAdapterImport.Dispose()
                SQLDataAdapterImport = Nothing
                SQLDataAdapterExport.Dispose()
                SQLDataAdapterExport = Nothing
                commandBuilder.Dispose()
                commandBuilder = Nothing
                ' The summary is reloaded only after all transaction rows have been written.
                subGetAccountSummaryData()

                ' The register is rebuilt only when chkClearSearch is unchecked; a view name not
                ' listed below leaves it as it was.
                If frmCheckRegister.chkClearSearch.Checked = False Then
                    Select Case frmCheckRegister.cmbRegisterView.Text
                        Case Is = "1 Month", "2 Months", "3 Months", "6 Months", "Custom"
                            ' The start date is written month first between # marks, as Jet reads
                            ' a date literal, so the date filter can compare it with TransDate.
                            frmCheckRegister.subGetCheckRegisterData(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ") and TransDate >= #" & Format(frmCheckRegister.datetimeRegisterView.Value, "MM\/dd\/yyyy") & "#", False)
                        Case Is = "Full Account"
                            ' The text closes a parenthesis that strSQLAccountRegister leaves
                            ' open, matching rows where the account is either AcctGUID or
                            ' PaymentAcctGUID, with no date bound.
                            frmCheckRegister.subGetCheckRegisterData(strSQLAccountRegister & mdiMain.lblCurrentAcctGUID.Text & " or PaymentAcctGUID=" & mdiMain.lblCurrentAcctGUID.Text & ")", False)
                    End Select
                End If
            Case rdoCategories.Checked
                ' Categories are read with no filter, so the whole destination table is loaded
                ' before the new rows are appended.
                SQLDataAdapterImport = New OleDbDataAdapter("Select * from Categories", connZalledor)

                commandBuilder = New OleDbCommandBuilder(SQLDataAdapterImport)
                SQLDataAdapterImport.Fill(TransTable)
                SQLDataAdapterExport = New OleDbDataAdapter("Select * from Categories", connImport)
                SQLDataAdapterExport.Fill(TransTable2)
                ' CHANGE PROGRESS BAR SIZE TO RECORD COUNT.
                prgrssbarImport.Maximum = TransTable2.Rows.Count
                prgrssbarImport.Value = 0
                For intCount = 0 To TransTable2.Rows.Count - 1
                    prgrssbarImport.PerformStep()
                    TransTable.Rows.Add()
                    ' Only the description and the tax flag are copied; every other column keeps
                    ' its default.
                    TransTable.Rows(TransTable.Rows.Count - 1).Item("CategoryDescription") = TransTable2.Rows(intCount).Item("CategoryDescription")
                    If TransTable2.Rows(intCount).Item("TaxItem").ToString = "X" Then
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("TaxItem") = True
                    Else
                        TransTable.Rows(TransTable.Rows.Count - 1).Item("TaxItem") = False
                    End If
                Next
                Try
                    SQLDataAdapterImport.Update(TransTable)
                    ' The category list is reloaded only when Update succeeds, unlike the
                    ' transaction path.
                    subGetCategories()
                Catch objException As Exception
                    MsgBox(objException.Message)
                End Try
                TransTable.Dispose()
                TransTable = Nothing
                TransTable2.Dispose()
                TransTable2 = Nothing
                SQLDataAdapterImport.Dispose()
                SQLDataAdapterImport = Nothing
                SQLDataAdapterExport.Dispose()
                SQLDataAdapterExport = Nothing
                commandBuilder.Dispose()
                commandBuilder = Nothing

        End Select


        ' The form closes after either import, whether or not Update raised an error.
        Cursor.Current = Cursors.Default
        Me.Close()
        Dispose()

    End Sub

    Private Sub frmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form borrows the main window's icon and shows the selected account's name as the
        ' import target.
        Icon = mdiMain.Icon
        lblCurrentAccount.Text = mdiMain.cmbCurrentAccount.Text

    End Sub
End Class
