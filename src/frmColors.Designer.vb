<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColors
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdColorSet = New System.Windows.Forms.DataGridView()
        Me.colTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReconciled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColorDialogColumn = New System.Windows.Forms.ColorDialog()
        Me.rdoUnreconciled = New System.Windows.Forms.RadioButton()
        Me.rdoReconciled = New System.Windows.Forms.RadioButton()
        Me.rdoPending = New System.Windows.Forms.RadioButton()
        Me.rdoAutoPending = New System.Windows.Forms.RadioButton()
        Me.btnChooseColor = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.hlpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.grdColorSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdColorSet
        '
        Me.grdColorSet.AllowUserToAddRows = False
        Me.grdColorSet.AllowUserToDeleteRows = False
        Me.grdColorSet.AllowUserToResizeColumns = False
        Me.grdColorSet.AllowUserToResizeRows = False
        Me.grdColorSet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdColorSet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdColorSet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTransaction, Me.colDate, Me.colCategory, Me.colDescription, Me.colAmount, Me.colReconciled})
        Me.hlpProvider.SetHelpKeyword(Me.grdColorSet, "240")
        Me.hlpProvider.SetHelpNavigator(Me.grdColorSet, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdColorSet.Location = New System.Drawing.Point(2, 3)
        Me.grdColorSet.MultiSelect = False
        Me.grdColorSet.Name = "grdColorSet"
        Me.grdColorSet.ReadOnly = True
        Me.grdColorSet.RowHeadersVisible = False
        Me.hlpProvider.SetShowHelp(Me.grdColorSet, True)
        Me.grdColorSet.Size = New System.Drawing.Size(448, 152)
        Me.grdColorSet.TabIndex = 7
        Me.grdColorSet.TabStop = False
        '
        'colTransaction
        '
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.colTransaction.DefaultCellStyle = DataGridViewCellStyle1
        Me.colTransaction.HeaderText = "Transaction"
        Me.colTransaction.Name = "colTransaction"
        Me.colTransaction.ReadOnly = True
        Me.colTransaction.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colTransaction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTransaction.Width = 75
        '
        'colDate
        '
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle2
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDate.Width = 75
        '
        'colCategory
        '
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.colCategory.DefaultCellStyle = DataGridViewCellStyle3
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        Me.colCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDescription
        '
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.colDescription.DefaultCellStyle = DataGridViewCellStyle4
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colAmount
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Format = "C2"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle5
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.ReadOnly = True
        Me.colAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAmount.Width = 75
        '
        'colReconciled
        '
        Me.colReconciled.HeaderText = "√"
        Me.colReconciled.Name = "colReconciled"
        Me.colReconciled.ReadOnly = True
        Me.colReconciled.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colReconciled.ToolTipText = "Reconciled"
        Me.colReconciled.Width = 20
        '
        'ColorDialogColumn
        '
        Me.ColorDialogColumn.AnyColor = True
        Me.ColorDialogColumn.FullOpen = True
        '
        'rdoUnreconciled
        '
        Me.rdoUnreconciled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoUnreconciled.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.rdoUnreconciled, "240")
        Me.hlpProvider.SetHelpNavigator(Me.rdoUnreconciled, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoUnreconciled.Location = New System.Drawing.Point(456, 52)
        Me.rdoUnreconciled.Name = "rdoUnreconciled"
        Me.hlpProvider.SetShowHelp(Me.rdoUnreconciled, True)
        Me.rdoUnreconciled.Size = New System.Drawing.Size(88, 17)
        Me.rdoUnreconciled.TabIndex = 1
        Me.rdoUnreconciled.Text = "Unreconciled"
        Me.rdoUnreconciled.UseVisualStyleBackColor = True
        '
        'rdoReconciled
        '
        Me.rdoReconciled.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoReconciled.AutoSize = True
        Me.rdoReconciled.Checked = True
        Me.hlpProvider.SetHelpKeyword(Me.rdoReconciled, "240")
        Me.hlpProvider.SetHelpNavigator(Me.rdoReconciled, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoReconciled.Location = New System.Drawing.Point(456, 29)
        Me.rdoReconciled.Name = "rdoReconciled"
        Me.hlpProvider.SetShowHelp(Me.rdoReconciled, True)
        Me.rdoReconciled.Size = New System.Drawing.Size(79, 17)
        Me.rdoReconciled.TabIndex = 0
        Me.rdoReconciled.TabStop = True
        Me.rdoReconciled.Text = "Reconciled"
        Me.rdoReconciled.UseVisualStyleBackColor = True
        '
        'rdoPending
        '
        Me.rdoPending.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoPending.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.rdoPending, "240")
        Me.hlpProvider.SetHelpNavigator(Me.rdoPending, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoPending.Location = New System.Drawing.Point(456, 75)
        Me.rdoPending.Name = "rdoPending"
        Me.hlpProvider.SetShowHelp(Me.rdoPending, True)
        Me.rdoPending.Size = New System.Drawing.Size(64, 17)
        Me.rdoPending.TabIndex = 2
        Me.rdoPending.Text = "Pending"
        Me.rdoPending.UseVisualStyleBackColor = True
        '
        'rdoAutoPending
        '
        Me.rdoAutoPending.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoAutoPending.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.rdoAutoPending, "240")
        Me.hlpProvider.SetHelpNavigator(Me.rdoAutoPending, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoAutoPending.Location = New System.Drawing.Point(456, 98)
        Me.rdoAutoPending.Name = "rdoAutoPending"
        Me.hlpProvider.SetShowHelp(Me.rdoAutoPending, True)
        Me.rdoAutoPending.Size = New System.Drawing.Size(89, 17)
        Me.rdoAutoPending.TabIndex = 3
        Me.rdoAutoPending.Text = "Auto Pending"
        Me.rdoAutoPending.UseVisualStyleBackColor = True
        '
        'btnChooseColor
        '
        Me.btnChooseColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnChooseColor, "240")
        Me.hlpProvider.SetHelpNavigator(Me.btnChooseColor, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnChooseColor.Location = New System.Drawing.Point(456, 121)
        Me.btnChooseColor.Name = "btnChooseColor"
        Me.hlpProvider.SetShowHelp(Me.btnChooseColor, True)
        Me.btnChooseColor.Size = New System.Drawing.Size(93, 23)
        Me.btnChooseColor.TabIndex = 4
        Me.btnChooseColor.Text = "Choose Color"
        Me.btnChooseColor.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnCancel, "240")
        Me.hlpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCancel.Location = New System.Drawing.Point(456, 161)
        Me.btnCancel.Name = "btnCancel"
        Me.hlpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(93, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnSave, "240")
        Me.hlpProvider.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnSave.Location = New System.Drawing.Point(347, 161)
        Me.btnSave.Name = "btnSave"
        Me.hlpProvider.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmColors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(555, 192)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnChooseColor)
        Me.Controls.Add(Me.rdoAutoPending)
        Me.Controls.Add(Me.rdoPending)
        Me.Controls.Add(Me.rdoReconciled)
        Me.Controls.Add(Me.rdoUnreconciled)
        Me.Controls.Add(Me.grdColorSet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.hlpProvider.SetHelpKeyword(Me, "240")
        Me.hlpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Name = "frmColors"
        Me.hlpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Column Colors"
        CType(Me.grdColorSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdColorSet As System.Windows.Forms.DataGridView
    Friend WithEvents ColorDialogColumn As System.Windows.Forms.ColorDialog
    Friend WithEvents rdoUnreconciled As System.Windows.Forms.RadioButton
    Friend WithEvents rdoReconciled As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPending As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAutoPending As System.Windows.Forms.RadioButton
    Friend WithEvents btnChooseColor As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents colTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReconciled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents hlpProvider As System.Windows.Forms.HelpProvider
End Class
