''' <summary>Enters transactions on the register's tabs as its user does.</summary>
Public Module Entry
    ''' <summary>
    ''' An empty strAmount leaves whatever the amount box already holds.
    ''' </summary>
    Public Sub AddPayment(ByVal strDescription As String, ByVal strAmount As String, Optional ByVal strType As String = "Debit", Optional ByVal strCategory As String = "(Unspecified)", Optional ByVal dateWhen As Date = Nothing)
        With Forms.frmCheckRegister
            .tabctrlTransactions.SelectedTab = .tabPayment
            .cmbPaymentType.Text = strType
            .cmbPaymentDescription.Text = strDescription
            ' The category is set only while its box is enabled. FindStringExact matches whole
            ' text and gives -1, so no selection, for a name not in the list.
            If .cmbPaymentCategory.Enabled Then .cmbPaymentCategory.SelectedIndex = .cmbPaymentCategory.FindStringExact(strCategory)
            If strAmount <> "" Then .txtPaymentAmount.Text = strAmount
            ' Nothing is the default Date, so an omitted date means today.
            .datepickPayment.Value = If(dateWhen = Nothing, Today, dateWhen)
            .btnPaymentAddUpdate.PerformClick()
        End With
    End Sub

    Public Sub AddDeposit(ByVal strDescription As String, ByVal strAmount As String, Optional ByVal strCategory As String = "(Unspecified)", Optional ByVal dateWhen As Date = Nothing)
        With Forms.frmCheckRegister
            .tabctrlTransactions.SelectedTab = .tabDeposit
            .cmbDepositDescription.Text = strDescription
            ' Unlike the payment, the deposit category is always set, and an unknown name leaves
            ' nothing selected.
            .cmbDepositCategory.SelectedIndex = .cmbDepositCategory.FindStringExact(strCategory)
            .txtDepositAmount.Text = strAmount
            .datepickDeposit.Value = If(dateWhen = Nothing, Today, dateWhen)
            .btnDepositAddUpdate.PerformClick()
        End With
    End Sub

    ''' <summary>Splits the payment about to be entered: each line "Category;Description;Amount".</summary>
    Public Sub SplitPayment(ByVal ParamArray strLines() As String)
        ' Queued first because the split form is opened by the link click at the end of this
        ' method.
        Answer("frmSplitEntry", Sub(formAnswer)
                                    Dim grdSplit As DataGridView = CType(formAnswer, frmSplitEntry).grdSplitEntry
                                    For Each strLine As String In strLines
                                        ' Rows.Add returns the new row's index, which is used for
                                        ' every cell of that line.
                                        Dim iRow As Integer = grdSplit.Rows.Add()
                                        grdSplit.Rows(iRow).Cells("colSplitCategory").Value = strLine.Split(";"c)(0)
                                        grdSplit.Rows(iRow).Cells("colSplitDescription").Value = strLine.Split(";"c)(1)
                                        ' Only the amount goes through the cell editor, so the
                                        ' grid's edit handling sees it as typed.
                                        TypeInCell(grdSplit, "colSplitAmount", iRow, strLine.Split(";"c)(2))
                                    Next
                                    CType(formAnswer, frmSplitEntry).btnSave.PerformClick()
                                End Sub)
        ' The split is opened from the Payment tab, so that tab is selected first.
        Forms.frmCheckRegister.tabctrlTransactions.SelectedTab = Forms.frmCheckRegister.tabPayment
        ' OnLinkClicked is protected, so reflection raises LinkClicked with the label's first
        ' link, as a click would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.frmCheckRegister.lnklblPaymentSplitEntry, {New LinkLabelLinkClickedEventArgs(Forms.frmCheckRegister.lnklblPaymentSplitEntry.Links(0))})
    End Sub

    ''' <summary>Types into a grid's cell as its user does: in the cell's editor, then on to the next row.</summary>
    Public Sub TypeInCell(ByVal grd As DataGridView, ByVal strColumn As String, ByVal iRow As Integer, ByVal strText As String)
        ' Making the cell current and calling BeginEdit(True) opens its editing control.
        grd.CurrentCell = grd.Rows(iRow).Cells(strColumn)
        grd.BeginEdit(True)
        grd.EditingControl.Text = strText
        ' Moving to the next row commits the edit, so iRow + 1 must be a valid row index.
        grd.CurrentCell = grd.Rows(iRow + 1).Cells(strColumn)
    End Sub

    ''' <summary>The register's rows as "Description Debit Credit Balance", joined by "|".</summary>
    Public Function RegisterRows() As String
        ' Cells are joined by single spaces, so an empty debit or credit leaves two spaces
        ' together.
        Return String.Join("|", Forms.frmCheckRegister.grdCheckRegister.Rows.Cast(Of DataGridViewRow).Select(Function(rowEach) rowEach.Cells("Description").Value & " " & rowEach.Cells("DebitAmount").Value & " " & rowEach.Cells("CreditAmount").Value & " " & rowEach.Cells("colRegisterBalance").Value))
    End Function
End Module

''' <summary>Opens the program's child forms as their links do.</summary>
Public Module Children
    Public Sub Open(ByVal formChild As Form)
        ' Uses the main form's own loader with the child's caption. DoEvents then runs queued
        ' messages before the caller touches the form.
        Forms.mdiMain.subLoadActivateChildForm(formChild, formChild.Text)
        Application.DoEvents()
    End Sub

    ''' <summary>Adds a category on frmCategories; a goal puts it in the budget.</summary>
    Public Sub AddCategory(ByVal strName As String, Optional ByVal bTaxItem As Boolean = False, Optional ByVal strGoal As String = "")
        ' The form is opened first so its fields are loaded before they are filled.
        Open(Forms.frmCategories)
        With Forms.frmCategories
            .txtCategory.Text = strName
            .chkCategoryTaxItem.Checked = bTaxItem
            ' The in-budget box follows the goal, so AddCategory("Misc") adds a category outside
            ' the budget.
            .chkCategoryInBudget.Checked = strGoal <> ""
            .txtCategoryGoal.Text = strGoal
            .btnCategoryAddUpdate.PerformClick()
        End With
    End Sub
End Module
