''' <summary>
''' Lets the user pick the display colours for four transaction states by editing a small sample
''' grid, then applies and stores them. On load, four sample rows are added in a fixed order
''' (Reconciled, Unreconciled, Pending, Auto Pending) and tinted from the shared colour variables.
''' The colour button, the save button and the row-click handler all address those rows by index 0
''' to 3, so that row order is a rule the whole form depends on. The radio buttons carry which row
''' is being edited between clicks and the colour dialog. Saving copies the row colours back into
''' the shared variables, repaints the check register grid and persists them.
''' </summary>
Public Class frmColors

    Private Sub frmColors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = mdiMain.Icon
        Me.BackColor = mdiMain.BackColor
        hlpProvider.HelpNamespace = strHelpNamespace

        'create a row to show examples of colors.
        grdColorSet.Rows.Add("Debit", _
                             FormatDateTime(Now(), DateFormat.ShortDate), _
                             "Payment", _
                             "Reconciled", _
                             "$100.00", _
                             True)
        ' The first sample row passes a sixth value and these rows pass only five, so the
        ' remaining cell of each is left empty.
        grdColorSet.Rows.Add("Deposit", _
                             FormatDateTime(Now(), DateFormat.ShortDate), _
                             "Deposit", _
                             "Unreconciled", _
                             "$200.00")
        grdColorSet.Rows.Add("Pending", _
                             FormatDateTime(Now(), DateFormat.ShortDate), _
                             "Payment", _
                             "Pending", _
                             "$25.00")
        grdColorSet.Rows.Add("Auto Pending", _
                             FormatDateTime(Now(), DateFormat.ShortDate), _
                             "Deposit", _
                             "Auto Pending", _
                             "$500.00")

        ' Colouring runs only after all four rows exist, because it matches each row's description
        ' text.
        subSetDefaultRowColor()
    End Sub

    ''' <summary>
    ''' Rows whose description matches none of the four cases keep the grid's default style.
    ''' </summary>
    Sub subSetDefaultRowColor()
        For Each DataGridRow As DataGridViewRow In grdColorSet.Rows
            Select Case DataGridRow.Cells("colDescription").Value
                Case "Reconciled"
                    DataGridRow.DefaultCellStyle.BackColor = colorReconciled
                    ' SelectionBackColor is set to the same colour so a selected row still shows
                    ' its state colour instead of the selection highlight.
                    DataGridRow.DefaultCellStyle.SelectionBackColor = colorReconciled
                Case "Unreconciled"
                    DataGridRow.DefaultCellStyle.BackColor = colorUnreconciled
                    DataGridRow.DefaultCellStyle.SelectionBackColor = colorUnreconciled
                Case "Pending"
                    DataGridRow.DefaultCellStyle.BackColor = colorPending
                    DataGridRow.DefaultCellStyle.SelectionBackColor = colorPending
                Case "Auto Pending"
                    DataGridRow.DefaultCellStyle.BackColor = colorAutoPending
                    DataGridRow.DefaultCellStyle.SelectionBackColor = colorAutoPending
            End Select
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'close the form.
        Me.Close()
        ' The form is disposed after closing, so the sample colours are discarded and nothing
        ' reaches the shared variables.
        Me.Dispose()
    End Sub

    Private Sub btnChooseColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseColor.Click
        'open the dialog box.
        Select Case True
            ' Select Case True runs the first case whose radio button is checked, and the dialog
            ' opens on that row's current colour. If no button is checked, the dialog keeps its
            ' previous colour.
            Case Is = rdoReconciled.Checked
                ColorDialogColumn.Color = grdColorSet.Rows.Item(0).DefaultCellStyle.BackColor
            Case Is = rdoUnreconciled.Checked
                ColorDialogColumn.Color = grdColorSet.Rows.Item(1).DefaultCellStyle.BackColor
            Case Is = rdoPending.Checked
                ColorDialogColumn.Color = grdColorSet.Rows.Item(2).DefaultCellStyle.BackColor
            Case Is = rdoAutoPending.Checked
                ColorDialogColumn.Color = grdColorSet.Rows.Item(3).DefaultCellStyle.BackColor
        End Select
        ' Any result other than OK, such as Cancel, leaves the sample rows unchanged.
        If ColorDialogColumn.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'set the column to the selected color.
            Select Case True
                Case Is = rdoReconciled.Checked
                    ' Only the sample grid changes here; the shared colours change only when Save
                    ' is pressed.
                    grdColorSet.Rows.Item(0).DefaultCellStyle.BackColor = ColorDialogColumn.Color
                    grdColorSet.Rows.Item(0).DefaultCellStyle.SelectionBackColor = ColorDialogColumn.Color
                Case Is = rdoUnreconciled.Checked
                    grdColorSet.Rows.Item(1).DefaultCellStyle.BackColor = ColorDialogColumn.Color
                    grdColorSet.Rows.Item(1).DefaultCellStyle.SelectionBackColor = ColorDialogColumn.Color
                Case Is = rdoPending.Checked
                    grdColorSet.Rows.Item(2).DefaultCellStyle.BackColor = ColorDialogColumn.Color
                    grdColorSet.Rows.Item(2).DefaultCellStyle.SelectionBackColor = ColorDialogColumn.Color
                Case Is = rdoAutoPending.Checked
                    grdColorSet.Rows.Item(3).DefaultCellStyle.BackColor = ColorDialogColumn.Color
                    grdColorSet.Rows.Item(3).DefaultCellStyle.SelectionBackColor = ColorDialogColumn.Color
            End Select
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'update the backcolors for the datagridview.
        Cursor.Current = Cursors.WaitCursor
        'set the new values.
        colorReconciled = grdColorSet.Rows.Item(0).DefaultCellStyle.BackColor
        colorUnreconciled = grdColorSet.Rows.Item(1).DefaultCellStyle.BackColor
        colorPending = grdColorSet.Rows.Item(2).DefaultCellStyle.BackColor
        colorAutoPending = grdColorSet.Rows.Item(3).DefaultCellStyle.BackColor

        ' Every register row is passed back through subSetRowBackColor after the four shared
        ' colours are replaced.
        For Each DataGridRow As DataGridViewRow In frmCheckRegister.grdCheckRegister.Rows
            'loop into the datagrid and reset the color.
            subSetRowBackColor(DataGridRow)
        Next

        'save the changes to the registry.
        subSaveTypeColors()

        ' The cursor is restored before closing, so the wait cursor does not outlast the form.
        Cursor.Current = Cursors.Default
        'close the form.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grdColorSet_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdColorSet.CellMouseClick
        'this verifies that row is selected by mouse.
        Select Case e.RowIndex
            ' For example, clicking the third sample row (index 2) checks rdoPending, so Choose
            ' Color then edits row 2. A header click reports index -1 and matches no case.
            Case Is = 0
                rdoReconciled.Checked = True
            Case Is = 1
                rdoUnreconciled.Checked = True
            Case Is = 2
                rdoPending.Checked = True
            Case Is = 3
                rdoAutoPending.Checked = True
        End Select
    End Sub
End Class
