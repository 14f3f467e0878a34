' Adds a row to the Accounts table or edits an existing one, choosing which by the caption on
' btnUpdateAccount, and always works through the shared connection connZalledor. Each edit to
' type, name or beginning balance calls subCheckEnableCreateAccountButton, so the save button is
' enabled only while all three hold text. KeyPress filters keep apostrophes out of the free-text
' fields and letters out of the numeric fields. The balance box shows currency while idle and a
' plain number while being edited. A save that gets past its checks refreshes the summary and
' disposes the form, while Cancel disposes it without saving.
Imports System.Data.OleDb
Public Class frmManageAccount

    ''' <summary>
    ''' The caption is the only switch between insert and update, so the text that sets it must
    ''' match these Case strings exactly, accelerator ampersand included.
    ''' </summary>
    Private Sub btnUpdateAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAccount.Click
        'Insert new account
        Dim LDataAdapter As OleDbDataAdapter
        Dim LOleCommandBuilder As OleDbCommandBuilder
        Dim LDataRow As DataRow
        Dim IDataTable As New DataTable
        Dim TDataTable As New DataTable

        With btnUpdateAccount
            Select Case .Text
                ' Add new account
                Case "Create &Account"
                    'First see if the account exists
                    LDataAdapter = New OleDbDataAdapter("Select * from Accounts where AcctName=?", connZalledor)
                    ' OleDb binds parameters by position, so the "@AcctName" name is ignored and
                    ' only its order against the "?" matters.
                    LDataAdapter.SelectCommand.Parameters.AddWithValue("@AcctName", txtAcctName.Text)
                    LDataAdapter.Fill(TDataTable)

                    ' A name match stops here before any insert, and the form stays open so the
                    ' name can be changed.
                    If TDataTable.Rows.Count > 0 Then
                        'The account already exists
                        MsgBox("That account already exists.")
                        TDataTable.Dispose()
                        TDataTable = Nothing
                        LDataAdapter.Dispose()
                        LDataAdapter = Nothing
                        Exit Sub
                    Else
                        'Does not exist so insert it
                        LDataAdapter = New OleDbDataAdapter("Select * From Accounts", connZalledor)
                        LOleCommandBuilder = New OleDbCommandBuilder(LDataAdapter)
                        LDataAdapter.Fill(IDataTable)
                        LDataRow = IDataTable.NewRow
                        LDataRow.Item("AcctName") = txtAcctName.Text
                        LDataRow.Item("AcctType") = cmbAcctType.Text
                        LDataRow.Item("BankName") = txtInstitution.Text
                        LDataRow.Item("AcctNumber") = txtAcctNumber.Text
                        LDataRow.Item("Website") = txtURL.Text
                        ' An empty check number leaves this column unset on insert, whereas the
                        ' update path writes 0.
                        If txtNextCheckNumber.TextLength > 0 Then LDataRow.Item("NextCheckNumber") = txtNextCheckNumber.Text
                        ' FormatNumber rounds to two places, e.g. 1234.567 becomes "1,234.57",
                        ' before the value goes into the row.
                        LDataRow.Item("BeginningBalance") = FormatNumber(txtBeginningBalance.Text, 2)
                        ' The check boxes are stored as the text "True" or "False", not as Boolean
                        ' values.
                        LDataRow.Item("Favorite") = chkFavorites.Checked.ToString
                        LDataRow.Item("InBudget") = chkInBudget.Checked.ToString
                        LDataRow.Item("InTaxes") = chkInTaxes.Checked.ToString
                        LDataRow.Item("AcctClosed") = False
                        IDataTable.Rows.Add(LDataRow)
                        Try
                            ' If the insert fails, its message is shown, but control still falls
                            ' through to the summary refresh and the form's disposal.
                            LDataAdapter.Update(IDataTable)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                        'Release resources
                        IDataTable.Dispose()
                        IDataTable = Nothing
                        LDataRow = Nothing
                        LDataAdapter.Dispose()
                        LDataAdapter = Nothing
                        LOleCommandBuilder.Dispose()
                        LOleCommandBuilder = Nothing
                    End If
                    'Update an existing account
                Case "&Update Account"
                    ' The row is found by the txtGUID value placed into the query text, and the
                    ' command builder derives its UPDATE from this select.
                    LDataAdapter = New OleDbDataAdapter("Select * from Accounts where GUID=" & txtGUID.Text, connZalledor)
                    LOleCommandBuilder = New OleDbCommandBuilder(LDataAdapter)
                    LDataAdapter.Fill(TDataTable)

                    ' If no row matches, nothing is written, yet the summary refresh and disposal
                    ' below still run.
                    If TDataTable.Rows.Count > 0 Then
                        TDataTable.Rows.Item(0).Item("AcctName") = txtAcctName.Text
                        TDataTable.Rows.Item(0).Item("AcctType") = cmbAcctType.Text
                        TDataTable.Rows.Item(0).Item("BankName") = txtInstitution.Text
                        TDataTable.Rows.Item(0).Item("AcctNumber") = txtAcctNumber.Text
                        TDataTable.Rows.Item(0).Item("Website") = txtURL.Text
                        If txtNextCheckNumber.TextLength > 0 Then
                            TDataTable.Rows.Item(0).Item("NextCheckNumber") = txtNextCheckNumber.Text
                        Else
                            ' Clearing the check number during an edit stores 0 rather than
                            ' leaving the old value.
                            TDataTable.Rows.Item(0).Item("NextCheckNumber") = 0
                        End If
                        TDataTable.Rows.Item(0).Item("BeginningBalance") = FormatNumber(txtBeginningBalance.Text, 2)
                        TDataTable.Rows.Item(0).Item("Favorite") = chkFavorites.Checked.ToString
                        TDataTable.Rows.Item(0).Item("InBudget") = chkInBudget.Checked.ToString
                        TDataTable.Rows.Item(0).Item("InTaxes") = chkInTaxes.Checked.ToString
                        TDataTable.Rows.Item(0).Item("AcctClosed") = chkClosed.Checked.ToString
                        Try
                            LDataAdapter.Update(TDataTable)
                        Catch ex As Exception
                            ' A rejected duplicate value is recognised by this phrase in the
                            ' provider's error text and reported as a taken account name.
                            If ex.Message.Contains("index, primary key, or relationship") Then
                                MsgBox("An account with that name already exists", MsgBoxStyle.Critical, "Error updating account")
                            Else
                                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error updating account")
                            End If
                            TDataTable.Dispose()
                            TDataTable = Nothing
                            LDataRow = Nothing
                            LOleCommandBuilder.Dispose()
                            LOleCommandBuilder = Nothing
                            ' On a failed update the form stays open, so the user can correct the
                            ' fields and try again.
                            Exit Sub
                        End Try

                        TDataTable.Dispose()
                        TDataTable = Nothing
                        LDataRow = Nothing
                        LOleCommandBuilder.Dispose()
                        LOleCommandBuilder = Nothing
                    End If
            End Select
        End With

        'for now just update the account summary data
        Call subGetAccountSummaryData()
        ' Both the insert path and an update that reaches the end arrive here, and the summary is
        ' reloaded before the form goes away.
        Me.Dispose()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without writing anything.
        Me.Dispose()
    End Sub

    Private Sub txtNextCheckNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNextCheckNumber.KeyPress
        ' Only digits and backspace get through. Pasted text skips this filter, which is why
        ' TextChanged checks the text again.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then e.Handled = True
    End Sub

    Private Sub txtNextCheckNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNextCheckNumber.TextChanged
        ' An empty field passes this check. Non-numeric text disables the button and skips the
        ' normal rule, so it stays off until the text is numeric again.
        If Not IsNumeric(txtNextCheckNumber.Text) And Not txtNextCheckNumber.Text.Length = 0 Then
            MsgBox("This field must be numeric.")
            btnUpdateAccount.Enabled = False
            Exit Sub
        End If
        ' A numeric check number leaves the button to the required fields.
        Call subCheckEnableCreateAccountButton()

    End Sub

    Private Sub cmbAcctType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAcctType.SelectedIndexChanged

        ' Only these two types accept a check number. Disabling the box does not clear it, so a
        ' value typed earlier is still saved.
        If cmbAcctType.Text = "Checking" Or cmbAcctType.Text = "Money Market" Then
            txtNextCheckNumber.Enabled = True
        Else
            txtNextCheckNumber.Enabled = False
        End If

        Call subCheckEnableCreateAccountButton()

    End Sub


    Private Sub txtBeginningBalance_Click(sender As Object, e As System.EventArgs) Handles txtBeginningBalance.Click
        txtBeginningBalance.SelectAll()
    End Sub

    ''' <summary>
    ''' Strips the currency form for editing, e.g. "$1,234.50" becomes "1,234.50", then selects it
    ''' so typing replaces it.
    ''' </summary>
    Private Sub txtBeginningBalance_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBeginningBalance.GotFocus
        If txtBeginningBalance.TextLength > 0 Then
            txtBeginningBalance.Text = FormatNumber(txtBeginningBalance.Text, 2)
            txtBeginningBalance.SelectAll()
        End If
    End Sub

    Private Sub txtBeginningBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBeginningBalance.KeyPress
        ' Periods are allowed so decimals can be typed, but repeats are not blocked. The LostFocus
        ' handler turns non-numeric results into 0.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back And Not e.KeyChar = "." Then e.Handled = True
    End Sub

    Private Sub txtBeginningBalance_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBeginningBalance.LostFocus
        ' Text that is no number, such as a lone period, counts as no amount.
        If txtBeginningBalance.TextLength > 0 Then
            ' For example, "12.5" becomes "$12.50" where the culture's currency is dollars.
            txtBeginningBalance.Text = FormatCurrency(If(IsNumeric(txtBeginningBalance.Text), txtBeginningBalance.Text, 0), 2)
        End If

    End Sub

    Private Sub frmManageAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = mdiMain.Icon
        Me.BackColor = mdiMain.BackColor
        hlpProvider.HelpNamespace = strHelpNamespace

        ' Seeding a zero balance makes the balance field count as filled for the enable rule. A
        ' value already placed in the box is kept.
        If txtBeginningBalance.TextLength = 0 Then txtBeginningBalance.Text = "$0.00"

    End Sub

    ''' <summary>
    ''' The check number plays no part in this rule, and its own handler disables the button
    ''' separately when its text is not numeric.
    ''' </summary>
    Public Sub subCheckEnableCreateAccountButton()

        If cmbAcctType.Text.Length > 0 And txtAcctName.TextLength > 0 _
            And txtBeginningBalance.TextLength > 0 Then
            btnUpdateAccount.Enabled = True

        Else
            btnUpdateAccount.Enabled = False
        End If


    End Sub

    Private Sub txtBeginningBalance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBeginningBalance.TextChanged
        Call subCheckEnableCreateAccountButton()
    End Sub


    Private Sub txtAcctName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAcctName.KeyPress
        ' Apostrophes are refused in the name, institution, account number and URL boxes alike.
        If e.KeyChar = "'" Then e.Handled = True
    End Sub

    Private Sub txtAcctName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAcctName.TextChanged
        Call subCheckEnableCreateAccountButton()
    End Sub

    Private Sub txtInstitution_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInstitution.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub


    Private Sub txtAcctNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAcctNumber.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub

    Private Sub txtURL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtURL.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub
End Class
