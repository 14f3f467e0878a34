''' <summary>
''' Lets the user pick two background colours, one previewed on a panel and one on a list view, then
''' save or discard them. On load, the previews show the current clrBackColor and clrBackColorList
''' values. The choose button edits whichever preview the radio buttons select, and clicking a
''' preview selects its radio button. Saving copies both previews back before the save and apply
''' routines run, then refreshes account summary data and closes.
''' </summary>
Public Class frmFormColors

    Private Sub frmFormColors_Load(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = mdiMain.Icon

        HelpProvider1.HelpNamespace = strHelpNamespace

        panelForm.BackColor = clrBackColor
        lstvwSetColor.BackColor = clrBackColorList

    End Sub

    Private Sub btnChooseColor_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles btnChooseColor.Click

        ' Select Case True takes the first checked radio button; with neither checked, the dialog
        ' keeps its previous colour.
        Select Case True
            Case rdoFormColor.Checked
                colorDialog.Color = panelForm.BackColor
            Case rdoList.Checked
                colorDialog.Color = lstvwSetColor.BackColor
        End Select

        If colorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' With neither radio button checked, the chosen colour is dropped.
            Select Case True
                Case rdoFormColor.Checked
                    panelForm.BackColor = colorDialog.Color
                Case rdoList.Checked
                    lstvwSetColor.BackColor = colorDialog.Color
            End Select
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnSave.Click

        Cursor.Current = Cursors.WaitCursor

        ' Nothing is stored until Save, so Cancel leaves both values untouched.
        clrBackColor = panelForm.BackColor
        clrBackColorList = lstvwSetColor.BackColor

        subSaveBackColors()
        subSetBackColor()

        modSyreTec.subGetAccountSummaryData()

        ' Reached only if the calls above return without throwing.
        Cursor.Current = Cursors.Default

        Me.Close()
        Me.Dispose()

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub panelForm_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles panelForm.Click
        rdoFormColor.Checked = True
    End Sub

    Private Sub lstvwSetColor_MouseClick(ByVal sender As System.Object, _
                                         ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstvwSetColor.MouseClick
        rdoList.Checked = True
    End Sub

End Class
