<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBudgetDetail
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grdBudgetDetail = New System.Windows.Forms.DataGridView
        Me.colAccount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReconciled = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colVoid = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colTaxItem = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.btnBudgetDetailClose = New System.Windows.Forms.Button
        Me.lblSplitTransaction = New System.Windows.Forms.Label
        Me.hlpProvider = New System.Windows.Forms.HelpProvider
        CType(Me.grdBudgetDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdBudgetDetail
        '
        Me.grdBudgetDetail.AllowUserToAddRows = False
        Me.grdBudgetDetail.AllowUserToDeleteRows = False
        Me.grdBudgetDetail.AllowUserToResizeRows = False
        Me.grdBudgetDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBudgetDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBudgetDetail.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAccount, Me.colTransaction, Me.colDate, Me.colCategory, Me.colDescription, Me.colAmount, Me.colReconciled, Me.colVoid, Me.colTaxItem})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBudgetDetail.DefaultCellStyle = DataGridViewCellStyle1
        Me.hlpProvider.SetHelpNavigator(Me.grdBudgetDetail, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdBudgetDetail.Location = New System.Drawing.Point(0, 0)
        Me.grdBudgetDetail.Name = "grdBudgetDetail"
        Me.grdBudgetDetail.ReadOnly = True
        Me.grdBudgetDetail.RowHeadersVisible = False
        Me.grdBudgetDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.hlpProvider.SetShowHelp(Me.grdBudgetDetail, True)
        Me.grdBudgetDetail.Size = New System.Drawing.Size(715, 188)
        Me.grdBudgetDetail.TabIndex = 1
        '
        'colAccount
        '
        Me.colAccount.HeaderText = "Account"
        Me.colAccount.Name = "colAccount"
        Me.colAccount.ReadOnly = True
        '
        'colTransaction
        '
        Me.colTransaction.HeaderText = "Transaction"
        Me.colTransaction.Name = "colTransaction"
        Me.colTransaction.ReadOnly = True
        Me.colTransaction.Width = 75
        '
        'colDate
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle2
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.Width = 75
        '
        'colCategory
        '
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        '
        'colDescription
        '
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDescription.Width = 200
        '
        'colAmount
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colAmount.DefaultCellStyle = DataGridViewCellStyle3
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.ReadOnly = True
        Me.colAmount.Width = 75
        '
        'colReconciled
        '
        Me.colReconciled.HeaderText = "R"
        Me.colReconciled.Name = "colReconciled"
        Me.colReconciled.ReadOnly = True
        Me.colReconciled.ToolTipText = "Reconciled"
        Me.colReconciled.Width = 25
        '
        'colVoid
        '
        Me.colVoid.HeaderText = "V"
        Me.colVoid.Name = "colVoid"
        Me.colVoid.ReadOnly = True
        Me.colVoid.ToolTipText = "Void"
        Me.colVoid.Width = 25
        '
        'colTaxItem
        '
        Me.colTaxItem.HeaderText = "T"
        Me.colTaxItem.Name = "colTaxItem"
        Me.colTaxItem.ReadOnly = True
        Me.colTaxItem.ToolTipText = "Tax Item"
        Me.colTaxItem.Width = 25
        '
        'btnBudgetDetailClose
        '
        Me.btnBudgetDetailClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBudgetDetailClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.hlpProvider.SetHelpNavigator(Me.btnBudgetDetailClose, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnBudgetDetailClose.Location = New System.Drawing.Point(628, 196)
        Me.btnBudgetDetailClose.Name = "btnBudgetDetailClose"
        Me.hlpProvider.SetShowHelp(Me.btnBudgetDetailClose, True)
        Me.btnBudgetDetailClose.Size = New System.Drawing.Size(75, 23)
        Me.btnBudgetDetailClose.TabIndex = 2
        Me.btnBudgetDetailClose.Text = "&Close"
        Me.btnBudgetDetailClose.UseVisualStyleBackColor = True
        '
        'lblSplitTransaction
        '
        Me.lblSplitTransaction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSplitTransaction.AutoSize = True
        Me.lblSplitTransaction.Location = New System.Drawing.Point(12, 200)
        Me.lblSplitTransaction.Name = "lblSplitTransaction"
        Me.lblSplitTransaction.Size = New System.Drawing.Size(93, 13)
        Me.lblSplitTransaction.TabIndex = 3
        Me.lblSplitTransaction.Text = "* Split Transaction"
        '
        'hlpProvider
        '
        Me.hlpProvider.HelpNamespace = ""
        '
        'frmBudgetDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnBudgetDetailClose
        Me.ClientSize = New System.Drawing.Size(715, 222)
        Me.Controls.Add(Me.lblSplitTransaction)
        Me.Controls.Add(Me.btnBudgetDetailClose)
        Me.Controls.Add(Me.grdBudgetDetail)
        Me.hlpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MinimumSize = New System.Drawing.Size(654, 250)
        Me.Name = "frmBudgetDetail"
        Me.hlpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Budget Detail"
        CType(Me.grdBudgetDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdBudgetDetail As System.Windows.Forms.DataGridView
    Friend WithEvents btnBudgetDetailClose As System.Windows.Forms.Button
    Friend WithEvents lblSplitTransaction As System.Windows.Forms.Label
    Friend WithEvents colAccount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReconciled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colVoid As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colTaxItem As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents hlpProvider As System.Windows.Forms.HelpProvider
End Class
