<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplitEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdSplitEntry = New System.Windows.Forms.DataGridView()
        Me.colSplitGUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSplitCategory = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colSplitDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSplitAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnDeleteAll = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSplitTotal = New System.Windows.Forms.Label()
        Me.lblTransTotal = New System.Windows.Forms.Label()
        Me.lblRemaining = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblAcctGUID = New System.Windows.Forms.Label()
        Me.lblTransactionGUID = New System.Windows.Forms.Label()
        Me.lblTransType = New System.Windows.Forms.Label()
        Me.hlpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.grdSplitEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdSplitEntry
        '
        Me.grdSplitEntry.AllowUserToResizeColumns = False
        Me.grdSplitEntry.AllowUserToResizeRows = False
        Me.grdSplitEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSplitEntry.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSplitGUID, Me.colSplitCategory, Me.colSplitDescription, Me.colSplitAmount})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSplitEntry.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdSplitEntry.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.hlpProvider.SetHelpKeyword(Me.grdSplitEntry, "480")
        Me.hlpProvider.SetHelpNavigator(Me.grdSplitEntry, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdSplitEntry.Location = New System.Drawing.Point(0, 0)
        Me.grdSplitEntry.MultiSelect = False
        Me.grdSplitEntry.Name = "grdSplitEntry"
        Me.grdSplitEntry.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.grdSplitEntry.RowHeadersVisible = False
        Me.grdSplitEntry.RowHeadersWidth = 25
        Me.grdSplitEntry.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSplitEntry.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdSplitEntry.RowTemplate.Height = 21
        Me.grdSplitEntry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.hlpProvider.SetShowHelp(Me.grdSplitEntry, True)
        Me.grdSplitEntry.Size = New System.Drawing.Size(482, 158)
        Me.grdSplitEntry.TabIndex = 0
        '
        'colSplitGUID
        '
        Me.colSplitGUID.HeaderText = "GUID"
        Me.colSplitGUID.Name = "colSplitGUID"
        Me.colSplitGUID.ReadOnly = True
        Me.colSplitGUID.Visible = False
        '
        'colSplitCategory
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.NullValue = "(Unspecified)"
        Me.colSplitCategory.DefaultCellStyle = DataGridViewCellStyle2
        Me.colSplitCategory.DisplayStyleForCurrentCellOnly = True
        Me.colSplitCategory.HeaderText = "Category"
        Me.colSplitCategory.Name = "colSplitCategory"
        Me.colSplitCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSplitCategory.Width = 150
        '
        'colSplitDescription
        '
        Me.colSplitDescription.HeaderText = "Description"
        Me.colSplitDescription.Name = "colSplitDescription"
        Me.colSplitDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSplitDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSplitDescription.Width = 200
        '
        'colSplitAmount
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = "0.00"
        Me.colSplitAmount.DefaultCellStyle = DataGridViewCellStyle3
        Me.colSplitAmount.HeaderText = "Amount"
        Me.colSplitAmount.Name = "colSplitAmount"
        Me.colSplitAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSplitAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnSave, "480")
        Me.hlpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnSave.Location = New System.Drawing.Point(488, 166)
        Me.btnSave.Name = "btnSave"
        Me.hlpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(67, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.hlpProvider.SetHelpKeyword(Me.btnCancel, "480")
        Me.hlpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCancel.Location = New System.Drawing.Point(488, 195)
        Me.btnCancel.Name = "btnCancel"
        Me.hlpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnDelete, "480")
        Me.hlpProvider.SetHelpNavigator(Me.btnDelete, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnDelete.Location = New System.Drawing.Point(488, 50)
        Me.btnDelete.Name = "btnDelete"
        Me.hlpProvider.SetShowHelp(Me.btnDelete, True)
        Me.btnDelete.Size = New System.Drawing.Size(67, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnDeleteAll, "480")
        Me.hlpProvider.SetHelpNavigator(Me.btnDeleteAll, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnDeleteAll.Location = New System.Drawing.Point(488, 79)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.hlpProvider.SetShowHelp(Me.btnDeleteAll, True)
        Me.btnDeleteAll.Size = New System.Drawing.Size(67, 23)
        Me.btnDeleteAll.TabIndex = 4
        Me.btnDeleteAll.Text = "Delete All"
        Me.btnDeleteAll.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(318, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Split Total:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(282, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Transaction Total:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(315, 195)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Remaining:"
        '
        'lblSplitTotal
        '
        Me.lblSplitTotal.Location = New System.Drawing.Point(381, 177)
        Me.lblSplitTotal.Name = "lblSplitTotal"
        Me.lblSplitTotal.Size = New System.Drawing.Size(68, 13)
        Me.lblSplitTotal.TabIndex = 8
        Me.lblSplitTotal.Text = "$0.00"
        Me.lblSplitTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTransTotal
        '
        Me.lblTransTotal.Location = New System.Drawing.Point(381, 161)
        Me.lblTransTotal.Name = "lblTransTotal"
        Me.lblTransTotal.Size = New System.Drawing.Size(68, 13)
        Me.lblTransTotal.TabIndex = 9
        Me.lblTransTotal.Text = "$0.00"
        Me.lblTransTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemaining
        '
        Me.lblRemaining.Location = New System.Drawing.Point(381, 195)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.Size = New System.Drawing.Size(68, 13)
        Me.lblRemaining.TabIndex = 10
        Me.lblRemaining.Text = "$0.00"
        Me.lblRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(562, 224)
        Me.ShapeContainer1.TabIndex = 11
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 379
        Me.LineShape1.X2 = 445
        Me.LineShape1.Y1 = 191
        Me.LineShape1.Y2 = 191
        '
        'lblAcctGUID
        '
        Me.lblAcctGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAcctGUID.Location = New System.Drawing.Point(13, 180)
        Me.lblAcctGUID.Name = "lblAcctGUID"
        Me.lblAcctGUID.Size = New System.Drawing.Size(40, 14)
        Me.lblAcctGUID.TabIndex = 12
        Me.lblAcctGUID.Visible = False
        '
        'lblTransactionGUID
        '
        Me.lblTransactionGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTransactionGUID.Location = New System.Drawing.Point(59, 180)
        Me.lblTransactionGUID.Name = "lblTransactionGUID"
        Me.lblTransactionGUID.Size = New System.Drawing.Size(40, 14)
        Me.lblTransactionGUID.TabIndex = 13
        Me.lblTransactionGUID.Visible = False
        '
        'lblTransType
        '
        Me.lblTransType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTransType.Location = New System.Drawing.Point(13, 199)
        Me.lblTransType.Name = "lblTransType"
        Me.lblTransType.Size = New System.Drawing.Size(40, 14)
        Me.lblTransType.TabIndex = 14
        Me.lblTransType.Visible = False
        '
        'frmSplitEntry
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(562, 224)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTransType)
        Me.Controls.Add(Me.lblTransactionGUID)
        Me.Controls.Add(Me.lblAcctGUID)
        Me.Controls.Add(Me.lblRemaining)
        Me.Controls.Add(Me.lblTransTotal)
        Me.Controls.Add(Me.lblSplitTotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnDeleteAll)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grdSplitEntry)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.hlpProvider.SetHelpKeyword(Me, "480")
        Me.hlpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplitEntry"
        Me.hlpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Split Transaction"
        CType(Me.grdSplitEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdSplitEntry As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSplitTotal As System.Windows.Forms.Label
    Friend WithEvents lblTransTotal As System.Windows.Forms.Label
    Friend WithEvents lblRemaining As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblAcctGUID As System.Windows.Forms.Label
    Friend WithEvents lblTransactionGUID As System.Windows.Forms.Label
    Friend WithEvents lblTransType As System.Windows.Forms.Label
    Friend WithEvents colSplitGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSplitCategory As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colSplitDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSplitAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents hlpProvider As System.Windows.Forms.HelpProvider
End Class
