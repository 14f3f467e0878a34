Public Class frmOFXImport
    Public strXMLFile As String

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenFileDialog1.InitialDirectory = modSyreTec.strZalledorDataLocation
        OpenFileDialog1.Filter = "Quicken, Open Financial Exchange|*.ofx;*.qfx|XML Files|*.xml|All Files|*.*"

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            'Display transaction file name
            lblInputFile.Text = OpenFileDialog1.FileName
            'Enable process transaction file button
            btnProcessFile.Enabled = True
        End If
    End Sub

    Private Sub btnProcessFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessFile.Click
        Cursor.Current = Cursors.WaitCursor
        ' Any result other than the string "Bad File" is passed on as the XML file to read.
        strXMLFile = modOFXtoXML.fcnProcessTransactionFile(lblInputFile.Text)
        'Calculate transaction summary
        If strXMLFile <> "Bad File" Then
            modOFXtoXML.subReadXMLTransactions(strXMLFile)
            ' Import stays disabled until a SyreTec account number is shown.
            If lblZalledorAcctNumber.Text.Length > 0 Then
                btnUpdateAcct.Enabled = True
            End If
        End If
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close raises FormClosing, which saves the form info to the registry before Dispose runs.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmOFXImport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Save form info to registry
        modRegistry.subSaveOFXImportFormInfo()

    End Sub
    Private Sub frmOFXImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set form icon
        Me.Icon = mdiMain.Icon
        'Set helpprovider namespace for compiled help file
        HelpProvider1.HelpNamespace = strHelpNamespace
        'Load categories into Category Combo box
        Dim tblCategories As DataTable = fcnBuildDataTable("Select CategoryDescription from Categories Order by CategoryDescription")
        ' colFileCategory is sorted, so these two fixed entries are placed by sort order, not by
        ' the order they are added.
        colFileCategory.Items.Add("(Unspecified)")
        colFileCategory.Items.Add("Split Transaction")
        Dim drCategory As DataRow
        For Each drCategory In tblCategories.Rows
            'Add to Category Combo Box
            colFileCategory.Items.Add(drCategory.Item("CategoryDescription"))
        Next
        'Load form info from registry
        modRegistry.subLoadOFXImportFormInfo()

    End Sub

    Private Sub grdFromTransactionFile_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdFromTransactionFile.CellMouseClick
    End Sub

    ''' <summary>
    ''' Choosing a row here selects the row at the same index in the SyreTec grid. RowEnter comes
    ''' before the grid's own selection moves, so the entered row is e.RowIndex.
    ''' </summary>
    Private Sub grdFromTransactionFile_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdFromTransactionFile.RowEnter
        If grdFromSyreTec.Rows.Count > 0 Then
            grdFromSyreTec.Rows(e.RowIndex).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Keeps both grids scrolled to the same first row, since their rows pair by index.
    ''' </summary>
    Private Sub grdFromTransactionFile_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles grdFromTransactionFile.Scroll
        If grdFromSyreTec.Rows.Count > 0 Then
            grdFromSyreTec.FirstDisplayedScrollingRowIndex = grdFromTransactionFile.FirstDisplayedScrollingRowIndex
        End If
    End Sub

    Private Sub btnUpdateAcct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAcct.Click
        'Get acct GUID to update
        Dim lngUpdateAcctGUID As Long = modOFXtoXML.fcnGetAcctGUID()

        Cursor.Current = Cursors.WaitCursor

        'Process each item in transaction import file
        Dim drFromFile As System.Windows.Forms.DataGridViewRow
        Dim drFromSyreTec As System.Data.DataRow
        Dim cbAccountRegisterUpdates As OleDb.OleDbCommandBuilder
        Dim daAccountRegisterUpdates As OleDb.OleDbDataAdapter
        Dim tblAccountRegisterUpdates As DataTable
        ' A fresh table, adapter and command builder are made for every row and disposed after its
        ' save.
        For Each drFromFile In grdFromTransactionFile.Rows
            tblAccountRegisterUpdates = New DataTable
            daAccountRegisterUpdates = New OleDb.OleDbDataAdapter
            subShowBusy()
            ' A row with no action is passed over, as an ignored one is.
            If drFromFile.Cells("colFileAction").Value <> "Ignore" And drFromFile.Cells("colFileAction").Value <> "" Then
                'Determine if adding or updating
                Select Case drFromFile.Cells("colFileAction").Value
                    Case "Add"
                        'Build adapter command to get AccountRegister records from SyreTec
                        daAccountRegisterUpdates = New OleDb.OleDbDataAdapter("Select * from AccountRegister where AcctGUID=" & lngUpdateAcctGUID & " Order by GUID", connZalledor)
                    Case "Reconcile"
                        'Build adapter command to get AccountRegister record from SyreTec
                        daAccountRegisterUpdates = New OleDb.OleDbDataAdapter("Select * from AccountRegister where GUID=? Order by GUID", connZalledor)
                        ' The file grid and the SyreTec grid are paired by row index, so this
                        ' reads the stored GUID from the SyreTec row at the same position as
                        ' the file row. Both grids must keep the same row count and order.
                        daAccountRegisterUpdates.SelectCommand.Parameters.AddWithValue("@GUID", grdFromSyreTec.Rows(drFromFile.Index).Cells("colZalledorGUID").Value)
                End Select

                'Initialize update command
                cbAccountRegisterUpdates = New OleDb.OleDbCommandBuilder(daAccountRegisterUpdates)
                'Fill data table with record to update
                daAccountRegisterUpdates.Fill(tblAccountRegisterUpdates)
                'Check for adding (must add new record)
                If drFromFile.Cells("colFileAction").Value = "Add" Then
                    'Get new row from SyreTec (to add)
                    drFromSyreTec = tblAccountRegisterUpdates.NewRow
                    'Update AcctGUID, Category, transaction Date, Description, Transaction
                    drFromSyreTec("AcctGUID") = lngUpdateAcctGUID
                    drFromSyreTec("Category") = drFromFile.Cells("colFileCategory").Value
                    ' The file's month/day/year date is stored as a short-date string in the current
                    ' culture's format.
                    drFromSyreTec("TransDate") = FormatDateTime(Date.Parse(drFromFile.Cells("colFileTransDate").Value, Globalization.CultureInfo.InvariantCulture), DateFormat.ShortDate)
                    drFromSyreTec("Description") = drFromFile.Cells("colFileDescription").Value
                    drFromSyreTec("ZalledorTransaction") = drFromFile.Cells("colFileTransaction").Value
                    drFromSyreTec("TransType") = drFromFile.Cells("colFileTransType").Value
                    'Check for a deposit
                    If Len(drFromFile.Cells("colFileCreditAmount").Value) > 0 Then
                        'Update CreditAmount
                        drFromSyreTec("CreditAmount") = FormatNumber(drFromFile.Cells("colFileCreditAmount").Value, -1, TriState.False, TriState.False, TriState.False)
                    End If
                    'Check for a payment
                    If Len(drFromFile.Cells("colFileDebitAmount").Value) > 0 Then
                        'Update PaymentAmount
                        drFromSyreTec("DebitAmount") = FormatNumber(drFromFile.Cells("colFileDebitAmount").Value, -1, TriState.False, TriState.False, TriState.False)
                    End If
                Else
                    'Get row to reconcile
                    drFromSyreTec = tblAccountRegisterUpdates.Rows(0)
                    'if processing acct processing transaction...
                    Select Case lngUpdateAcctGUID
                        ' Select Case runs only the first matching branch. If the account is both
                        ' AcctGUID and PaymentAcctGUID, only Reconciled is set. If it is neither,
                        ' nothing changes and the Update below writes nothing.
                        Case drFromSyreTec("AcctGUID")
                            'Mark transaction reconciled
                            drFromSyreTec("Reconciled") = True
                        Case drFromSyreTec("PaymentAcctGUID")
                            'Mark Payment transaction reconciled
                            drFromSyreTec("PaymentReconciled") = True
                    End Select
                End If
                'Check for adding
                If drFromFile.Cells("colFileAction").Value = "Add" Then
                    'Add new row for saving
                    tblAccountRegisterUpdates.Rows.Add(drFromSyreTec)
                End If  'add records
                'Save record edits
                Try
                    ' Each row is saved on its own. A failure shows a message and the loop goes
                    ' on, so rows saved earlier stay saved.
                    daAccountRegisterUpdates.Update(tblAccountRegisterUpdates)
                Catch ex As Exception
                    MsgBox("Error: " & ex.Message)
                End Try

                'Dispose of objects
                tblAccountRegisterUpdates.Dispose()
                drFromSyreTec = Nothing
                daAccountRegisterUpdates.Dispose()
                cbAccountRegisterUpdates.Dispose()
            End If   'Ignore
        Next
        ' Resets the progress bar once every row has been processed.
        progressBusy.Value = 0
        'Update account summary
        subUpdateAccountSummary(lngUpdateAcctGUID)
        'Update Accounts
        If Len(mdiMain.lblCurrentAcctGUID.Text) > 0 Then
            ' The check register is refreshed only when the imported account is the one mdiMain
            ' has open.
            If lngUpdateAcctGUID = CDbl(mdiMain.lblCurrentAcctGUID.Text) Then
                frmCheckRegister.subUpdateBalanceAndTotals(0, True)
            End If
        End If
        txtStatus.Text = "Account data import complete!"
        MsgBox("Account data import complete!")
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub grdFromSyreTec_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdFromSyreTec.CellMouseClick
    End Sub

    Private Sub grdFromSyreTec_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdFromSyreTec.RowEnter
        ' This is the reverse pairing. The handler runs only when the SyreTec grid has more
        ' than one row.
        If (grdFromTransactionFile.Rows.Count > 0) And (grdFromSyreTec.Rows.Count > 1) Then
            grdFromTransactionFile.Rows(e.RowIndex).Selected = True
        End If
    End Sub
    Private Sub grdFromSyreTec_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles grdFromSyreTec.Scroll
        If grdFromTransactionFile.Rows.Count > 0 Then
            grdFromTransactionFile.FirstDisplayedScrollingRowIndex = grdFromSyreTec.FirstDisplayedScrollingRowIndex
        End If
    End Sub

    Private Sub btnSelectAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAccount.Click
        If frmSelectAccount.ShowDialog = Windows.Forms.DialogResult.OK Then
            MsgBox("Selected Account=" & lngOFXAcctGUID)
        End If
    End Sub

    Private Sub cmbImportFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImportFilter.SelectedIndexChanged
        'Process each item in transaction import file
        Dim drFromFile As System.Windows.Forms.DataGridViewRow
        For Each drFromFile In grdFromTransactionFile.Rows
            'Check current filter setting
            Select Case cmbImportFilter.Text
                Case ""
                    'Display all records
                    drFromFile.Visible = True
                    ' The paired SyreTec row is shown or hidden with its file row so the two
                    ' grids stay aligned.
                    grdFromSyreTec.Rows(drFromFile.Index).Visible = True
                ' A row shows only when its action text equals the filter exactly. Rows with no
                ' action appear only under the blank filter.
                Case drFromFile.Cells("colFileAction").Value
                    'Display records match filter
                    drFromFile.Visible = True
                    grdFromSyreTec.Rows(drFromFile.Index).Visible = True
                Case Else
                    'Hide all other records
                    drFromFile.Visible = False
                    grdFromSyreTec.Rows(drFromFile.Index).Visible = False
            End Select
        Next
    End Sub
End Class
