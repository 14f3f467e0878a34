<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpending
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpboxBudget = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblBudgetDifference = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblBudgetDepositTotals = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblBudgetPaymentTotals = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rdoBudgetCategory = New System.Windows.Forms.RadioButton()
        Me.rdoBudgetDescription = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.datepickBudgetEndDate = New System.Windows.Forms.DateTimePicker()
        Me.datepickBudgetStartDate = New System.Windows.Forms.DateTimePicker()
        Me.btnGetSpendingInfo = New System.Windows.Forms.Button()
        Me.splitcontainerSpending = New System.Windows.Forms.SplitContainer()
        Me.lblSpendingPayments = New System.Windows.Forms.Label()
        Me.grdSpendingPayments = New System.Windows.Forms.DataGridView()
        Me.colPaymentDescription = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.colPaymentAverage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPaymentTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPaymentNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPaymentPercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblSpendingDeposits = New System.Windows.Forms.Label()
        Me.grdSpendingDeposits = New System.Windows.Forms.DataGridView()
        Me.colDepositDescription = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.colDepositAverage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDepositTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDepositNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDepositPercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpboxBudget.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.splitcontainerSpending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitcontainerSpending.Panel1.SuspendLayout()
        Me.splitcontainerSpending.Panel2.SuspendLayout()
        Me.splitcontainerSpending.SuspendLayout()
        CType(Me.grdSpendingPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSpendingDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpboxBudget
        '
        Me.grpboxBudget.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpboxBudget.Controls.Add(Me.GroupBox1)
        Me.grpboxBudget.Controls.Add(Me.rdoBudgetCategory)
        Me.grpboxBudget.Controls.Add(Me.rdoBudgetDescription)
        Me.grpboxBudget.Controls.Add(Me.Label8)
        Me.grpboxBudget.Controls.Add(Me.Label7)
        Me.grpboxBudget.Controls.Add(Me.datepickBudgetEndDate)
        Me.grpboxBudget.Controls.Add(Me.datepickBudgetStartDate)
        Me.grpboxBudget.Controls.Add(Me.btnGetSpendingInfo)
        Me.grpboxBudget.Location = New System.Drawing.Point(12, 12)
        Me.grpboxBudget.Name = "grpboxBudget"
        Me.grpboxBudget.Size = New System.Drawing.Size(695, 84)
        Me.grpboxBudget.TabIndex = 14
        Me.grpboxBudget.TabStop = False
        Me.grpboxBudget.Text = "Select Spending options"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblBudgetDifference)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lblBudgetDepositTotals)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lblBudgetPaymentTotals)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(433, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 72)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Spending Totals"
        '
        'lblBudgetDifference
        '
        Me.lblBudgetDifference.Location = New System.Drawing.Point(71, 54)
        Me.lblBudgetDifference.Name = "lblBudgetDifference"
        Me.lblBudgetDifference.Size = New System.Drawing.Size(67, 13)
        Me.lblBudgetDifference.TabIndex = 27
        Me.lblBudgetDifference.Text = "$0.00"
        Me.lblBudgetDifference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 13)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Difference:"
        '
        'lblBudgetDepositTotals
        '
        Me.lblBudgetDepositTotals.Location = New System.Drawing.Point(71, 17)
        Me.lblBudgetDepositTotals.Name = "lblBudgetDepositTotals"
        Me.lblBudgetDepositTotals.Size = New System.Drawing.Size(67, 13)
        Me.lblBudgetDepositTotals.TabIndex = 25
        Me.lblBudgetDepositTotals.Text = "$0.00"
        Me.lblBudgetDepositTotals.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Deposits:"
        '
        'lblBudgetPaymentTotals
        '
        Me.lblBudgetPaymentTotals.Location = New System.Drawing.Point(71, 35)
        Me.lblBudgetPaymentTotals.Name = "lblBudgetPaymentTotals"
        Me.lblBudgetPaymentTotals.Size = New System.Drawing.Size(67, 13)
        Me.lblBudgetPaymentTotals.TabIndex = 24
        Me.lblBudgetPaymentTotals.Text = "$0.00"
        Me.lblBudgetPaymentTotals.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Payments:"
        '
        'rdoBudgetCategory
        '
        Me.rdoBudgetCategory.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.rdoBudgetCategory, "450")
        Me.HelpProvider1.SetHelpNavigator(Me.rdoBudgetCategory, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoBudgetCategory.Location = New System.Drawing.Point(19, 44)
        Me.rdoBudgetCategory.Name = "rdoBudgetCategory"
        Me.HelpProvider1.SetShowHelp(Me.rdoBudgetCategory, True)
        Me.rdoBudgetCategory.Size = New System.Drawing.Size(82, 17)
        Me.rdoBudgetCategory.TabIndex = 1
        Me.rdoBudgetCategory.Text = "By Category"
        Me.rdoBudgetCategory.UseVisualStyleBackColor = True
        '
        'rdoBudgetDescription
        '
        Me.rdoBudgetDescription.AutoSize = True
        Me.rdoBudgetDescription.Checked = True
        Me.HelpProvider1.SetHelpKeyword(Me.rdoBudgetDescription, "450")
        Me.HelpProvider1.SetHelpNavigator(Me.rdoBudgetDescription, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoBudgetDescription.Location = New System.Drawing.Point(19, 22)
        Me.rdoBudgetDescription.Name = "rdoBudgetDescription"
        Me.HelpProvider1.SetShowHelp(Me.rdoBudgetDescription, True)
        Me.rdoBudgetDescription.Size = New System.Drawing.Size(93, 17)
        Me.rdoBudgetDescription.TabIndex = 0
        Me.rdoBudgetDescription.TabStop = True
        Me.rdoBudgetDescription.Text = "By Description"
        Me.rdoBudgetDescription.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(152, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 19)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "End Date:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(152, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 19)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Start Date:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datepickBudgetEndDate
        '
        Me.datepickBudgetEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.HelpProvider1.SetHelpKeyword(Me.datepickBudgetEndDate, "450")
        Me.HelpProvider1.SetHelpNavigator(Me.datepickBudgetEndDate, System.Windows.Forms.HelpNavigator.TopicId)
        Me.datepickBudgetEndDate.Location = New System.Drawing.Point(219, 44)
        Me.datepickBudgetEndDate.Name = "datepickBudgetEndDate"
        Me.HelpProvider1.SetShowHelp(Me.datepickBudgetEndDate, True)
        Me.datepickBudgetEndDate.Size = New System.Drawing.Size(101, 20)
        Me.datepickBudgetEndDate.TabIndex = 3
        '
        'datepickBudgetStartDate
        '
        Me.datepickBudgetStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.HelpProvider1.SetHelpKeyword(Me.datepickBudgetStartDate, "450")
        Me.HelpProvider1.SetHelpNavigator(Me.datepickBudgetStartDate, System.Windows.Forms.HelpNavigator.TopicId)
        Me.datepickBudgetStartDate.Location = New System.Drawing.Point(219, 18)
        Me.datepickBudgetStartDate.Name = "datepickBudgetStartDate"
        Me.HelpProvider1.SetShowHelp(Me.datepickBudgetStartDate, True)
        Me.datepickBudgetStartDate.Size = New System.Drawing.Size(101, 20)
        Me.datepickBudgetStartDate.TabIndex = 2
        '
        'btnGetSpendingInfo
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnGetSpendingInfo, "450")
        Me.HelpProvider1.SetHelpNavigator(Me.btnGetSpendingInfo, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnGetSpendingInfo.Location = New System.Drawing.Point(332, 30)
        Me.btnGetSpendingInfo.Name = "btnGetSpendingInfo"
        Me.HelpProvider1.SetShowHelp(Me.btnGetSpendingInfo, True)
        Me.btnGetSpendingInfo.Size = New System.Drawing.Size(75, 23)
        Me.btnGetSpendingInfo.TabIndex = 4
        Me.btnGetSpendingInfo.Text = "Spending"
        Me.btnGetSpendingInfo.UseVisualStyleBackColor = True
        '
        'splitcontainerSpending
        '
        Me.splitcontainerSpending.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitcontainerSpending.Location = New System.Drawing.Point(3, 102)
        Me.splitcontainerSpending.Name = "splitcontainerSpending"
        '
        'splitcontainerSpending.Panel1
        '
        Me.splitcontainerSpending.Panel1.Controls.Add(Me.lblSpendingPayments)
        Me.splitcontainerSpending.Panel1.Controls.Add(Me.grdSpendingPayments)
        '
        'splitcontainerSpending.Panel2
        '
        Me.splitcontainerSpending.Panel2.Controls.Add(Me.lblSpendingDeposits)
        Me.splitcontainerSpending.Panel2.Controls.Add(Me.grdSpendingDeposits)
        Me.splitcontainerSpending.Size = New System.Drawing.Size(714, 385)
        Me.splitcontainerSpending.SplitterDistance = 355
        Me.splitcontainerSpending.TabIndex = 20
        '
        'lblSpendingPayments
        '
        Me.lblSpendingPayments.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSpendingPayments.Location = New System.Drawing.Point(0, 0)
        Me.lblSpendingPayments.Name = "lblSpendingPayments"
        Me.lblSpendingPayments.Size = New System.Drawing.Size(355, 13)
        Me.lblSpendingPayments.TabIndex = 18
        Me.lblSpendingPayments.Text = "Payments"
        Me.lblSpendingPayments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdSpendingPayments
        '
        Me.grdSpendingPayments.AllowUserToAddRows = False
        Me.grdSpendingPayments.AllowUserToDeleteRows = False
        Me.grdSpendingPayments.AllowUserToResizeRows = False
        Me.grdSpendingPayments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSpendingPayments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSpendingPayments.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSpendingPayments.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdSpendingPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSpendingPayments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPaymentDescription, Me.colPaymentAverage, Me.colPaymentTotal, Me.colPaymentNumber, Me.colPaymentPercent})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSpendingPayments.DefaultCellStyle = DataGridViewCellStyle10
        Me.HelpProvider1.SetHelpKeyword(Me.grdSpendingPayments, "450")
        Me.HelpProvider1.SetHelpNavigator(Me.grdSpendingPayments, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdSpendingPayments.Location = New System.Drawing.Point(0, 22)
        Me.grdSpendingPayments.MultiSelect = False
        Me.grdSpendingPayments.Name = "grdSpendingPayments"
        Me.grdSpendingPayments.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSpendingPayments.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdSpendingPayments.RowHeadersVisible = False
        Me.grdSpendingPayments.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdSpendingPayments.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSpendingPayments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.grdSpendingPayments, True)
        Me.grdSpendingPayments.Size = New System.Drawing.Size(355, 358)
        Me.grdSpendingPayments.TabIndex = 0
        '
        'colPaymentDescription
        '
        Me.colPaymentDescription.ActiveLinkColor = System.Drawing.Color.Blue
        Me.colPaymentDescription.HeaderText = "Description"
        Me.colPaymentDescription.LinkColor = System.Drawing.Color.Blue
        Me.colPaymentDescription.Name = "colPaymentDescription"
        Me.colPaymentDescription.ReadOnly = True
        Me.colPaymentDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colPaymentDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colPaymentDescription.TrackVisitedState = False
        Me.colPaymentDescription.VisitedLinkColor = System.Drawing.Color.Blue
        Me.colPaymentDescription.Width = 150
        '
        'colPaymentAverage
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPaymentAverage.DefaultCellStyle = DataGridViewCellStyle17
        Me.colPaymentAverage.HeaderText = "Average"
        Me.colPaymentAverage.Name = "colPaymentAverage"
        Me.colPaymentAverage.ReadOnly = True
        Me.colPaymentAverage.Width = 80
        '
        'colPaymentTotal
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPaymentTotal.DefaultCellStyle = DataGridViewCellStyle6
        Me.colPaymentTotal.FillWeight = 5.0!
        Me.colPaymentTotal.HeaderText = "Total"
        Me.colPaymentTotal.Name = "colPaymentTotal"
        Me.colPaymentTotal.ReadOnly = True
        Me.colPaymentTotal.Width = 80
        '
        'colPaymentNumber
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPaymentNumber.DefaultCellStyle = DataGridViewCellStyle7
        Me.colPaymentNumber.FillWeight = 5.0!
        Me.colPaymentNumber.HeaderText = "Num"
        Me.colPaymentNumber.Name = "colPaymentNumber"
        Me.colPaymentNumber.ReadOnly = True
        Me.colPaymentNumber.Width = 50
        '
        'colPaymentPercent
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colPaymentPercent.DefaultCellStyle = DataGridViewCellStyle8
        Me.colPaymentPercent.FillWeight = 5.0!
        Me.colPaymentPercent.HeaderText = "%"
        Me.colPaymentPercent.Name = "colPaymentPercent"
        Me.colPaymentPercent.ReadOnly = True
        Me.colPaymentPercent.Width = 35
        '
        'lblSpendingDeposits
        '
        Me.lblSpendingDeposits.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSpendingDeposits.Location = New System.Drawing.Point(0, 0)
        Me.lblSpendingDeposits.Name = "lblSpendingDeposits"
        Me.lblSpendingDeposits.Size = New System.Drawing.Size(355, 13)
        Me.lblSpendingDeposits.TabIndex = 19
        Me.lblSpendingDeposits.Text = "Deposits"
        Me.lblSpendingDeposits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdSpendingDeposits
        '
        Me.grdSpendingDeposits.AllowUserToAddRows = False
        Me.grdSpendingDeposits.AllowUserToDeleteRows = False
        Me.grdSpendingDeposits.AllowUserToResizeRows = False
        Me.grdSpendingDeposits.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSpendingDeposits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSpendingDeposits.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSpendingDeposits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdSpendingDeposits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSpendingDeposits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDepositDescription, Me.colDepositAverage, Me.colDepositTotal, Me.colDepositNumber, Me.colDepositPercent})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSpendingDeposits.DefaultCellStyle = DataGridViewCellStyle15
        Me.HelpProvider1.SetHelpKeyword(Me.grdSpendingDeposits, "450")
        Me.HelpProvider1.SetHelpNavigator(Me.grdSpendingDeposits, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdSpendingDeposits.Location = New System.Drawing.Point(0, 22)
        Me.grdSpendingDeposits.MultiSelect = False
        Me.grdSpendingDeposits.Name = "grdSpendingDeposits"
        Me.grdSpendingDeposits.ReadOnly = True
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSpendingDeposits.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdSpendingDeposits.RowHeadersVisible = False
        Me.grdSpendingDeposits.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdSpendingDeposits.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSpendingDeposits.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.grdSpendingDeposits, True)
        Me.grdSpendingDeposits.Size = New System.Drawing.Size(352, 358)
        Me.grdSpendingDeposits.TabIndex = 0
        '
        'colDepositDescription
        '
        Me.colDepositDescription.ActiveLinkColor = System.Drawing.Color.Blue
        Me.colDepositDescription.HeaderText = "Description"
        Me.colDepositDescription.LinkColor = System.Drawing.Color.Blue
        Me.colDepositDescription.Name = "colDepositDescription"
        Me.colDepositDescription.ReadOnly = True
        Me.colDepositDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDepositDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colDepositDescription.TrackVisitedState = False
        Me.colDepositDescription.VisitedLinkColor = System.Drawing.Color.Blue
        Me.colDepositDescription.Width = 150
        '
        'colDepositAverage
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDepositAverage.DefaultCellStyle = DataGridViewCellStyle14
        Me.colDepositAverage.HeaderText = "Average"
        Me.colDepositAverage.Name = "colDepositAverage"
        Me.colDepositAverage.ReadOnly = True
        Me.colDepositAverage.Width = 80
        '
        'colDepositTotal
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDepositTotal.DefaultCellStyle = DataGridViewCellStyle9
        Me.colDepositTotal.FillWeight = 5.0!
        Me.colDepositTotal.HeaderText = "Total"
        Me.colDepositTotal.Name = "colDepositTotal"
        Me.colDepositTotal.ReadOnly = True
        Me.colDepositTotal.Width = 80
        '
        'colDepositNumber
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colDepositNumber.DefaultCellStyle = DataGridViewCellStyle3
        Me.colDepositNumber.FillWeight = 5.0!
        Me.colDepositNumber.HeaderText = "Num"
        Me.colDepositNumber.Name = "colDepositNumber"
        Me.colDepositNumber.ReadOnly = True
        Me.colDepositNumber.Width = 50
        '
        'colDepositPercent
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colDepositPercent.DefaultCellStyle = DataGridViewCellStyle5
        Me.colDepositPercent.FillWeight = 5.0!
        Me.colDepositPercent.HeaderText = "%"
        Me.colDepositPercent.Name = "colDepositPercent"
        Me.colDepositPercent.ReadOnly = True
        Me.colDepositPercent.Width = 35
        '
        'frmSpending
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 489)
        Me.ControlBox = False
        Me.Controls.Add(Me.splitcontainerSpending)
        Me.Controls.Add(Me.grpboxBudget)
        Me.HelpProvider1.SetHelpKeyword(Me, "450")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MinimizeBox = False
        Me.Name = "frmSpending"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Spending"
        Me.grpboxBudget.ResumeLayout(False)
        Me.grpboxBudget.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.splitcontainerSpending.Panel1.ResumeLayout(False)
        Me.splitcontainerSpending.Panel2.ResumeLayout(False)
        CType(Me.splitcontainerSpending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitcontainerSpending.ResumeLayout(False)
        CType(Me.grdSpendingPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSpendingDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpboxBudget As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBudgetDifference As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblBudgetDepositTotals As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblBudgetPaymentTotals As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents rdoBudgetCategory As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBudgetDescription As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents datepickBudgetEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents datepickBudgetStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnGetSpendingInfo As System.Windows.Forms.Button
    Friend WithEvents splitcontainerSpending As System.Windows.Forms.SplitContainer
    Friend WithEvents lblSpendingPayments As System.Windows.Forms.Label
    Friend WithEvents grdSpendingPayments As System.Windows.Forms.DataGridView
    Friend WithEvents colPaymentDescription As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colPaymentAverage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPaymentTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPaymentNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPaymentPercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSpendingDeposits As System.Windows.Forms.Label
    Friend WithEvents grdSpendingDeposits As System.Windows.Forms.DataGridView
    Friend WithEvents colDepositDescription As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colDepositAverage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDepositTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDepositNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDepositPercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
