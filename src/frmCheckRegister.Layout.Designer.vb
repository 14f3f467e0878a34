Partial Class frmCheckRegister

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle52 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle53 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlAccountRegister = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lnklblURL = New System.Windows.Forms.LinkLabel()
        Me.btnDeleteAll = New System.Windows.Forms.Button()
        Me.btnUpdateRegisterView = New System.Windows.Forms.Button()
        Me.tabctrlTransactions = New System.Windows.Forms.TabControl()
        Me.tabPayment = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbPaymentRecurring = New System.Windows.Forms.ComboBox()
        Me.lblPaymentSplitTransaction = New System.Windows.Forms.Label()
        Me.lnklblPaymentSplitEntry = New System.Windows.Forms.LinkLabel()
        Me.lblPaymentOriginalAmount = New System.Windows.Forms.Label()
        Me.btnPaymentNew = New System.Windows.Forms.Button()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.txtPaymentNotes = New System.Windows.Forms.TextBox()
        Me.chkPaymentTaxItem = New System.Windows.Forms.CheckBox()
        Me.chkPaymentReconciled = New System.Windows.Forms.CheckBox()
        Me.chkPaymentVoid = New System.Windows.Forms.CheckBox()
        Me.btnPaymentDelete = New System.Windows.Forms.Button()
        Me.lblPaymentGUID = New System.Windows.Forms.Label()
        Me.btnPaymentAddUpdate = New System.Windows.Forms.Button()
        Me.txtCheckNumber = New System.Windows.Forms.TextBox()
        Me.lblCheckNumber = New System.Windows.Forms.Label()
        Me.lblPaymentType = New System.Windows.Forms.Label()
        Me.cmbPaymentType = New System.Windows.Forms.ComboBox()
        Me.cmbPaymentDescription = New System.Windows.Forms.ComboBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.cmbPaymentCategory = New System.Windows.Forms.ComboBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtPaymentAmount = New System.Windows.Forms.TextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.datepickPayment = New System.Windows.Forms.DateTimePicker()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lbltabPayment = New System.Windows.Forms.Label()
        Me.tabDeposit = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbDepositRecurring = New System.Windows.Forms.ComboBox()
        Me.lblDepositSplitTransaction = New System.Windows.Forms.Label()
        Me.lnklblDepositSplitTransaction = New System.Windows.Forms.LinkLabel()
        Me.lblDepositOriginalAmount = New System.Windows.Forms.Label()
        Me.chkDepositTaxItem = New System.Windows.Forms.CheckBox()
        Me.chkDepositReconciled = New System.Windows.Forms.CheckBox()
        Me.btnDepositNew = New System.Windows.Forms.Button()
        Me.lblDepositNotes = New System.Windows.Forms.Label()
        Me.txtDepositNotes = New System.Windows.Forms.TextBox()
        Me.lblDepositGUID = New System.Windows.Forms.Label()
        Me.lblDepositType = New System.Windows.Forms.Label()
        Me.cmbDepositType = New System.Windows.Forms.ComboBox()
        Me.cmbDepositDescription = New System.Windows.Forms.ComboBox()
        Me.lblDepositCategory = New System.Windows.Forms.Label()
        Me.cmbDepositCategory = New System.Windows.Forms.ComboBox()
        Me.lblDepositAmount = New System.Windows.Forms.Label()
        Me.txtDepositAmount = New System.Windows.Forms.TextBox()
        Me.lblDepositDate = New System.Windows.Forms.Label()
        Me.datepickDeposit = New System.Windows.Forms.DateTimePicker()
        Me.lblDepositDescription = New System.Windows.Forms.Label()
        Me.btnDepositDelete = New System.Windows.Forms.Button()
        Me.btnDepositAddUpdate = New System.Windows.Forms.Button()
        Me.lbltabDeposit = New System.Windows.Forms.Label()
        Me.tabTransfer = New System.Windows.Forms.TabPage()
        Me.lblTransferPaymentAcctGUID = New System.Windows.Forms.Label()
        Me.lbltabTransfer = New System.Windows.Forms.Label()
        Me.lblTransferOriginalAmount = New System.Windows.Forms.Label()
        Me.lblTransferCurrentRecordGUID = New System.Windows.Forms.Label()
        Me.lblTransferDepositAcctGUID = New System.Windows.Forms.Label()
        Me.chkTransferTaxItem = New System.Windows.Forms.CheckBox()
        Me.chkTransferReconciled = New System.Windows.Forms.CheckBox()
        Me.lblTransferComments = New System.Windows.Forms.Label()
        Me.txtTransferNotes = New System.Windows.Forms.TextBox()
        Me.cmbTransferToFrom = New System.Windows.Forms.ComboBox()
        Me.lblTransferCurrentAccount = New System.Windows.Forms.Label()
        Me.btnTransferNew = New System.Windows.Forms.Button()
        Me.btnTransferDelete = New System.Windows.Forms.Button()
        Me.btnTransferAddUpdate = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTransferAmount = New System.Windows.Forms.TextBox()
        Me.lblTransferDate = New System.Windows.Forms.Label()
        Me.datepickTransfer = New System.Windows.Forms.DateTimePicker()
        Me.cmbTransferAccount = New System.Windows.Forms.ComboBox()
        Me.lblTransferAccount = New System.Windows.Forms.Label()
        Me.tabSeparator = New System.Windows.Forms.TabPage()
        Me.tabSearch = New System.Windows.Forms.TabPage()
        Me.chkSearchTaxItem = New System.Windows.Forms.CheckBox()
        Me.chkSearchVoid = New System.Windows.Forms.CheckBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbSearchTransType = New System.Windows.Forms.ComboBox()
        Me.txtSearchCheckNumber = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbSearchCategory = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSearchTransaction = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbSearchDescription = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.datepickSearchEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.datepickSearchStartDate = New System.Windows.Forms.DateTimePicker()
        Me.rdoSearchCustom = New System.Windows.Forms.RadioButton()
        Me.rdoSearchFullAccount = New System.Windows.Forms.RadioButton()
        Me.chkClearSearch = New System.Windows.Forms.CheckBox()
        Me.chkUnreconciled = New System.Windows.Forms.CheckBox()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.datetimeRegisterView = New System.Windows.Forms.DateTimePicker()
        Me.lblRegisterView = New System.Windows.Forms.Label()
        Me.cmbRegisterView = New System.Windows.Forms.ComboBox()
        Me.grdCheckRegister = New System.Windows.Forms.DataGridView()
        Me.GUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZalledorTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TransDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.DebitAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreditAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAttachment = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.Reconciled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRegisterBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVoid = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.printdocCheckRegister = New System.Drawing.Printing.PrintDocument()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.pnlAccountRegister.SuspendLayout()
        Me.tabctrlTransactions.SuspendLayout()
        Me.tabPayment.SuspendLayout()
        Me.tabDeposit.SuspendLayout()
        Me.tabTransfer.SuspendLayout()
        Me.tabSearch.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdCheckRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlAccountRegister
        '
        Me.pnlAccountRegister.AutoScroll = True
        Me.pnlAccountRegister.AutoScrollMinSize = New System.Drawing.Size(635, 0)
        Me.pnlAccountRegister.Controls.Add(Me.Label13)
        Me.pnlAccountRegister.Controls.Add(Me.lnklblURL)
        Me.pnlAccountRegister.Controls.Add(Me.btnDeleteAll)
        Me.pnlAccountRegister.Controls.Add(Me.btnUpdateRegisterView)
        Me.pnlAccountRegister.Controls.Add(Me.tabctrlTransactions)
        Me.pnlAccountRegister.Controls.Add(Me.chkClearSearch)
        Me.pnlAccountRegister.Controls.Add(Me.chkUnreconciled)
        Me.pnlAccountRegister.Controls.Add(Me.lblStartDate)
        Me.pnlAccountRegister.Controls.Add(Me.datetimeRegisterView)
        Me.pnlAccountRegister.Controls.Add(Me.lblRegisterView)
        Me.pnlAccountRegister.Controls.Add(Me.cmbRegisterView)
        Me.pnlAccountRegister.Controls.Add(Me.grdCheckRegister)
        Me.pnlAccountRegister.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAccountRegister.Location = New System.Drawing.Point(0, 0)
        Me.pnlAccountRegister.Name = "pnlAccountRegister"
        Me.pnlAccountRegister.Size = New System.Drawing.Size(804, 534)
        Me.pnlAccountRegister.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(497, 192)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Website:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnklblURL
        '
        Me.lnklblURL.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnklblURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnklblURL.AutoEllipsis = True
        Me.lnklblURL.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.lnklblURL, "460")
        Me.HelpProvider1.SetHelpNavigator(Me.lnklblURL, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lnklblURL.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.lnklblURL.Location = New System.Drawing.Point(546, 190)
        Me.lnklblURL.Name = "lnklblURL"
        Me.HelpProvider1.SetShowHelp(Me.lnklblURL, True)
        Me.lnklblURL.Size = New System.Drawing.Size(245, 17)
        Me.lnklblURL.TabIndex = 54
        Me.lnklblURL.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAll.Location = New System.Drawing.Point(730, 222)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Size = New System.Drawing.Size(62, 23)
        Me.btnDeleteAll.TabIndex = 53
        Me.btnDeleteAll.Text = "Delete All"
        Me.btnDeleteAll.UseVisualStyleBackColor = True
        Me.btnDeleteAll.Visible = False
        '
        'btnUpdateRegisterView
        '
        Me.btnUpdateRegisterView.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdateRegisterView.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnUpdateRegisterView, "460")
        Me.HelpProvider1.SetHelpNavigator(Me.btnUpdateRegisterView, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnUpdateRegisterView.Location = New System.Drawing.Point(209, 211)
        Me.btnUpdateRegisterView.Name = "btnUpdateRegisterView"
        Me.HelpProvider1.SetShowHelp(Me.btnUpdateRegisterView, True)
        Me.btnUpdateRegisterView.Size = New System.Drawing.Size(33, 21)
        Me.btnUpdateRegisterView.TabIndex = 45
        Me.btnUpdateRegisterView.Text = "Go"
        Me.btnUpdateRegisterView.UseVisualStyleBackColor = False
        '
        'tabctrlTransactions
        '
        Me.tabctrlTransactions.Controls.Add(Me.tabPayment)
        Me.tabctrlTransactions.Controls.Add(Me.tabDeposit)
        Me.tabctrlTransactions.Controls.Add(Me.tabTransfer)
        Me.tabctrlTransactions.Controls.Add(Me.tabSeparator)
        Me.tabctrlTransactions.Controls.Add(Me.tabSearch)
        Me.tabctrlTransactions.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabctrlTransactions.Location = New System.Drawing.Point(0, 0)
        Me.tabctrlTransactions.Name = "tabctrlTransactions"
        Me.tabctrlTransactions.SelectedIndex = 0
        Me.tabctrlTransactions.Size = New System.Drawing.Size(804, 187)
        Me.tabctrlTransactions.TabIndex = 42
        '
        'tabPayment
        '
        Me.tabPayment.BackColor = System.Drawing.Color.Transparent
        Me.tabPayment.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tabPayment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabPayment.Controls.Add(Me.Label9)
        Me.tabPayment.Controls.Add(Me.cmbPaymentRecurring)
        Me.tabPayment.Controls.Add(Me.lblPaymentSplitTransaction)
        Me.tabPayment.Controls.Add(Me.lnklblPaymentSplitEntry)
        Me.tabPayment.Controls.Add(Me.lblPaymentOriginalAmount)
        Me.tabPayment.Controls.Add(Me.btnPaymentNew)
        Me.tabPayment.Controls.Add(Me.lblNotes)
        Me.tabPayment.Controls.Add(Me.txtPaymentNotes)
        Me.tabPayment.Controls.Add(Me.chkPaymentTaxItem)
        Me.tabPayment.Controls.Add(Me.chkPaymentReconciled)
        Me.tabPayment.Controls.Add(Me.chkPaymentVoid)
        Me.tabPayment.Controls.Add(Me.btnPaymentDelete)
        Me.tabPayment.Controls.Add(Me.lblPaymentGUID)
        Me.tabPayment.Controls.Add(Me.btnPaymentAddUpdate)
        Me.tabPayment.Controls.Add(Me.txtCheckNumber)
        Me.tabPayment.Controls.Add(Me.lblCheckNumber)
        Me.tabPayment.Controls.Add(Me.lblPaymentType)
        Me.tabPayment.Controls.Add(Me.cmbPaymentType)
        Me.tabPayment.Controls.Add(Me.cmbPaymentDescription)
        Me.tabPayment.Controls.Add(Me.lblCategory)
        Me.tabPayment.Controls.Add(Me.cmbPaymentCategory)
        Me.tabPayment.Controls.Add(Me.lblAmount)
        Me.tabPayment.Controls.Add(Me.txtPaymentAmount)
        Me.tabPayment.Controls.Add(Me.lblDate)
        Me.tabPayment.Controls.Add(Me.datepickPayment)
        Me.tabPayment.Controls.Add(Me.lblDescription)
        Me.tabPayment.Controls.Add(Me.lbltabPayment)
        Me.tabPayment.Location = New System.Drawing.Point(4, 22)
        Me.tabPayment.Name = "tabPayment"
        Me.tabPayment.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPayment.Size = New System.Drawing.Size(796, 161)
        Me.tabPayment.TabIndex = 0
        Me.tabPayment.Text = "Payment"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Recurring:"
        '
        'cmbPaymentRecurring
        '
        Me.cmbPaymentRecurring.DisplayMember = "Description"
        Me.cmbPaymentRecurring.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentRecurring.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbPaymentRecurring, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbPaymentRecurring, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbPaymentRecurring.Location = New System.Drawing.Point(72, 7)
        Me.cmbPaymentRecurring.Name = "cmbPaymentRecurring"
        Me.HelpProvider1.SetShowHelp(Me.cmbPaymentRecurring, True)
        Me.cmbPaymentRecurring.Size = New System.Drawing.Size(234, 21)
        Me.cmbPaymentRecurring.TabIndex = 0
        Me.cmbPaymentRecurring.ValueMember = "GUID"
        '
        'lblPaymentSplitTransaction
        '
        Me.lblPaymentSplitTransaction.Location = New System.Drawing.Point(460, 13)
        Me.lblPaymentSplitTransaction.Name = "lblPaymentSplitTransaction"
        Me.lblPaymentSplitTransaction.Size = New System.Drawing.Size(100, 14)
        Me.lblPaymentSplitTransaction.TabIndex = 37
        Me.lblPaymentSplitTransaction.Text = "Transaction is split"
        Me.lblPaymentSplitTransaction.Visible = False
        '
        'lnklblPaymentSplitEntry
        '
        Me.lnklblPaymentSplitEntry.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnklblPaymentSplitEntry.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.lnklblPaymentSplitEntry, "480")
        Me.HelpProvider1.SetHelpNavigator(Me.lnklblPaymentSplitEntry, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lnklblPaymentSplitEntry.Location = New System.Drawing.Point(368, 13)
        Me.lnklblPaymentSplitEntry.Name = "lnklblPaymentSplitEntry"
        Me.HelpProvider1.SetShowHelp(Me.lnklblPaymentSplitEntry, True)
        Me.lnklblPaymentSplitEntry.Size = New System.Drawing.Size(86, 13)
        Me.lnklblPaymentSplitEntry.TabIndex = 8
        Me.lnklblPaymentSplitEntry.TabStop = True
        Me.lnklblPaymentSplitEntry.Text = "Split Transaction"
        Me.lnklblPaymentSplitEntry.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lblPaymentOriginalAmount
        '
        Me.lblPaymentOriginalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPaymentOriginalAmount.Location = New System.Drawing.Point(615, 125)
        Me.lblPaymentOriginalAmount.Name = "lblPaymentOriginalAmount"
        Me.lblPaymentOriginalAmount.Size = New System.Drawing.Size(51, 15)
        Me.lblPaymentOriginalAmount.TabIndex = 34
        Me.lblPaymentOriginalAmount.Visible = False
        '
        'btnPaymentNew
        '
        Me.btnPaymentNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.btnPaymentNew, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.btnPaymentNew, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnPaymentNew.Location = New System.Drawing.Point(293, 130)
        Me.btnPaymentNew.Name = "btnPaymentNew"
        Me.HelpProvider1.SetShowHelp(Me.btnPaymentNew, True)
        Me.btnPaymentNew.Size = New System.Drawing.Size(70, 22)
        Me.btnPaymentNew.TabIndex = 13
        Me.btnPaymentNew.Text = "&New"
        Me.btnPaymentNew.UseVisualStyleBackColor = True
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(327, 63)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(38, 13)
        Me.lblNotes.TabIndex = 33
        Me.lblNotes.Text = "Notes:"
        '
        'txtPaymentNotes
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtPaymentNotes, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.txtPaymentNotes, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtPaymentNotes.Location = New System.Drawing.Point(371, 60)
        Me.txtPaymentNotes.Multiline = True
        Me.txtPaymentNotes.Name = "txtPaymentNotes"
        Me.HelpProvider1.SetShowHelp(Me.txtPaymentNotes, True)
        Me.txtPaymentNotes.Size = New System.Drawing.Size(216, 46)
        Me.txtPaymentNotes.TabIndex = 11
        '
        'chkPaymentTaxItem
        '
        Me.chkPaymentTaxItem.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkPaymentTaxItem, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.chkPaymentTaxItem, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkPaymentTaxItem.Location = New System.Drawing.Point(520, 36)
        Me.chkPaymentTaxItem.Name = "chkPaymentTaxItem"
        Me.HelpProvider1.SetShowHelp(Me.chkPaymentTaxItem, True)
        Me.chkPaymentTaxItem.Size = New System.Drawing.Size(67, 17)
        Me.chkPaymentTaxItem.TabIndex = 10
        Me.chkPaymentTaxItem.Text = "Tax Item"
        Me.chkPaymentTaxItem.UseVisualStyleBackColor = True
        '
        'chkPaymentReconciled
        '
        Me.chkPaymentReconciled.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkPaymentReconciled, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.chkPaymentReconciled, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkPaymentReconciled.Location = New System.Drawing.Point(175, 110)
        Me.chkPaymentReconciled.Name = "chkPaymentReconciled"
        Me.HelpProvider1.SetShowHelp(Me.chkPaymentReconciled, True)
        Me.chkPaymentReconciled.Size = New System.Drawing.Size(80, 17)
        Me.chkPaymentReconciled.TabIndex = 7
        Me.chkPaymentReconciled.Text = "Reconciled"
        Me.chkPaymentReconciled.UseVisualStyleBackColor = True
        '
        'chkPaymentVoid
        '
        Me.chkPaymentVoid.AutoSize = True
        Me.chkPaymentVoid.BackColor = System.Drawing.Color.Transparent
        Me.chkPaymentVoid.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.chkPaymentVoid, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.chkPaymentVoid, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkPaymentVoid.Location = New System.Drawing.Point(223, 81)
        Me.chkPaymentVoid.Name = "chkPaymentVoid"
        Me.HelpProvider1.SetShowHelp(Me.chkPaymentVoid, True)
        Me.chkPaymentVoid.Size = New System.Drawing.Size(47, 17)
        Me.chkPaymentVoid.TabIndex = 5
        Me.chkPaymentVoid.Text = "Void"
        Me.chkPaymentVoid.UseVisualStyleBackColor = False
        '
        'btnPaymentDelete
        '
        Me.btnPaymentDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPaymentDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnPaymentDelete.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnPaymentDelete, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.btnPaymentDelete, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnPaymentDelete.Location = New System.Drawing.Point(410, 130)
        Me.btnPaymentDelete.Name = "btnPaymentDelete"
        Me.HelpProvider1.SetShowHelp(Me.btnPaymentDelete, True)
        Me.btnPaymentDelete.Size = New System.Drawing.Size(70, 22)
        Me.btnPaymentDelete.TabIndex = 14
        Me.btnPaymentDelete.Text = "&Delete"
        Me.btnPaymentDelete.UseVisualStyleBackColor = False
        '
        'lblPaymentGUID
        '
        Me.lblPaymentGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPaymentGUID.Location = New System.Drawing.Point(615, 109)
        Me.lblPaymentGUID.Name = "lblPaymentGUID"
        Me.lblPaymentGUID.Size = New System.Drawing.Size(20, 16)
        Me.lblPaymentGUID.TabIndex = 26
        Me.lblPaymentGUID.Visible = False
        '
        'btnPaymentAddUpdate
        '
        Me.btnPaymentAddUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPaymentAddUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnPaymentAddUpdate.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnPaymentAddUpdate, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.btnPaymentAddUpdate, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnPaymentAddUpdate.Location = New System.Drawing.Point(176, 130)
        Me.btnPaymentAddUpdate.Name = "btnPaymentAddUpdate"
        Me.HelpProvider1.SetShowHelp(Me.btnPaymentAddUpdate, True)
        Me.btnPaymentAddUpdate.Size = New System.Drawing.Size(70, 22)
        Me.btnPaymentAddUpdate.TabIndex = 12
        Me.btnPaymentAddUpdate.Text = "&Add"
        Me.btnPaymentAddUpdate.UseVisualStyleBackColor = False
        '
        'txtCheckNumber
        '
        Me.txtCheckNumber.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.txtCheckNumber, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.txtCheckNumber, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtCheckNumber.Location = New System.Drawing.Point(223, 56)
        Me.txtCheckNumber.Name = "txtCheckNumber"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckNumber, True)
        Me.txtCheckNumber.Size = New System.Drawing.Size(47, 20)
        Me.txtCheckNumber.TabIndex = 3
        Me.txtCheckNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.AutoSize = True
        Me.lblCheckNumber.Location = New System.Drawing.Point(174, 59)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(51, 13)
        Me.lblCheckNumber.TabIndex = 23
        Me.lblCheckNumber.Text = "Check #:"
        Me.lblCheckNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaymentType
        '
        Me.lblPaymentType.AutoSize = True
        Me.lblPaymentType.Location = New System.Drawing.Point(4, 59)
        Me.lblPaymentType.Name = "lblPaymentType"
        Me.lblPaymentType.Size = New System.Drawing.Size(66, 13)
        Me.lblPaymentType.TabIndex = 22
        Me.lblPaymentType.Text = "Transaction:"
        Me.lblPaymentType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbPaymentType
        '
        Me.cmbPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentType.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbPaymentType, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbPaymentType, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbPaymentType.Location = New System.Drawing.Point(72, 56)
        Me.cmbPaymentType.Name = "cmbPaymentType"
        Me.HelpProvider1.SetShowHelp(Me.cmbPaymentType, True)
        Me.cmbPaymentType.Size = New System.Drawing.Size(96, 21)
        Me.cmbPaymentType.TabIndex = 2
        '
        'cmbPaymentDescription
        '
        Me.cmbPaymentDescription.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbPaymentDescription, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbPaymentDescription, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbPaymentDescription.Location = New System.Drawing.Point(72, 29)
        Me.cmbPaymentDescription.Name = "cmbPaymentDescription"
        Me.HelpProvider1.SetShowHelp(Me.cmbPaymentDescription, True)
        Me.cmbPaymentDescription.Size = New System.Drawing.Size(234, 21)
        Me.cmbPaymentDescription.TabIndex = 1
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Location = New System.Drawing.Point(313, 36)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(52, 13)
        Me.lblCategory.TabIndex = 19
        Me.lblCategory.Text = "Category:"
        '
        'cmbPaymentCategory
        '
        Me.cmbPaymentCategory.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbPaymentCategory, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbPaymentCategory, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbPaymentCategory.Location = New System.Drawing.Point(371, 33)
        Me.cmbPaymentCategory.Name = "cmbPaymentCategory"
        Me.HelpProvider1.SetShowHelp(Me.cmbPaymentCategory, True)
        Me.cmbPaymentCategory.Size = New System.Drawing.Size(143, 21)
        Me.cmbPaymentCategory.Sorted = True
        Me.cmbPaymentCategory.TabIndex = 9
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(24, 110)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(46, 13)
        Me.lblAmount.TabIndex = 17
        Me.lblAmount.Text = "Amount:"
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPaymentAmount
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtPaymentAmount, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.txtPaymentAmount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtPaymentAmount.Location = New System.Drawing.Point(72, 107)
        Me.txtPaymentAmount.Name = "txtPaymentAmount"
        Me.HelpProvider1.SetShowHelp(Me.txtPaymentAmount, True)
        Me.txtPaymentAmount.Size = New System.Drawing.Size(96, 20)
        Me.txtPaymentAmount.TabIndex = 6
        Me.txtPaymentAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(37, 86)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(33, 13)
        Me.lblDate.TabIndex = 15
        Me.lblDate.Text = "Date:"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datepickPayment
        '
        Me.datepickPayment.CustomFormat = ""
        Me.datepickPayment.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.HelpProvider1.SetHelpKeyword(Me.datepickPayment, "70")
        Me.HelpProvider1.SetHelpNavigator(Me.datepickPayment, System.Windows.Forms.HelpNavigator.TopicId)
        Me.datepickPayment.Location = New System.Drawing.Point(72, 83)
        Me.datepickPayment.Name = "datepickPayment"
        Me.HelpProvider1.SetShowHelp(Me.datepickPayment, True)
        Me.datepickPayment.Size = New System.Drawing.Size(96, 20)
        Me.datepickPayment.TabIndex = 4
        Me.datepickPayment.Value = New Date(2009, 10, 25, 0, 0, 0, 0)
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(30, 33)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(40, 13)
        Me.lblDescription.TabIndex = 13
        Me.lblDescription.Text = "Pay to:"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltabPayment
        '
        Me.lbltabPayment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltabPayment.AutoSize = True
        Me.lbltabPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltabPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbltabPayment.Location = New System.Drawing.Point(4, 125)
        Me.lbltabPayment.Name = "lbltabPayment"
        Me.lbltabPayment.Size = New System.Drawing.Size(106, 29)
        Me.lbltabPayment.TabIndex = 35
        Me.lbltabPayment.Text = "Payment"
        '
        'tabDeposit
        '
        Me.tabDeposit.BackColor = System.Drawing.Color.Transparent
        Me.tabDeposit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabDeposit.Controls.Add(Me.Label17)
        Me.tabDeposit.Controls.Add(Me.cmbDepositRecurring)
        Me.tabDeposit.Controls.Add(Me.lblDepositSplitTransaction)
        Me.tabDeposit.Controls.Add(Me.lnklblDepositSplitTransaction)
        Me.tabDeposit.Controls.Add(Me.lblDepositOriginalAmount)
        Me.tabDeposit.Controls.Add(Me.chkDepositTaxItem)
        Me.tabDeposit.Controls.Add(Me.chkDepositReconciled)
        Me.tabDeposit.Controls.Add(Me.btnDepositNew)
        Me.tabDeposit.Controls.Add(Me.lblDepositNotes)
        Me.tabDeposit.Controls.Add(Me.txtDepositNotes)
        Me.tabDeposit.Controls.Add(Me.lblDepositGUID)
        Me.tabDeposit.Controls.Add(Me.lblDepositType)
        Me.tabDeposit.Controls.Add(Me.cmbDepositType)
        Me.tabDeposit.Controls.Add(Me.cmbDepositDescription)
        Me.tabDeposit.Controls.Add(Me.lblDepositCategory)
        Me.tabDeposit.Controls.Add(Me.cmbDepositCategory)
        Me.tabDeposit.Controls.Add(Me.lblDepositAmount)
        Me.tabDeposit.Controls.Add(Me.txtDepositAmount)
        Me.tabDeposit.Controls.Add(Me.lblDepositDate)
        Me.tabDeposit.Controls.Add(Me.datepickDeposit)
        Me.tabDeposit.Controls.Add(Me.lblDepositDescription)
        Me.tabDeposit.Controls.Add(Me.btnDepositDelete)
        Me.tabDeposit.Controls.Add(Me.btnDepositAddUpdate)
        Me.tabDeposit.Controls.Add(Me.lbltabDeposit)
        Me.tabDeposit.Location = New System.Drawing.Point(4, 22)
        Me.tabDeposit.Name = "tabDeposit"
        Me.tabDeposit.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDeposit.Size = New System.Drawing.Size(796, 161)
        Me.tabDeposit.TabIndex = 1
        Me.tabDeposit.Text = "Deposit"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 13)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Recurring:"
        '
        'cmbDepositRecurring
        '
        Me.cmbDepositRecurring.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDepositRecurring.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbDepositRecurring, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbDepositRecurring, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbDepositRecurring.Location = New System.Drawing.Point(72, 7)
        Me.cmbDepositRecurring.Name = "cmbDepositRecurring"
        Me.HelpProvider1.SetShowHelp(Me.cmbDepositRecurring, True)
        Me.cmbDepositRecurring.Size = New System.Drawing.Size(234, 21)
        Me.cmbDepositRecurring.TabIndex = 0
        '
        'lblDepositSplitTransaction
        '
        Me.lblDepositSplitTransaction.Location = New System.Drawing.Point(460, 13)
        Me.lblDepositSplitTransaction.Name = "lblDepositSplitTransaction"
        Me.lblDepositSplitTransaction.Size = New System.Drawing.Size(100, 14)
        Me.lblDepositSplitTransaction.TabIndex = 53
        Me.lblDepositSplitTransaction.Text = "Transaction is split"
        Me.lblDepositSplitTransaction.Visible = False
        '
        'lnklblDepositSplitTransaction
        '
        Me.lnklblDepositSplitTransaction.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnklblDepositSplitTransaction.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.lnklblDepositSplitTransaction, "480")
        Me.HelpProvider1.SetHelpNavigator(Me.lnklblDepositSplitTransaction, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lnklblDepositSplitTransaction.Location = New System.Drawing.Point(368, 13)
        Me.lnklblDepositSplitTransaction.Name = "lnklblDepositSplitTransaction"
        Me.HelpProvider1.SetShowHelp(Me.lnklblDepositSplitTransaction, True)
        Me.lnklblDepositSplitTransaction.Size = New System.Drawing.Size(86, 13)
        Me.lnklblDepositSplitTransaction.TabIndex = 6
        Me.lnklblDepositSplitTransaction.TabStop = True
        Me.lnklblDepositSplitTransaction.Text = "Split Transaction"
        Me.lnklblDepositSplitTransaction.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lblDepositOriginalAmount
        '
        Me.lblDepositOriginalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDepositOriginalAmount.Location = New System.Drawing.Point(603, 72)
        Me.lblDepositOriginalAmount.Name = "lblDepositOriginalAmount"
        Me.lblDepositOriginalAmount.Size = New System.Drawing.Size(51, 18)
        Me.lblDepositOriginalAmount.TabIndex = 50
        Me.lblDepositOriginalAmount.Visible = False
        '
        'chkDepositTaxItem
        '
        Me.chkDepositTaxItem.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkDepositTaxItem, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.chkDepositTaxItem, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkDepositTaxItem.Location = New System.Drawing.Point(520, 36)
        Me.chkDepositTaxItem.Name = "chkDepositTaxItem"
        Me.HelpProvider1.SetShowHelp(Me.chkDepositTaxItem, True)
        Me.chkDepositTaxItem.Size = New System.Drawing.Size(67, 17)
        Me.chkDepositTaxItem.TabIndex = 8
        Me.chkDepositTaxItem.Text = "Tax Item"
        Me.chkDepositTaxItem.UseVisualStyleBackColor = True
        '
        'chkDepositReconciled
        '
        Me.chkDepositReconciled.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkDepositReconciled, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.chkDepositReconciled, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkDepositReconciled.Location = New System.Drawing.Point(175, 110)
        Me.chkDepositReconciled.Name = "chkDepositReconciled"
        Me.HelpProvider1.SetShowHelp(Me.chkDepositReconciled, True)
        Me.chkDepositReconciled.Size = New System.Drawing.Size(80, 17)
        Me.chkDepositReconciled.TabIndex = 5
        Me.chkDepositReconciled.Text = "Reconciled"
        Me.chkDepositReconciled.UseVisualStyleBackColor = True
        '
        'btnDepositNew
        '
        Me.btnDepositNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.btnDepositNew, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.btnDepositNew, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnDepositNew.Location = New System.Drawing.Point(293, 130)
        Me.btnDepositNew.Name = "btnDepositNew"
        Me.HelpProvider1.SetShowHelp(Me.btnDepositNew, True)
        Me.btnDepositNew.Size = New System.Drawing.Size(70, 22)
        Me.btnDepositNew.TabIndex = 11
        Me.btnDepositNew.Text = "&New"
        Me.btnDepositNew.UseVisualStyleBackColor = True
        '
        'lblDepositNotes
        '
        Me.lblDepositNotes.AutoSize = True
        Me.lblDepositNotes.Location = New System.Drawing.Point(327, 63)
        Me.lblDepositNotes.Name = "lblDepositNotes"
        Me.lblDepositNotes.Size = New System.Drawing.Size(38, 13)
        Me.lblDepositNotes.TabIndex = 49
        Me.lblDepositNotes.Text = "Notes:"
        '
        'txtDepositNotes
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtDepositNotes, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDepositNotes, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtDepositNotes.Location = New System.Drawing.Point(371, 60)
        Me.txtDepositNotes.Multiline = True
        Me.txtDepositNotes.Name = "txtDepositNotes"
        Me.HelpProvider1.SetShowHelp(Me.txtDepositNotes, True)
        Me.txtDepositNotes.Size = New System.Drawing.Size(216, 46)
        Me.txtDepositNotes.TabIndex = 9
        '
        'lblDepositGUID
        '
        Me.lblDepositGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDepositGUID.Location = New System.Drawing.Point(603, 56)
        Me.lblDepositGUID.Name = "lblDepositGUID"
        Me.lblDepositGUID.Size = New System.Drawing.Size(24, 16)
        Me.lblDepositGUID.TabIndex = 47
        Me.lblDepositGUID.Visible = False
        '
        'lblDepositType
        '
        Me.lblDepositType.AutoSize = True
        Me.lblDepositType.Location = New System.Drawing.Point(4, 59)
        Me.lblDepositType.Name = "lblDepositType"
        Me.lblDepositType.Size = New System.Drawing.Size(66, 13)
        Me.lblDepositType.TabIndex = 46
        Me.lblDepositType.Text = "Transaction:"
        Me.lblDepositType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDepositType
        '
        Me.cmbDepositType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDepositType.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbDepositType, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbDepositType, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbDepositType.Location = New System.Drawing.Point(72, 56)
        Me.cmbDepositType.Name = "cmbDepositType"
        Me.HelpProvider1.SetShowHelp(Me.cmbDepositType, True)
        Me.cmbDepositType.Size = New System.Drawing.Size(96, 21)
        Me.cmbDepositType.TabIndex = 2
        '
        'cmbDepositDescription
        '
        Me.cmbDepositDescription.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbDepositDescription, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbDepositDescription, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbDepositDescription.Location = New System.Drawing.Point(72, 29)
        Me.cmbDepositDescription.Name = "cmbDepositDescription"
        Me.HelpProvider1.SetShowHelp(Me.cmbDepositDescription, True)
        Me.cmbDepositDescription.Size = New System.Drawing.Size(234, 21)
        Me.cmbDepositDescription.TabIndex = 1
        '
        'lblDepositCategory
        '
        Me.lblDepositCategory.AutoSize = True
        Me.lblDepositCategory.Location = New System.Drawing.Point(313, 36)
        Me.lblDepositCategory.Name = "lblDepositCategory"
        Me.lblDepositCategory.Size = New System.Drawing.Size(52, 13)
        Me.lblDepositCategory.TabIndex = 43
        Me.lblDepositCategory.Text = "Category:"
        '
        'cmbDepositCategory
        '
        Me.cmbDepositCategory.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbDepositCategory, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbDepositCategory, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbDepositCategory.Location = New System.Drawing.Point(371, 33)
        Me.cmbDepositCategory.Name = "cmbDepositCategory"
        Me.HelpProvider1.SetShowHelp(Me.cmbDepositCategory, True)
        Me.cmbDepositCategory.Size = New System.Drawing.Size(143, 21)
        Me.cmbDepositCategory.Sorted = True
        Me.cmbDepositCategory.TabIndex = 7
        '
        'lblDepositAmount
        '
        Me.lblDepositAmount.AutoSize = True
        Me.lblDepositAmount.Location = New System.Drawing.Point(24, 110)
        Me.lblDepositAmount.Name = "lblDepositAmount"
        Me.lblDepositAmount.Size = New System.Drawing.Size(46, 13)
        Me.lblDepositAmount.TabIndex = 41
        Me.lblDepositAmount.Text = "Amount:"
        Me.lblDepositAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDepositAmount
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtDepositAmount, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDepositAmount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtDepositAmount.Location = New System.Drawing.Point(72, 107)
        Me.txtDepositAmount.Name = "txtDepositAmount"
        Me.HelpProvider1.SetShowHelp(Me.txtDepositAmount, True)
        Me.txtDepositAmount.Size = New System.Drawing.Size(96, 20)
        Me.txtDepositAmount.TabIndex = 4
        Me.txtDepositAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDepositDate
        '
        Me.lblDepositDate.AutoSize = True
        Me.lblDepositDate.Location = New System.Drawing.Point(37, 86)
        Me.lblDepositDate.Name = "lblDepositDate"
        Me.lblDepositDate.Size = New System.Drawing.Size(33, 13)
        Me.lblDepositDate.TabIndex = 39
        Me.lblDepositDate.Text = "Date:"
        Me.lblDepositDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datepickDeposit
        '
        Me.datepickDeposit.CustomFormat = ""
        Me.datepickDeposit.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.HelpProvider1.SetHelpKeyword(Me.datepickDeposit, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.datepickDeposit, System.Windows.Forms.HelpNavigator.TopicId)
        Me.datepickDeposit.Location = New System.Drawing.Point(72, 83)
        Me.datepickDeposit.Name = "datepickDeposit"
        Me.HelpProvider1.SetShowHelp(Me.datepickDeposit, True)
        Me.datepickDeposit.Size = New System.Drawing.Size(96, 20)
        Me.datepickDeposit.TabIndex = 3
        Me.datepickDeposit.Value = New Date(2009, 10, 25, 0, 0, 0, 0)
        '
        'lblDepositDescription
        '
        Me.lblDepositDescription.AutoSize = True
        Me.lblDepositDescription.Location = New System.Drawing.Point(7, 33)
        Me.lblDepositDescription.Name = "lblDepositDescription"
        Me.lblDepositDescription.Size = New System.Drawing.Size(63, 13)
        Me.lblDepositDescription.TabIndex = 37
        Me.lblDepositDescription.Text = "Description:"
        Me.lblDepositDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDepositDelete
        '
        Me.btnDepositDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDepositDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDepositDelete.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnDepositDelete, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.btnDepositDelete, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnDepositDelete.Location = New System.Drawing.Point(410, 130)
        Me.btnDepositDelete.Name = "btnDepositDelete"
        Me.HelpProvider1.SetShowHelp(Me.btnDepositDelete, True)
        Me.btnDepositDelete.Size = New System.Drawing.Size(70, 22)
        Me.btnDepositDelete.TabIndex = 12
        Me.btnDepositDelete.Text = "&Delete"
        Me.btnDepositDelete.UseVisualStyleBackColor = False
        '
        'btnDepositAddUpdate
        '
        Me.btnDepositAddUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDepositAddUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnDepositAddUpdate.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnDepositAddUpdate, "60")
        Me.HelpProvider1.SetHelpNavigator(Me.btnDepositAddUpdate, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnDepositAddUpdate.Location = New System.Drawing.Point(176, 130)
        Me.btnDepositAddUpdate.Name = "btnDepositAddUpdate"
        Me.HelpProvider1.SetShowHelp(Me.btnDepositAddUpdate, True)
        Me.btnDepositAddUpdate.Size = New System.Drawing.Size(70, 22)
        Me.btnDepositAddUpdate.TabIndex = 10
        Me.btnDepositAddUpdate.Text = "&Add"
        Me.btnDepositAddUpdate.UseVisualStyleBackColor = False
        '
        'lbltabDeposit
        '
        Me.lbltabDeposit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltabDeposit.AutoSize = True
        Me.lbltabDeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltabDeposit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbltabDeposit.Location = New System.Drawing.Point(4, 124)
        Me.lbltabDeposit.Name = "lbltabDeposit"
        Me.lbltabDeposit.Size = New System.Drawing.Size(96, 29)
        Me.lbltabDeposit.TabIndex = 51
        Me.lbltabDeposit.Text = "Deposit"
        '
        'tabTransfer
        '
        Me.tabTransfer.BackColor = System.Drawing.Color.Transparent
        Me.tabTransfer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabTransfer.Controls.Add(Me.lblTransferPaymentAcctGUID)
        Me.tabTransfer.Controls.Add(Me.lbltabTransfer)
        Me.tabTransfer.Controls.Add(Me.lblTransferOriginalAmount)
        Me.tabTransfer.Controls.Add(Me.lblTransferCurrentRecordGUID)
        Me.tabTransfer.Controls.Add(Me.lblTransferDepositAcctGUID)
        Me.tabTransfer.Controls.Add(Me.chkTransferTaxItem)
        Me.tabTransfer.Controls.Add(Me.chkTransferReconciled)
        Me.tabTransfer.Controls.Add(Me.lblTransferComments)
        Me.tabTransfer.Controls.Add(Me.txtTransferNotes)
        Me.tabTransfer.Controls.Add(Me.cmbTransferToFrom)
        Me.tabTransfer.Controls.Add(Me.lblTransferCurrentAccount)
        Me.tabTransfer.Controls.Add(Me.btnTransferNew)
        Me.tabTransfer.Controls.Add(Me.btnTransferDelete)
        Me.tabTransfer.Controls.Add(Me.btnTransferAddUpdate)
        Me.tabTransfer.Controls.Add(Me.Label1)
        Me.tabTransfer.Controls.Add(Me.txtTransferAmount)
        Me.tabTransfer.Controls.Add(Me.lblTransferDate)
        Me.tabTransfer.Controls.Add(Me.datepickTransfer)
        Me.tabTransfer.Controls.Add(Me.cmbTransferAccount)
        Me.tabTransfer.Controls.Add(Me.lblTransferAccount)
        Me.tabTransfer.Location = New System.Drawing.Point(4, 22)
        Me.tabTransfer.Name = "tabTransfer"
        Me.tabTransfer.Size = New System.Drawing.Size(796, 161)
        Me.tabTransfer.TabIndex = 2
        Me.tabTransfer.Text = "Transfer"
        '
        'lblTransferPaymentAcctGUID
        '
        Me.lblTransferPaymentAcctGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTransferPaymentAcctGUID.Location = New System.Drawing.Point(757, 70)
        Me.lblTransferPaymentAcctGUID.Name = "lblTransferPaymentAcctGUID"
        Me.lblTransferPaymentAcctGUID.Size = New System.Drawing.Size(21, 18)
        Me.lblTransferPaymentAcctGUID.TabIndex = 53
        Me.lblTransferPaymentAcctGUID.Visible = False
        '
        'lbltabTransfer
        '
        Me.lbltabTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltabTransfer.AutoSize = True
        Me.lbltabTransfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltabTransfer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbltabTransfer.Location = New System.Drawing.Point(4, 124)
        Me.lbltabTransfer.Name = "lbltabTransfer"
        Me.lbltabTransfer.Size = New System.Drawing.Size(103, 29)
        Me.lbltabTransfer.TabIndex = 52
        Me.lbltabTransfer.Text = "Transfer"
        '
        'lblTransferOriginalAmount
        '
        Me.lblTransferOriginalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTransferOriginalAmount.Location = New System.Drawing.Point(757, 123)
        Me.lblTransferOriginalAmount.Name = "lblTransferOriginalAmount"
        Me.lblTransferOriginalAmount.Size = New System.Drawing.Size(21, 17)
        Me.lblTransferOriginalAmount.TabIndex = 21
        Me.lblTransferOriginalAmount.Visible = False
        '
        'lblTransferCurrentRecordGUID
        '
        Me.lblTransferCurrentRecordGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTransferCurrentRecordGUID.Location = New System.Drawing.Point(757, 87)
        Me.lblTransferCurrentRecordGUID.Name = "lblTransferCurrentRecordGUID"
        Me.lblTransferCurrentRecordGUID.Size = New System.Drawing.Size(21, 18)
        Me.lblTransferCurrentRecordGUID.TabIndex = 20
        Me.lblTransferCurrentRecordGUID.Visible = False
        '
        'lblTransferDepositAcctGUID
        '
        Me.lblTransferDepositAcctGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTransferDepositAcctGUID.Location = New System.Drawing.Point(757, 105)
        Me.lblTransferDepositAcctGUID.Name = "lblTransferDepositAcctGUID"
        Me.lblTransferDepositAcctGUID.Size = New System.Drawing.Size(21, 18)
        Me.lblTransferDepositAcctGUID.TabIndex = 18
        Me.lblTransferDepositAcctGUID.Visible = False
        '
        'chkTransferTaxItem
        '
        Me.chkTransferTaxItem.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkTransferTaxItem, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.chkTransferTaxItem, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkTransferTaxItem.Location = New System.Drawing.Point(204, 67)
        Me.chkTransferTaxItem.Name = "chkTransferTaxItem"
        Me.HelpProvider1.SetShowHelp(Me.chkTransferTaxItem, True)
        Me.chkTransferTaxItem.Size = New System.Drawing.Size(67, 17)
        Me.chkTransferTaxItem.TabIndex = 4
        Me.chkTransferTaxItem.Text = "Tax Item"
        Me.chkTransferTaxItem.UseVisualStyleBackColor = True
        '
        'chkTransferReconciled
        '
        Me.chkTransferReconciled.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkTransferReconciled, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.chkTransferReconciled, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkTransferReconciled.Location = New System.Drawing.Point(204, 92)
        Me.chkTransferReconciled.Name = "chkTransferReconciled"
        Me.HelpProvider1.SetShowHelp(Me.chkTransferReconciled, True)
        Me.chkTransferReconciled.Size = New System.Drawing.Size(80, 17)
        Me.chkTransferReconciled.TabIndex = 6
        Me.chkTransferReconciled.Text = "Reconciled"
        Me.chkTransferReconciled.UseVisualStyleBackColor = True
        '
        'lblTransferComments
        '
        Me.lblTransferComments.AutoSize = True
        Me.lblTransferComments.Location = New System.Drawing.Point(346, 9)
        Me.lblTransferComments.Name = "lblTransferComments"
        Me.lblTransferComments.Size = New System.Drawing.Size(38, 13)
        Me.lblTransferComments.TabIndex = 15
        Me.lblTransferComments.Text = "Notes:"
        '
        'txtTransferNotes
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtTransferNotes, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.txtTransferNotes, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtTransferNotes.Location = New System.Drawing.Point(349, 25)
        Me.txtTransferNotes.Multiline = True
        Me.txtTransferNotes.Name = "txtTransferNotes"
        Me.HelpProvider1.SetShowHelp(Me.txtTransferNotes, True)
        Me.txtTransferNotes.Size = New System.Drawing.Size(216, 70)
        Me.txtTransferNotes.TabIndex = 7
        '
        'cmbTransferToFrom
        '
        Me.cmbTransferToFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransferToFrom.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbTransferToFrom, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbTransferToFrom, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbTransferToFrom.Items.AddRange(New Object() {"Transfer To:", "Transfer From:"})
        Me.cmbTransferToFrom.Location = New System.Drawing.Point(9, 38)
        Me.cmbTransferToFrom.Name = "cmbTransferToFrom"
        Me.HelpProvider1.SetShowHelp(Me.cmbTransferToFrom, True)
        Me.cmbTransferToFrom.Size = New System.Drawing.Size(92, 21)
        Me.cmbTransferToFrom.TabIndex = 1
        '
        'lblTransferCurrentAccount
        '
        Me.lblTransferCurrentAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTransferCurrentAccount.Location = New System.Drawing.Point(103, 6)
        Me.lblTransferCurrentAccount.Name = "lblTransferCurrentAccount"
        Me.lblTransferCurrentAccount.Size = New System.Drawing.Size(232, 21)
        Me.lblTransferCurrentAccount.TabIndex = 0
        '
        'btnTransferNew
        '
        Me.btnTransferNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.btnTransferNew, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.btnTransferNew, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnTransferNew.Location = New System.Drawing.Point(293, 130)
        Me.btnTransferNew.Name = "btnTransferNew"
        Me.HelpProvider1.SetShowHelp(Me.btnTransferNew, True)
        Me.btnTransferNew.Size = New System.Drawing.Size(70, 22)
        Me.btnTransferNew.TabIndex = 9
        Me.btnTransferNew.Text = "&New"
        Me.btnTransferNew.UseVisualStyleBackColor = True
        '
        'btnTransferDelete
        '
        Me.btnTransferDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTransferDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnTransferDelete.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnTransferDelete, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.btnTransferDelete, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnTransferDelete.Location = New System.Drawing.Point(410, 130)
        Me.btnTransferDelete.Name = "btnTransferDelete"
        Me.HelpProvider1.SetShowHelp(Me.btnTransferDelete, True)
        Me.btnTransferDelete.Size = New System.Drawing.Size(70, 22)
        Me.btnTransferDelete.TabIndex = 10
        Me.btnTransferDelete.Text = "&Delete"
        Me.btnTransferDelete.UseVisualStyleBackColor = False
        '
        'btnTransferAddUpdate
        '
        Me.btnTransferAddUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTransferAddUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnTransferAddUpdate.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnTransferAddUpdate, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.btnTransferAddUpdate, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnTransferAddUpdate.Location = New System.Drawing.Point(176, 130)
        Me.btnTransferAddUpdate.Name = "btnTransferAddUpdate"
        Me.HelpProvider1.SetShowHelp(Me.btnTransferAddUpdate, True)
        Me.btnTransferAddUpdate.Size = New System.Drawing.Size(70, 22)
        Me.btnTransferAddUpdate.TabIndex = 8
        Me.btnTransferAddUpdate.Text = "&Transfer"
        Me.btnTransferAddUpdate.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Amount:"
        '
        'txtTransferAmount
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtTransferAmount, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.txtTransferAmount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtTransferAmount.Location = New System.Drawing.Point(101, 89)
        Me.txtTransferAmount.Name = "txtTransferAmount"
        Me.HelpProvider1.SetShowHelp(Me.txtTransferAmount, True)
        Me.txtTransferAmount.Size = New System.Drawing.Size(97, 20)
        Me.txtTransferAmount.TabIndex = 5
        Me.txtTransferAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTransferDate
        '
        Me.lblTransferDate.AutoSize = True
        Me.lblTransferDate.Location = New System.Drawing.Point(62, 68)
        Me.lblTransferDate.Name = "lblTransferDate"
        Me.lblTransferDate.Size = New System.Drawing.Size(33, 13)
        Me.lblTransferDate.TabIndex = 5
        Me.lblTransferDate.Text = "Date:"
        '
        'datepickTransfer
        '
        Me.datepickTransfer.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.HelpProvider1.SetHelpKeyword(Me.datepickTransfer, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.datepickTransfer, System.Windows.Forms.HelpNavigator.TopicId)
        Me.datepickTransfer.Location = New System.Drawing.Point(102, 65)
        Me.datepickTransfer.Name = "datepickTransfer"
        Me.HelpProvider1.SetShowHelp(Me.datepickTransfer, True)
        Me.datepickTransfer.Size = New System.Drawing.Size(96, 20)
        Me.datepickTransfer.TabIndex = 3
        '
        'cmbTransferAccount
        '
        Me.cmbTransferAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransferAccount.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbTransferAccount, "420")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbTransferAccount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbTransferAccount.Location = New System.Drawing.Point(102, 38)
        Me.cmbTransferAccount.Name = "cmbTransferAccount"
        Me.HelpProvider1.SetShowHelp(Me.cmbTransferAccount, True)
        Me.cmbTransferAccount.Size = New System.Drawing.Size(234, 21)
        Me.cmbTransferAccount.Sorted = True
        Me.cmbTransferAccount.TabIndex = 2
        '
        'lblTransferAccount
        '
        Me.lblTransferAccount.AutoSize = True
        Me.lblTransferAccount.Location = New System.Drawing.Point(17, 9)
        Me.lblTransferAccount.Name = "lblTransferAccount"
        Me.lblTransferAccount.Size = New System.Drawing.Size(87, 13)
        Me.lblTransferAccount.TabIndex = 1
        Me.lblTransferAccount.Text = "Current Account:"
        '
        'tabSeparator
        '
        Me.tabSeparator.Location = New System.Drawing.Point(4, 22)
        Me.tabSeparator.Name = "tabSeparator"
        Me.tabSeparator.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSeparator.Size = New System.Drawing.Size(796, 161)
        Me.tabSeparator.TabIndex = 4
        Me.tabSeparator.UseVisualStyleBackColor = True
        '
        'tabSearch
        '
        Me.tabSearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabSearch.Controls.Add(Me.chkSearchTaxItem)
        Me.tabSearch.Controls.Add(Me.chkSearchVoid)
        Me.tabSearch.Controls.Add(Me.btnClear)
        Me.tabSearch.Controls.Add(Me.btnSearch)
        Me.tabSearch.Controls.Add(Me.Label7)
        Me.tabSearch.Controls.Add(Me.cmbSearchTransType)
        Me.tabSearch.Controls.Add(Me.txtSearchCheckNumber)
        Me.tabSearch.Controls.Add(Me.Label6)
        Me.tabSearch.Controls.Add(Me.Label5)
        Me.tabSearch.Controls.Add(Me.cmbSearchCategory)
        Me.tabSearch.Controls.Add(Me.Label4)
        Me.tabSearch.Controls.Add(Me.cmbSearchTransaction)
        Me.tabSearch.Controls.Add(Me.Label8)
        Me.tabSearch.Controls.Add(Me.cmbSearchDescription)
        Me.tabSearch.Controls.Add(Me.GroupBox1)
        Me.tabSearch.Location = New System.Drawing.Point(4, 22)
        Me.tabSearch.Name = "tabSearch"
        Me.tabSearch.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSearch.Size = New System.Drawing.Size(796, 161)
        Me.tabSearch.TabIndex = 3
        Me.tabSearch.Text = "Search"
        Me.tabSearch.UseVisualStyleBackColor = True
        '
        'chkSearchTaxItem
        '
        Me.chkSearchTaxItem.AutoSize = True
        Me.chkSearchTaxItem.Location = New System.Drawing.Point(364, 123)
        Me.chkSearchTaxItem.Name = "chkSearchTaxItem"
        Me.chkSearchTaxItem.Size = New System.Drawing.Size(67, 17)
        Me.chkSearchTaxItem.TabIndex = 35
        Me.chkSearchTaxItem.Text = "Tax Item"
        Me.chkSearchTaxItem.UseVisualStyleBackColor = True
        '
        'chkSearchVoid
        '
        Me.chkSearchVoid.AutoSize = True
        Me.chkSearchVoid.Location = New System.Drawing.Point(259, 123)
        Me.chkSearchVoid.Name = "chkSearchVoid"
        Me.chkSearchVoid.Size = New System.Drawing.Size(47, 17)
        Me.chkSearchVoid.TabIndex = 34
        Me.chkSearchVoid.Text = "Void"
        Me.chkSearchVoid.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(101, 128)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 33
        Me.btnClear.Text = "C&lear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Location = New System.Drawing.Point(12, 128)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 32
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(220, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Type:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSearchTransType
        '
        Me.cmbSearchTransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchTransType.FormattingEnabled = True
        Me.cmbSearchTransType.Location = New System.Drawing.Point(258, 40)
        Me.cmbSearchTransType.Name = "cmbSearchTransType"
        Me.cmbSearchTransType.Size = New System.Drawing.Size(173, 21)
        Me.cmbSearchTransType.Sorted = True
        Me.cmbSearchTransType.TabIndex = 23
        '
        'txtSearchCheckNumber
        '
        Me.txtSearchCheckNumber.Enabled = False
        Me.txtSearchCheckNumber.Location = New System.Drawing.Point(479, 72)
        Me.txtSearchCheckNumber.Name = "txtSearchCheckNumber"
        Me.txtSearchCheckNumber.Size = New System.Drawing.Size(61, 20)
        Me.txtSearchCheckNumber.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(438, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Check:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(202, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Category:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSearchCategory
        '
        Me.cmbSearchCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchCategory.FormattingEnabled = True
        Me.cmbSearchCategory.Location = New System.Drawing.Point(258, 96)
        Me.cmbSearchCategory.Name = "cmbSearchCategory"
        Me.cmbSearchCategory.Size = New System.Drawing.Size(172, 21)
        Me.cmbSearchCategory.Sorted = True
        Me.cmbSearchCategory.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(188, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Transaction:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSearchTransaction
        '
        Me.cmbSearchTransaction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchTransaction.FormattingEnabled = True
        Me.cmbSearchTransaction.Location = New System.Drawing.Point(258, 69)
        Me.cmbSearchTransaction.Name = "cmbSearchTransaction"
        Me.cmbSearchTransaction.Size = New System.Drawing.Size(173, 21)
        Me.cmbSearchTransaction.Sorted = True
        Me.cmbSearchTransaction.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(191, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Description:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSearchDescription
        '
        Me.cmbSearchDescription.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchDescription.FormattingEnabled = True
        Me.cmbSearchDescription.Location = New System.Drawing.Point(258, 6)
        Me.cmbSearchDescription.Name = "cmbSearchDescription"
        Me.cmbSearchDescription.Size = New System.Drawing.Size(282, 21)
        Me.cmbSearchDescription.Sorted = True
        Me.cmbSearchDescription.TabIndex = 22
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.datepickSearchEndDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.datepickSearchStartDate)
        Me.GroupBox1.Controls.Add(Me.rdoSearchCustom)
        Me.GroupBox1.Controls.Add(Me.rdoSearchFullAccount)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(179, 94)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Range"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "End Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datepickSearchEndDate
        '
        Me.datepickSearchEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.datepickSearchEndDate.Location = New System.Drawing.Point(64, 68)
        Me.datepickSearchEndDate.Name = "datepickSearchEndDate"
        Me.datepickSearchEndDate.Size = New System.Drawing.Size(106, 20)
        Me.datepickSearchEndDate.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Start Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datepickSearchStartDate
        '
        Me.datepickSearchStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.datepickSearchStartDate.Location = New System.Drawing.Point(64, 42)
        Me.datepickSearchStartDate.Name = "datepickSearchStartDate"
        Me.datepickSearchStartDate.Size = New System.Drawing.Size(106, 20)
        Me.datepickSearchStartDate.TabIndex = 2
        '
        'rdoSearchCustom
        '
        Me.rdoSearchCustom.AutoSize = True
        Me.rdoSearchCustom.Checked = True
        Me.rdoSearchCustom.Location = New System.Drawing.Point(101, 19)
        Me.rdoSearchCustom.Name = "rdoSearchCustom"
        Me.rdoSearchCustom.Size = New System.Drawing.Size(60, 17)
        Me.rdoSearchCustom.TabIndex = 1
        Me.rdoSearchCustom.TabStop = True
        Me.rdoSearchCustom.Text = "Custom"
        Me.rdoSearchCustom.UseVisualStyleBackColor = True
        '
        'rdoSearchFullAccount
        '
        Me.rdoSearchFullAccount.AutoSize = True
        Me.rdoSearchFullAccount.Location = New System.Drawing.Point(6, 19)
        Me.rdoSearchFullAccount.Name = "rdoSearchFullAccount"
        Me.rdoSearchFullAccount.Size = New System.Drawing.Size(84, 17)
        Me.rdoSearchFullAccount.TabIndex = 0
        Me.rdoSearchFullAccount.Text = "Full Account"
        Me.rdoSearchFullAccount.UseVisualStyleBackColor = True
        '
        'chkClearSearch
        '
        Me.chkClearSearch.AutoSize = True
        Me.chkClearSearch.BackColor = System.Drawing.Color.Transparent
        Me.chkClearSearch.Enabled = False
        Me.chkClearSearch.Location = New System.Drawing.Point(343, 192)
        Me.chkClearSearch.Name = "chkClearSearch"
        Me.chkClearSearch.Size = New System.Drawing.Size(125, 17)
        Me.chkClearSearch.TabIndex = 48
        Me.chkClearSearch.Text = "Clear Search Results"
        Me.chkClearSearch.UseVisualStyleBackColor = False
        '
        'chkUnreconciled
        '
        Me.chkUnreconciled.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkUnreconciled, "460")
        Me.HelpProvider1.SetHelpNavigator(Me.chkUnreconciled, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkUnreconciled.Location = New System.Drawing.Point(211, 191)
        Me.chkUnreconciled.Name = "chkUnreconciled"
        Me.HelpProvider1.SetShowHelp(Me.chkUnreconciled, True)
        Me.chkUnreconciled.Size = New System.Drawing.Size(111, 17)
        Me.chkUnreconciled.TabIndex = 46
        Me.chkUnreconciled.Text = "Unreconciled only"
        Me.chkUnreconciled.UseVisualStyleBackColor = True
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Location = New System.Drawing.Point(21, 215)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(55, 13)
        Me.lblStartDate.TabIndex = 52
        Me.lblStartDate.Text = "Start Date"
        '
        'datetimeRegisterView
        '
        Me.datetimeRegisterView.Enabled = False
        Me.datetimeRegisterView.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.HelpProvider1.SetHelpKeyword(Me.datetimeRegisterView, "460")
        Me.HelpProvider1.SetHelpNavigator(Me.datetimeRegisterView, System.Windows.Forms.HelpNavigator.TopicId)
        Me.datetimeRegisterView.Location = New System.Drawing.Point(82, 212)
        Me.datetimeRegisterView.Name = "datetimeRegisterView"
        Me.HelpProvider1.SetShowHelp(Me.datetimeRegisterView, True)
        Me.datetimeRegisterView.Size = New System.Drawing.Size(119, 20)
        Me.datetimeRegisterView.TabIndex = 44
        '
        'lblRegisterView
        '
        Me.lblRegisterView.AutoSize = True
        Me.lblRegisterView.Location = New System.Drawing.Point(7, 191)
        Me.lblRegisterView.Name = "lblRegisterView"
        Me.lblRegisterView.Size = New System.Drawing.Size(72, 13)
        Me.lblRegisterView.TabIndex = 51
        Me.lblRegisterView.Text = "Register View"
        '
        'cmbRegisterView
        '
        Me.cmbRegisterView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegisterView.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbRegisterView, "460")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbRegisterView, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbRegisterView.Items.AddRange(New Object() {"1 Month", "2 Months", "3 Months", "6 Months", "Full Account", "Custom"})
        Me.cmbRegisterView.Location = New System.Drawing.Point(82, 188)
        Me.cmbRegisterView.Name = "cmbRegisterView"
        Me.HelpProvider1.SetShowHelp(Me.cmbRegisterView, True)
        Me.cmbRegisterView.Size = New System.Drawing.Size(119, 21)
        Me.cmbRegisterView.TabIndex = 43
        '
        'grdCheckRegister
        '
        Me.grdCheckRegister.AllowUserToAddRows = False
        Me.grdCheckRegister.AllowUserToDeleteRows = False
        Me.grdCheckRegister.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCheckRegister.BackgroundColor = System.Drawing.Color.White
        Me.grdCheckRegister.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCheckRegister.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.grdCheckRegister.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCheckRegister.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GUID, Me.ZalledorTransaction, Me.TransDate, Me.colCategory, Me.Description, Me.DebitAmount, Me.CreditAmount, Me.colAttachment, Me.Reconciled, Me.colRegisterBalance, Me.colVoid})
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCheckRegister.DefaultCellStyle = DataGridViewCellStyle56
        Me.grdCheckRegister.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.HelpProvider1.SetHelpKeyword(Me.grdCheckRegister, "460")
        Me.HelpProvider1.SetHelpNavigator(Me.grdCheckRegister, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdCheckRegister.Location = New System.Drawing.Point(4, 249)
        Me.grdCheckRegister.MultiSelect = False
        Me.grdCheckRegister.Name = "grdCheckRegister"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCheckRegister.RowHeadersDefaultCellStyle = DataGridViewCellStyle54
        Me.grdCheckRegister.RowHeadersVisible = False
        Me.grdCheckRegister.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCheckRegister.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCheckRegister.ShowEditingIcon = False
        Me.HelpProvider1.SetShowHelp(Me.grdCheckRegister, True)
        Me.grdCheckRegister.Size = New System.Drawing.Size(796, 285)
        Me.grdCheckRegister.TabIndex = 50
        '
        'GUID
        '
        Me.GUID.Frozen = True
        Me.GUID.HeaderText = "GUID"
        Me.GUID.Name = "GUID"
        Me.GUID.ReadOnly = True
        Me.GUID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GUID.Visible = False
        '
        'ZalledorTransaction
        '
        Me.ZalledorTransaction.HeaderText = "Transaction"
        Me.ZalledorTransaction.Name = "ZalledorTransaction"
        Me.ZalledorTransaction.ReadOnly = True
        Me.ZalledorTransaction.Width = 75
        '
        'TransDate
        '
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.Format = "d"
        DataGridViewCellStyle52.NullValue = Nothing
        Me.TransDate.DefaultCellStyle = DataGridViewCellStyle52
        Me.TransDate.HeaderText = "Date"
        Me.TransDate.Name = "TransDate"
        Me.TransDate.ReadOnly = True
        ' Mono raises no SortCompare; its own sort compares cells as dates only when their ValueType is Date.
        Me.TransDate.CellTemplate.ValueType = GetType(Date)
        '
        'colCategory
        '
        Me.colCategory.HeaderText = "Category"
        Me.colCategory.Name = "colCategory"
        Me.colCategory.ReadOnly = True
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.LinkColor = System.Drawing.Color.Blue
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Description.TrackVisitedState = False
        Me.Description.VisitedLinkColor = System.Drawing.Color.Blue
        Me.Description.Width = 250
        '
        'DebitAmount
        '
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "C2"
        DataGridViewCellStyle53.NullValue = Nothing
        Me.DebitAmount.DefaultCellStyle = DataGridViewCellStyle53
        Me.DebitAmount.HeaderText = "Payment"
        Me.DebitAmount.Name = "DebitAmount"
        Me.DebitAmount.ReadOnly = True
        Me.DebitAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CreditAmount
        '
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Format = "C2"
        DataGridViewCellStyle55.NullValue = Nothing
        Me.CreditAmount.DefaultCellStyle = DataGridViewCellStyle55
        Me.CreditAmount.HeaderText = "Deposit"
        Me.CreditAmount.Name = "CreditAmount"
        Me.CreditAmount.ReadOnly = True
        Me.CreditAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colAttachment
        '
        Me.colAttachment.HeaderText = "A"
        Me.colAttachment.Name = "colAttachment"
        Me.colAttachment.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAttachment.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colAttachment.ToolTipText = "Attachments"
        Me.colAttachment.Visible = False
        Me.colAttachment.Width = 20
        '
        'Reconciled
        '
        Me.Reconciled.HeaderText = "√"
        Me.Reconciled.Name = "Reconciled"
        Me.Reconciled.ReadOnly = True
        Me.Reconciled.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Reconciled.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Reconciled.ToolTipText = "Reconciled"
        Me.Reconciled.Width = 20
        '
        'colRegisterBalance
        '
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colRegisterBalance.DefaultCellStyle = DataGridViewCellStyle57
        Me.colRegisterBalance.HeaderText = "Balance"
        Me.colRegisterBalance.Name = "colRegisterBalance"
        Me.colRegisterBalance.ReadOnly = True
        Me.colRegisterBalance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colVoid
        '
        Me.colVoid.HeaderText = "Void"
        Me.colVoid.Name = "colVoid"
        Me.colVoid.Visible = False
        '
        'frmCheckRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 534)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlAccountRegister)
        Me.MinimizeBox = False
        Me.Name = "frmCheckRegister"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Account Register"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlAccountRegister.ResumeLayout(False)
        Me.pnlAccountRegister.PerformLayout()
        Me.tabctrlTransactions.ResumeLayout(False)
        Me.tabPayment.ResumeLayout(False)
        Me.tabPayment.PerformLayout()
        Me.tabDeposit.ResumeLayout(False)
        Me.tabDeposit.PerformLayout()
        Me.tabTransfer.ResumeLayout(False)
        Me.tabTransfer.PerformLayout()
        Me.tabSearch.ResumeLayout(False)
        Me.tabSearch.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdCheckRegister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
