<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaxes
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grdTaxItems = New System.Windows.Forms.DataGridView
        Me.colTaxCategory = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAccount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTaxTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTaxDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTaxDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTaxPayment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTaxDeposit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbTaxYear = New System.Windows.Forms.ComboBox
        Me.btnShowTaxItems = New System.Windows.Forms.Button
        Me.printdocTaxes = New System.Drawing.Printing.PrintDocument
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.grdTaxItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdTaxItems
        '
        Me.grdTaxItems.AllowUserToAddRows = False
        Me.grdTaxItems.AllowUserToDeleteRows = False
        Me.grdTaxItems.AllowUserToResizeRows = False
        Me.grdTaxItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdTaxItems.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTaxItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdTaxItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTaxItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTaxCategory, Me.colAccount, Me.colTaxTransaction, Me.colTaxDate, Me.colTaxDescription, Me.colTaxPayment, Me.colTaxDeposit})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdTaxItems.DefaultCellStyle = DataGridViewCellStyle1
        Me.HelpProvider1.SetHelpKeyword(Me.grdTaxItems, "300")
        Me.HelpProvider1.SetHelpNavigator(Me.grdTaxItems, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdTaxItems.Location = New System.Drawing.Point(2, 37)
        Me.grdTaxItems.MultiSelect = False
        Me.grdTaxItems.Name = "grdTaxItems"
        Me.grdTaxItems.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdTaxItems.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdTaxItems.RowHeadersVisible = False
        Me.grdTaxItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.grdTaxItems, True)
        Me.grdTaxItems.Size = New System.Drawing.Size(690, 331)
        Me.grdTaxItems.TabIndex = 8
        '
        'colTaxCategory
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colTaxCategory.DefaultCellStyle = DataGridViewCellStyle3
        Me.colTaxCategory.HeaderText = "Category"
        Me.colTaxCategory.Name = "colTaxCategory"
        Me.colTaxCategory.ReadOnly = True
        Me.colTaxCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colAccount
        '
        Me.colAccount.HeaderText = "Account"
        Me.colAccount.Name = "colAccount"
        Me.colAccount.ReadOnly = True
        Me.colAccount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAccount.Width = 150
        '
        'colTaxTransaction
        '
        Me.colTaxTransaction.HeaderText = "Transaction"
        Me.colTaxTransaction.Name = "colTaxTransaction"
        Me.colTaxTransaction.ReadOnly = True
        Me.colTaxTransaction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colTaxDate
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colTaxDate.DefaultCellStyle = DataGridViewCellStyle4
        Me.colTaxDate.HeaderText = "Date"
        Me.colTaxDate.Name = "colTaxDate"
        Me.colTaxDate.ReadOnly = True
        Me.colTaxDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTaxDate.Width = 75
        '
        'colTaxDescription
        '
        Me.colTaxDescription.HeaderText = "Description"
        Me.colTaxDescription.Name = "colTaxDescription"
        Me.colTaxDescription.ReadOnly = True
        Me.colTaxDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTaxDescription.Width = 200
        '
        'colTaxPayment
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "C2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colTaxPayment.DefaultCellStyle = DataGridViewCellStyle5
        Me.colTaxPayment.HeaderText = "Payment"
        Me.colTaxPayment.Name = "colTaxPayment"
        Me.colTaxPayment.ReadOnly = True
        Me.colTaxPayment.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colTaxDeposit
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colTaxDeposit.DefaultCellStyle = DataGridViewCellStyle6
        Me.colTaxDeposit.HeaderText = "Deposit"
        Me.colTaxDeposit.Name = "colTaxDeposit"
        Me.colTaxDeposit.ReadOnly = True
        Me.colTaxDeposit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Select Year:"
        '
        'cmbTaxYear
        '
        Me.cmbTaxYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxYear.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbTaxYear, "300")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbTaxYear, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbTaxYear.Location = New System.Drawing.Point(88, 8)
        Me.cmbTaxYear.Name = "cmbTaxYear"
        Me.HelpProvider1.SetShowHelp(Me.cmbTaxYear, True)
        Me.cmbTaxYear.Size = New System.Drawing.Size(99, 21)
        Me.cmbTaxYear.TabIndex = 4
        '
        'btnShowTaxItems
        '
        Me.btnShowTaxItems.BackColor = System.Drawing.Color.Transparent
        Me.btnShowTaxItems.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnShowTaxItems, "300")
        Me.HelpProvider1.SetHelpNavigator(Me.btnShowTaxItems, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnShowTaxItems.Location = New System.Drawing.Point(206, 7)
        Me.btnShowTaxItems.Name = "btnShowTaxItems"
        Me.HelpProvider1.SetShowHelp(Me.btnShowTaxItems, True)
        Me.btnShowTaxItems.Size = New System.Drawing.Size(93, 24)
        Me.btnShowTaxItems.TabIndex = 5
        Me.btnShowTaxItems.Text = "Show Tax Items"
        Me.btnShowTaxItems.UseVisualStyleBackColor = False
        '
        'printdocTaxes
        '
        '
        'HelpProvider1
        '
        '
        'frmTaxes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 370)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdTaxItems)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbTaxYear)
        Me.Controls.Add(Me.btnShowTaxItems)
        Me.HelpProvider1.SetHelpKeyword(Me, "300")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MinimizeBox = False
        Me.Name = "frmTaxes"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Taxes"
        CType(Me.grdTaxItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdTaxItems As System.Windows.Forms.DataGridView
    Friend WithEvents colTaxCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAccount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxPayment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTaxDeposit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbTaxYear As System.Windows.Forms.ComboBox
    Friend WithEvents btnShowTaxItems As System.Windows.Forms.Button
    Friend WithEvents printdocTaxes As System.Drawing.Printing.PrintDocument
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
