''' <summary>
''' Returns the chosen account through lngOFXAcctGUID along with DialogResult OK.
''' </summary>
Public Class frmSelectAccount

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'return false
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnSelectAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAccount.Click
        'Pass Selected Account (lngOFXAcctGUID) back to frmOFXImport
        ' With no account chosen there is nothing to pass back, and the dialog stays open.
        If grdSelectAccount.SelectedRows.Count = 0 Then Exit Sub

        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' MultiSelect is off, so item 0 is the only chosen row; the hidden GUID cell holds text,
        ' which CLng turns back into a number.
        lngOFXAcctGUID = CLng(grdSelectAccount.SelectedRows.Item(0).Cells("colAcctGUID").Value)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmSelectAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Parent Icon
        Me.Icon = mdiMain.Icon

        'Set HelpProvider Namespace for F1 key
        Me.HelpProvider1.HelpNamespace = strHelpNamespace

        'Load Table with Accounts
        subLoadAccountInformation()
    End Sub

    Private Sub lnllblCreateNewAccount_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnllblCreateNewAccount.LinkClicked
        'Create New Account using Data from OFX File: Num, Institution, Type, and Ending Balance
        frmManageAccount.cmbAcctType.Items.Clear()
        ' Types are reloaded before Text is set below so the statement's type can match a listed
        ' item.
        frmManageAccount.cmbAcctType.Items.AddRange(arrAcctTypes)
        frmManageAccount.Text = "Create Account"
        frmManageAccount.chkClosed.Enabled = False
        frmManageAccount.txtGUID.Text = Nothing
        frmManageAccount.txtAcctNumber.Text = frmOFXImport.lblAcctNumber.Text
        frmManageAccount.cmbAcctType.Text = frmOFXImport.lblAcctType.Text
        frmManageAccount.txtInstitution.Text = frmOFXImport.lblCompanyName.Text
        frmManageAccount.txtBeginningBalance.Text = frmOFXImport.lblAcctBalance.Text

        ' Only a saved account needs the grid rebuilt so it can be chosen.
        If frmManageAccount.ShowDialog() = Windows.Forms.DialogResult.OK Then
            subLoadAccountInformation()
        End If
    End Sub

    Private Sub subLoadAccountInformation()
        Dim dtbAccounts As DataTable, rowTemp1 As DataRow

        'clear grid
        grdSelectAccount.Rows.Clear()

        'build datatable
        dtbAccounts = fcnBuildDataTable("Select AcctName,GUID,AcctNumber from Accounts")

        For Each rowTemp1 In dtbAccounts.Rows
            ' Values go in grid column order, GUID, number, name, not the query's column order.
            grdSelectAccount.Rows.Add(rowTemp1("GUID").ToString, rowTemp1("AcctNumber").ToString, rowTemp1("AcctName").ToString)
        Next

        'dispose of datatable
        dtbAccounts.Dispose()
    End Sub


End Class
