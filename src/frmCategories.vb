' Edits rows of the Categories table from a list view and a set of edit fields. Selecting a list
' item loads that row into the fields and switches the action button to "&Update". The action
' button then inserts a new row or rewrites the selected one through a data adapter and command
' builder, and Delete runs a parameterized delete. The button's caption ("&Add" or "&Update") is
' the shared state that picks the save path and decides whether Delete is enabled.
' subCheckEnableCategoryAddButton recomputes both buttons whenever the name, goal or budget box
' changes, and subGetCategories reloads the list after each write.
Imports System.Data.OleDb
Public Class frmCategories
    Private Sub lstvwCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvwCategories.SelectedIndexChanged
        ' Returns early when nothing is selected or when the shared flag bActionEnabled is False,
        ' so selection changes made while the flag is off leave the edit fields alone.
        If lstvwCategories.SelectedItems.Count = 0 Or bActionEnabled = False Then Exit Sub
        Dim idtCategoryInfo As New DataTable
        ' Doubling each single quote keeps the description valid inside the quoted SQL literal, so
        ' O'Neil becomes O''Neil.
        Dim strCategory As String = lstvwCategories.SelectedItems(0).Text.Replace("'", "''")
        idtCategoryInfo = fcnBuildDataTable("Select * from Categories where CategoryDescription='" & strCategory & "'")
        If idtCategoryInfo.Rows.Count > 0 Then
            ' The caption is set before the text box is filled because filling it fires
            ' TextChanged, and subCheckEnableCategoryAddButton must already see "&Update" to
            ' enable Delete.
            btnCategoryAddUpdate.Text = "&Update"
            txtCategory.Text = idtCategoryInfo.Rows(0)("CategoryDescription").ToString
            chkCategoryTaxItem.Checked = CBool(idtCategoryInfo.Rows(0)("TaxItem"))
            chkCategoryInBudget.Checked = CBool(idtCategoryInfo.Rows(0)("InBudget"))
            ' ToString turns a null Goal into an empty string, so a null goal clears the box
            ' instead of being passed to FormatCurrency.
            If chkCategoryInBudget.Checked = True And idtCategoryInfo.Rows(0)("Goal").ToString.Length > 0 Then
                txtCategoryGoal.Text = FormatCurrency(idtCategoryInfo.Rows(0)("Goal"))
            Else
                txtCategoryGoal.Clear()
            End If
        End If
        idtCategoryInfo.Dispose()
        idtCategoryInfo = Nothing
    End Sub
    Private Sub frmCategories_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'when form activates, disable the print menu item
        mdiMain.subEnableDisablePrintOptions(False)
        mdiMain.subSetLinkBorders(mdiMain.lnklblCategories)
    End Sub
    Private Sub frmCategories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = mdiMain.Icon
        Me.HelpProvider1.HelpNamespace = strHelpNamespace
        lstvwCategories.SmallImageList = mdiMain.imglstZalledor
        subGetCategories()
    End Sub

    ''' <summary>
    ''' Add/Update needs a name, plus a goal when the category is in the budget; Delete also needs
    ''' the "&amp;Update" caption. For example, name "Food" with In Budget checked and an empty goal
    ''' disables both buttons.
    ''' </summary>
    Public Sub subCheckEnableCategoryAddButton()
        'enable the add button only if the category field has something in it
        If txtCategory.TextLength > 0 Then
            If chkCategoryInBudget.Checked = True Then
                If txtCategoryGoal.TextLength > 0 Then
                    btnCategoryAddUpdate.Enabled = True
                    If btnCategoryAddUpdate.Text = "&Update" Then
                        btnCategoryDelete.Enabled = True
                    Else
                        btnCategoryDelete.Enabled = False
                    End If
                Else
                    btnCategoryAddUpdate.Enabled = False
                    btnCategoryDelete.Enabled = False
                End If
            Else
                btnCategoryAddUpdate.Enabled = True
                If btnCategoryAddUpdate.Text = "&Update" Then
                    btnCategoryDelete.Enabled = True
                Else
                    btnCategoryDelete.Enabled = False
                End If
            End If
        Else
            btnCategoryAddUpdate.Enabled = False
            btnCategoryDelete.Enabled = False
        End If
    End Sub

    Private Sub btnCategoryAddUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategoryAddUpdate.Click
        Dim idtCategories As New DataTable
        ' These are created up front so the Dispose calls at the end have objects to release even
        ' when the caption matches neither case.
        Dim icdbCategories As New OleDbCommandBuilder
        Dim iobdaCategories As New OleDbDataAdapter
        Dim irowCategories As DataRow

        Select Case btnCategoryAddUpdate.Text
            Case "&Add" 'add a category
                ' TOP 1 fetches the table's schema with at most one row, so the command builder
                ' can generate an INSERT. Only the newly added row is in the Added state, so
                ' Update inserts just that row.
                iobdaCategories = New OleDbDataAdapter("Select TOP 1 * from Categories", connZalledor)
                icdbCategories = New OleDbCommandBuilder(iobdaCategories)
                iobdaCategories.Fill(idtCategories)
                irowCategories = idtCategories.NewRow
                irowCategories("CategoryDescription") = Me.txtCategory.Text
                irowCategories("TaxItem") = Me.chkCategoryTaxItem.Checked
                irowCategories("InBudget") = Me.chkCategoryInBudget.Checked
                ' Goal is written only when the box has text, rounded to two decimals, so "12.5"
                ' is stored as "12.50".
                If txtCategoryGoal.TextLength > 0 Then irowCategories("Goal") = FormatNumber(txtCategoryGoal.Text, 2)
                idtCategories.Rows.Add(irowCategories)
                Try
                    iobdaCategories.Update(idtCategories)
                    ' The fields are cleared only after a successful save; on failure they keep
                    ' their values so the user can correct them.
                    subClearCategoriesTab()
                Catch ex2 As Exception
                    MsgBox(ex2.Message)
                End Try
            Case "&Update" 'update a category
                ' The row is looked up by the list item's old description and then given the new
                ' text, which is how a rename works.
                Dim strCategory As String = lstvwCategories.SelectedItems(0).Text
                ' OleDb matches ? placeholders by position, so the parameter name is only a label.
                iobdaCategories = New OleDbDataAdapter("Select * from Categories where CategoryDescription=?", connZalledor)
                iobdaCategories.SelectCommand.Parameters.AddWithValue("@CategoryDescription", strCategory)
                icdbCategories = New OleDbCommandBuilder(iobdaCategories)
                iobdaCategories.Fill(idtCategories)
                If idtCategories.Rows.Count > 0 Then
                    irowCategories = idtCategories.Rows(0)
                    irowCategories("CategoryDescription") = Me.txtCategory.Text
                    irowCategories("TaxItem") = Me.chkCategoryTaxItem.Checked
                    irowCategories("InBudget") = Me.chkCategoryInBudget.Checked
                    ' An empty goal box leaves the row's existing Goal value unchanged.
                    If txtCategoryGoal.TextLength > 0 Then irowCategories("Goal") = FormatNumber(txtCategoryGoal.Text, 2)
                    Try
                        iobdaCategories.Update(idtCategories)
                        subClearCategoriesTab()
                    Catch ex2 As Exception
                        MsgBox(ex2.Message)
                    End Try
                End If
        End Select
        ' The list is reloaded after either branch, even when the save raised an error.
        subGetCategories()
        idtCategories.Dispose()
        idtCategories = Nothing
        iobdaCategories.Dispose()
        iobdaCategories = Nothing
        icdbCategories.Dispose()
        icdbCategories = Nothing
    End Sub

    Private Sub btnCategoryClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategoryClear.Click
        subClearCategoriesTab()
        txtCategory.Focus()
    End Sub
    Public Sub subClearCategoriesTab()
        txtCategory.Clear()
        txtCategoryGoal.Clear()
        chkCategoryTaxItem.Checked = False
        chkCategoryInBudget.Checked = False
        btnCategoryAddUpdate.Text = "&Add"
        btnCategoryAddUpdate.Enabled = False
        btnCategoryDelete.Enabled = False
    End Sub
    Private Sub btnCategoryDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategoryDelete.Click
        If MsgBox("Are you sure you want to delete the category '" & lstvwCategories.SelectedItems(0).Text & "'", MsgBoxStyle.YesNo, "Delete Category") = MsgBoxResult.Yes Then
            Try
                Dim strCategory As String = lstvwCategories.SelectedItems(0).Text
                Dim strCommand As String = "Delete from Categories where CategoryDescription=?"
                Dim icmdCategory As New OleDbCommand(strCommand, connZalledor)
                icmdCategory.Parameters.AddWithValue("@CategoryDescription", strCategory)
                ' Deletes every row whose description equals the selected item's text.
                icmdCategory.ExecuteNonQuery()
                icmdCategory.Dispose()
                icmdCategory = Nothing
                subGetCategories()
                mdiMain.stsStatusMessage.Text = "Category deleted"
            Catch ex As Exception
                mdiMain.stsStatusMessage.Text = "Error Deleting category: " & ex.Message
            End Try
        End If
    End Sub

    Private Sub txtCategory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCategory.KeyPress
        'disallow a single quote character; it messes up the data
        If e.KeyChar = "'" Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub txtCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCategory.TextChanged
        'whenever the txbox changes, check to see if we enable the add button
        subCheckEnableCategoryAddButton()
    End Sub

    Private Sub chkCategoryInBudget_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCategoryInBudget.CheckedChanged
        If chkCategoryInBudget.Checked = True Then
            txtCategoryGoal.Enabled = True
            lblCategoryGoal.Enabled = True
            ' Seeding "$0.00" gives the goal box text, so the Add button stays enabled for a newly
            ' budgeted category. The Focus call then fires GotFocus, which reformats the seed to
            ' "0.00" for editing.
            If txtCategoryGoal.TextLength = 0 Then txtCategoryGoal.Text = "$0.00"
            txtCategoryGoal.Focus()
        Else
            ' Unchecking only disables the goal box and keeps its text, so a goal left in the box
            ' is still saved by Add or Update.
            txtCategoryGoal.Enabled = False
            lblCategoryGoal.Enabled = False
        End If
        subCheckEnableCategoryAddButton()
    End Sub

    ''' <summary>
    ''' On entering the box the currency formatting is stripped for editing, so the seeded "$0.00"
    ''' becomes "0.00"; LostFocus adds the currency formatting back.
    ''' </summary>
    Private Sub txtCategoryGoal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategoryGoal.GotFocus
        If txtCategoryGoal.TextLength > 0 Then
            txtCategoryGoal.Text = FormatNumber(txtCategoryGoal.Text, 2)
        End If
    End Sub

    Private Sub txtCategoryGoal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategoryGoal.LostFocus
        If txtCategoryGoal.TextLength > 0 Then
            txtCategoryGoal.Text = FormatCurrency(txtCategoryGoal.Text, 2)
        End If
    End Sub

    ''' <summary>
    ''' Each edit rechecks the buttons, so clearing the goal of a budgeted category disables
    ''' Add/Update at once.
    ''' </summary>
    Private Sub txtCategoryGoal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCategoryGoal.TextChanged
        subCheckEnableCategoryAddButton()
    End Sub
End Class
