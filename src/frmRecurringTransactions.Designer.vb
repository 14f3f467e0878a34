<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecurringTransactions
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
        Me.chkRecurringDepositUse4Budget = New System.Windows.Forms.CheckBox
        Me.lstvwRecurring = New System.Windows.Forms.ListView
        Me.colRecurringDescription = New System.Windows.Forms.ColumnHeader
        Me.colNextDate = New System.Windows.Forms.ColumnHeader
        Me.colRecurringAmount = New System.Windows.Forms.ColumnHeader
        Me.chkRecurringAutomatic = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbRecurringTransCategory = New System.Windows.Forms.ComboBox
        Me.lblAutoTransactions = New System.Windows.Forms.Label
        Me.lblAutoTransRecordGUID = New System.Windows.Forms.Label
        Me.lblAutoTransDescription = New System.Windows.Forms.Label
        Me.rdoRecurringTransTransferFrom = New System.Windows.Forms.RadioButton
        Me.rdoRecurringTransPayment = New System.Windows.Forms.RadioButton
        Me.cmbRecurringTransDescription = New System.Windows.Forms.ComboBox
        Me.rdoRecurringTransDeposit = New System.Windows.Forms.RadioButton
        Me.btnRecurringTransDelete = New System.Windows.Forms.Button
        Me.rdoRecurringTransTransferTo = New System.Windows.Forms.RadioButton
        Me.btnRecurringTransClear = New System.Windows.Forms.Button
        Me.txtRecurringTransAmount = New System.Windows.Forms.TextBox
        Me.btnRecurringTransAddUpdate = New System.Windows.Forms.Button
        Me.lblAutoTransAmount = New System.Windows.Forms.Label
        Me.lblAutoTransNotes = New System.Windows.Forms.Label
        Me.chkRecurringTransTaxItem = New System.Windows.Forms.CheckBox
        Me.txtRecurringTransNotes = New System.Windows.Forms.TextBox
        Me.datepickRecurringTransNextDate = New System.Windows.Forms.DateTimePicker
        Me.lblAutoTransRecurrence = New System.Windows.Forms.Label
        Me.lblAutoTransNextDate = New System.Windows.Forms.Label
        Me.numupdownRecurringTransRecurrence = New System.Windows.Forms.NumericUpDown
        Me.cmbRecurringTransRecurrence = New System.Windows.Forms.ComboBox
        Me.pnlRecurringTransactions = New System.Windows.Forms.Panel
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.numupdownRecurringTransRecurrence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRecurringTransactions.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkRecurringDepositUse4Budget
        '
        Me.chkRecurringDepositUse4Budget.AutoSize = True
        Me.chkRecurringDepositUse4Budget.BackColor = System.Drawing.Color.Transparent
        Me.chkRecurringDepositUse4Budget.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.chkRecurringDepositUse4Budget, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.chkRecurringDepositUse4Budget, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkRecurringDepositUse4Budget.Location = New System.Drawing.Point(560, 63)
        Me.chkRecurringDepositUse4Budget.Name = "chkRecurringDepositUse4Budget"
        Me.HelpProvider1.SetShowHelp(Me.chkRecurringDepositUse4Budget, True)
        Me.chkRecurringDepositUse4Budget.Size = New System.Drawing.Size(97, 17)
        Me.chkRecurringDepositUse4Budget.TabIndex = 31
        Me.chkRecurringDepositUse4Budget.Text = "Use for Budget"
        Me.chkRecurringDepositUse4Budget.UseVisualStyleBackColor = False
        '
        'lstvwRecurring
        '
        Me.lstvwRecurring.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstvwRecurring.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colRecurringDescription, Me.colNextDate, Me.colRecurringAmount})
        Me.lstvwRecurring.FullRowSelect = True
        Me.lstvwRecurring.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpKeyword(Me.lstvwRecurring, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.lstvwRecurring, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lstvwRecurring.HideSelection = False
        Me.lstvwRecurring.Location = New System.Drawing.Point(5, 23)
        Me.lstvwRecurring.MultiSelect = False
        Me.lstvwRecurring.Name = "lstvwRecurring"
        Me.HelpProvider1.SetShowHelp(Me.lstvwRecurring, True)
        Me.lstvwRecurring.Size = New System.Drawing.Size(309, 385)
        Me.lstvwRecurring.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstvwRecurring.TabIndex = 27
        Me.lstvwRecurring.UseCompatibleStateImageBehavior = False
        Me.lstvwRecurring.View = System.Windows.Forms.View.Details
        '
        'colRecurringDescription
        '
        Me.colRecurringDescription.Text = "Description"
        Me.colRecurringDescription.Width = 150
        '
        'colNextDate
        '
        Me.colNextDate.Text = "Next Date"
        Me.colNextDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colNextDate.Width = 75
        '
        'colRecurringAmount
        '
        Me.colRecurringAmount.Text = "Amount"
        Me.colRecurringAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colRecurringAmount.Width = 71
        '
        'chkRecurringAutomatic
        '
        Me.chkRecurringAutomatic.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkRecurringAutomatic, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.chkRecurringAutomatic, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkRecurringAutomatic.Location = New System.Drawing.Point(407, 219)
        Me.chkRecurringAutomatic.Name = "chkRecurringAutomatic"
        Me.HelpProvider1.SetShowHelp(Me.chkRecurringAutomatic, True)
        Me.chkRecurringAutomatic.Size = New System.Drawing.Size(272, 17)
        Me.chkRecurringAutomatic.TabIndex = 41
        Me.chkRecurringAutomatic.Text = "Automatically add to Account Register on Next Date"
        Me.chkRecurringAutomatic.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(348, 245)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Category:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbRecurringTransCategory
        '
        Me.cmbRecurringTransCategory.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbRecurringTransCategory, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbRecurringTransCategory, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbRecurringTransCategory.Location = New System.Drawing.Point(406, 242)
        Me.cmbRecurringTransCategory.Name = "cmbRecurringTransCategory"
        Me.HelpProvider1.SetShowHelp(Me.cmbRecurringTransCategory, True)
        Me.cmbRecurringTransCategory.Size = New System.Drawing.Size(143, 21)
        Me.cmbRecurringTransCategory.Sorted = True
        Me.cmbRecurringTransCategory.TabIndex = 42
        '
        'lblAutoTransactions
        '
        Me.lblAutoTransactions.AutoSize = True
        Me.lblAutoTransactions.Location = New System.Drawing.Point(3, 8)
        Me.lblAutoTransactions.Name = "lblAutoTransactions"
        Me.lblAutoTransactions.Size = New System.Drawing.Size(120, 13)
        Me.lblAutoTransactions.TabIndex = 29
        Me.lblAutoTransactions.Text = "Recurring Transactions:"
        '
        'lblAutoTransRecordGUID
        '
        Me.lblAutoTransRecordGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAutoTransRecordGUID.Location = New System.Drawing.Point(494, 376)
        Me.lblAutoTransRecordGUID.Name = "lblAutoTransRecordGUID"
        Me.lblAutoTransRecordGUID.Size = New System.Drawing.Size(33, 18)
        Me.lblAutoTransRecordGUID.TabIndex = 51
        Me.lblAutoTransRecordGUID.Visible = False
        '
        'lblAutoTransDescription
        '
        Me.lblAutoTransDescription.Location = New System.Drawing.Point(322, 111)
        Me.lblAutoTransDescription.Name = "lblAutoTransDescription"
        Me.lblAutoTransDescription.Size = New System.Drawing.Size(77, 13)
        Me.lblAutoTransDescription.TabIndex = 32
        Me.lblAutoTransDescription.Text = "Description:"
        Me.lblAutoTransDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoRecurringTransTransferFrom
        '
        Me.rdoRecurringTransTransferFrom.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.rdoRecurringTransTransferFrom, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.rdoRecurringTransTransferFrom, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoRecurringTransTransferFrom.Location = New System.Drawing.Point(493, 85)
        Me.rdoRecurringTransTransferFrom.Name = "rdoRecurringTransTransferFrom"
        Me.HelpProvider1.SetShowHelp(Me.rdoRecurringTransTransferFrom, True)
        Me.rdoRecurringTransTransferFrom.Size = New System.Drawing.Size(90, 17)
        Me.rdoRecurringTransTransferFrom.TabIndex = 34
        Me.rdoRecurringTransTransferFrom.TabStop = True
        Me.rdoRecurringTransTransferFrom.Text = "Transfer From"
        Me.rdoRecurringTransTransferFrom.UseVisualStyleBackColor = True
        '
        'rdoRecurringTransPayment
        '
        Me.rdoRecurringTransPayment.AutoSize = True
        Me.rdoRecurringTransPayment.Checked = True
        Me.HelpProvider1.SetHelpKeyword(Me.rdoRecurringTransPayment, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.rdoRecurringTransPayment, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoRecurringTransPayment.Location = New System.Drawing.Point(407, 62)
        Me.rdoRecurringTransPayment.Name = "rdoRecurringTransPayment"
        Me.HelpProvider1.SetShowHelp(Me.rdoRecurringTransPayment, True)
        Me.rdoRecurringTransPayment.Size = New System.Drawing.Size(66, 17)
        Me.rdoRecurringTransPayment.TabIndex = 28
        Me.rdoRecurringTransPayment.TabStop = True
        Me.rdoRecurringTransPayment.Text = "Payment"
        Me.rdoRecurringTransPayment.UseVisualStyleBackColor = True
        '
        'cmbRecurringTransDescription
        '
        Me.cmbRecurringTransDescription.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbRecurringTransDescription, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbRecurringTransDescription, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbRecurringTransDescription.Location = New System.Drawing.Point(406, 108)
        Me.cmbRecurringTransDescription.Name = "cmbRecurringTransDescription"
        Me.HelpProvider1.SetShowHelp(Me.cmbRecurringTransDescription, True)
        Me.cmbRecurringTransDescription.Size = New System.Drawing.Size(177, 21)
        Me.cmbRecurringTransDescription.TabIndex = 35
        '
        'rdoRecurringTransDeposit
        '
        Me.rdoRecurringTransDeposit.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.rdoRecurringTransDeposit, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.rdoRecurringTransDeposit, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoRecurringTransDeposit.Location = New System.Drawing.Point(493, 62)
        Me.rdoRecurringTransDeposit.Name = "rdoRecurringTransDeposit"
        Me.HelpProvider1.SetShowHelp(Me.rdoRecurringTransDeposit, True)
        Me.rdoRecurringTransDeposit.Size = New System.Drawing.Size(61, 17)
        Me.rdoRecurringTransDeposit.TabIndex = 30
        Me.rdoRecurringTransDeposit.TabStop = True
        Me.rdoRecurringTransDeposit.Text = "Deposit"
        Me.rdoRecurringTransDeposit.UseVisualStyleBackColor = True
        '
        'btnRecurringTransDelete
        '
        Me.btnRecurringTransDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnRecurringTransDelete.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnRecurringTransDelete, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.btnRecurringTransDelete, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnRecurringTransDelete.Location = New System.Drawing.Point(557, 332)
        Me.btnRecurringTransDelete.Name = "btnRecurringTransDelete"
        Me.HelpProvider1.SetShowHelp(Me.btnRecurringTransDelete, True)
        Me.btnRecurringTransDelete.Size = New System.Drawing.Size(73, 22)
        Me.btnRecurringTransDelete.TabIndex = 49
        Me.btnRecurringTransDelete.Text = "&Delete"
        Me.btnRecurringTransDelete.UseVisualStyleBackColor = False
        '
        'rdoRecurringTransTransferTo
        '
        Me.rdoRecurringTransTransferTo.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.rdoRecurringTransTransferTo, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.rdoRecurringTransTransferTo, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoRecurringTransTransferTo.Location = New System.Drawing.Point(407, 85)
        Me.rdoRecurringTransTransferTo.Name = "rdoRecurringTransTransferTo"
        Me.HelpProvider1.SetShowHelp(Me.rdoRecurringTransTransferTo, True)
        Me.rdoRecurringTransTransferTo.Size = New System.Drawing.Size(80, 17)
        Me.rdoRecurringTransTransferTo.TabIndex = 33
        Me.rdoRecurringTransTransferTo.TabStop = True
        Me.rdoRecurringTransTransferTo.Text = "Transfer To"
        Me.rdoRecurringTransTransferTo.UseVisualStyleBackColor = True
        '
        'btnRecurringTransClear
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnRecurringTransClear, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.btnRecurringTransClear, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnRecurringTransClear.Location = New System.Drawing.Point(467, 332)
        Me.btnRecurringTransClear.Name = "btnRecurringTransClear"
        Me.HelpProvider1.SetShowHelp(Me.btnRecurringTransClear, True)
        Me.btnRecurringTransClear.Size = New System.Drawing.Size(73, 22)
        Me.btnRecurringTransClear.TabIndex = 47
        Me.btnRecurringTransClear.Text = "&New"
        Me.btnRecurringTransClear.UseVisualStyleBackColor = True
        '
        'txtRecurringTransAmount
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtRecurringTransAmount, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.txtRecurringTransAmount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtRecurringTransAmount.Location = New System.Drawing.Point(406, 135)
        Me.txtRecurringTransAmount.Name = "txtRecurringTransAmount"
        Me.HelpProvider1.SetShowHelp(Me.txtRecurringTransAmount, True)
        Me.txtRecurringTransAmount.Size = New System.Drawing.Size(177, 20)
        Me.txtRecurringTransAmount.TabIndex = 36
        Me.txtRecurringTransAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnRecurringTransAddUpdate
        '
        Me.btnRecurringTransAddUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnRecurringTransAddUpdate.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnRecurringTransAddUpdate, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.btnRecurringTransAddUpdate, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnRecurringTransAddUpdate.Location = New System.Drawing.Point(377, 332)
        Me.btnRecurringTransAddUpdate.Name = "btnRecurringTransAddUpdate"
        Me.HelpProvider1.SetShowHelp(Me.btnRecurringTransAddUpdate, True)
        Me.btnRecurringTransAddUpdate.Size = New System.Drawing.Size(73, 22)
        Me.btnRecurringTransAddUpdate.TabIndex = 46
        Me.btnRecurringTransAddUpdate.Text = "&Add"
        Me.btnRecurringTransAddUpdate.UseVisualStyleBackColor = False
        '
        'lblAutoTransAmount
        '
        Me.lblAutoTransAmount.AutoSize = True
        Me.lblAutoTransAmount.Location = New System.Drawing.Point(353, 138)
        Me.lblAutoTransAmount.Name = "lblAutoTransAmount"
        Me.lblAutoTransAmount.Size = New System.Drawing.Size(46, 13)
        Me.lblAutoTransAmount.TabIndex = 39
        Me.lblAutoTransAmount.Text = "Amount:"
        Me.lblAutoTransAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAutoTransNotes
        '
        Me.lblAutoTransNotes.AutoSize = True
        Me.lblAutoTransNotes.Location = New System.Drawing.Point(362, 269)
        Me.lblAutoTransNotes.Name = "lblAutoTransNotes"
        Me.lblAutoTransNotes.Size = New System.Drawing.Size(38, 13)
        Me.lblAutoTransNotes.TabIndex = 50
        Me.lblAutoTransNotes.Text = "Notes:"
        Me.lblAutoTransNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRecurringTransTaxItem
        '
        Me.chkRecurringTransTaxItem.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkRecurringTransTaxItem, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.chkRecurringTransTaxItem, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkRecurringTransTaxItem.Location = New System.Drawing.Point(555, 244)
        Me.chkRecurringTransTaxItem.Name = "chkRecurringTransTaxItem"
        Me.HelpProvider1.SetShowHelp(Me.chkRecurringTransTaxItem, True)
        Me.chkRecurringTransTaxItem.Size = New System.Drawing.Size(67, 17)
        Me.chkRecurringTransTaxItem.TabIndex = 44
        Me.chkRecurringTransTaxItem.Text = "Tax Item"
        Me.chkRecurringTransTaxItem.UseVisualStyleBackColor = True
        '
        'txtRecurringTransNotes
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtRecurringTransNotes, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.txtRecurringTransNotes, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtRecurringTransNotes.Location = New System.Drawing.Point(406, 269)
        Me.txtRecurringTransNotes.Multiline = True
        Me.txtRecurringTransNotes.Name = "txtRecurringTransNotes"
        Me.HelpProvider1.SetShowHelp(Me.txtRecurringTransNotes, True)
        Me.txtRecurringTransNotes.Size = New System.Drawing.Size(177, 48)
        Me.txtRecurringTransNotes.TabIndex = 45
        '
        'datepickRecurringTransNextDate
        '
        Me.datepickRecurringTransNextDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.HelpProvider1.SetHelpKeyword(Me.datepickRecurringTransNextDate, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.datepickRecurringTransNextDate, System.Windows.Forms.HelpNavigator.TopicId)
        Me.datepickRecurringTransNextDate.Location = New System.Drawing.Point(406, 161)
        Me.datepickRecurringTransNextDate.Name = "datepickRecurringTransNextDate"
        Me.HelpProvider1.SetShowHelp(Me.datepickRecurringTransNextDate, True)
        Me.datepickRecurringTransNextDate.Size = New System.Drawing.Size(101, 20)
        Me.datepickRecurringTransNextDate.TabIndex = 37
        '
        'lblAutoTransRecurrence
        '
        Me.lblAutoTransRecurrence.AutoSize = True
        Me.lblAutoTransRecurrence.Location = New System.Drawing.Point(333, 189)
        Me.lblAutoTransRecurrence.Name = "lblAutoTransRecurrence"
        Me.lblAutoTransRecurrence.Size = New System.Drawing.Size(66, 13)
        Me.lblAutoTransRecurrence.TabIndex = 48
        Me.lblAutoTransRecurrence.Text = "Recurrence:"
        Me.lblAutoTransRecurrence.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAutoTransNextDate
        '
        Me.lblAutoTransNextDate.AutoSize = True
        Me.lblAutoTransNextDate.Location = New System.Drawing.Point(341, 163)
        Me.lblAutoTransNextDate.Name = "lblAutoTransNextDate"
        Me.lblAutoTransNextDate.Size = New System.Drawing.Size(58, 13)
        Me.lblAutoTransNextDate.TabIndex = 43
        Me.lblAutoTransNextDate.Text = "Next Date:"
        Me.lblAutoTransNextDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numupdownRecurringTransRecurrence
        '
        Me.HelpProvider1.SetHelpKeyword(Me.numupdownRecurringTransRecurrence, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.numupdownRecurringTransRecurrence, System.Windows.Forms.HelpNavigator.TopicId)
        Me.numupdownRecurringTransRecurrence.Location = New System.Drawing.Point(406, 187)
        Me.numupdownRecurringTransRecurrence.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.numupdownRecurringTransRecurrence.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numupdownRecurringTransRecurrence.Name = "numupdownRecurringTransRecurrence"
        Me.HelpProvider1.SetShowHelp(Me.numupdownRecurringTransRecurrence, True)
        Me.numupdownRecurringTransRecurrence.Size = New System.Drawing.Size(38, 20)
        Me.numupdownRecurringTransRecurrence.TabIndex = 38
        Me.numupdownRecurringTransRecurrence.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmbRecurringTransRecurrence
        '
        Me.cmbRecurringTransRecurrence.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecurringTransRecurrence.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbRecurringTransRecurrence, "180")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbRecurringTransRecurrence, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbRecurringTransRecurrence.Location = New System.Drawing.Point(454, 187)
        Me.cmbRecurringTransRecurrence.Name = "cmbRecurringTransRecurrence"
        Me.HelpProvider1.SetShowHelp(Me.cmbRecurringTransRecurrence, True)
        Me.cmbRecurringTransRecurrence.Size = New System.Drawing.Size(95, 21)
        Me.cmbRecurringTransRecurrence.TabIndex = 40
        '
        'pnlRecurringTransactions
        '
        Me.pnlRecurringTransactions.AutoScroll = True
        Me.pnlRecurringTransactions.AutoScrollMinSize = New System.Drawing.Size(711, 411)
        Me.pnlRecurringTransactions.BackColor = System.Drawing.Color.Transparent
        Me.pnlRecurringTransactions.Controls.Add(Me.txtRecurringTransNotes)
        Me.pnlRecurringTransactions.Controls.Add(Me.lstvwRecurring)
        Me.pnlRecurringTransactions.Controls.Add(Me.lblAutoTransactions)
        Me.pnlRecurringTransactions.Controls.Add(Me.chkRecurringDepositUse4Budget)
        Me.pnlRecurringTransactions.Controls.Add(Me.cmbRecurringTransRecurrence)
        Me.pnlRecurringTransactions.Controls.Add(Me.numupdownRecurringTransRecurrence)
        Me.pnlRecurringTransactions.Controls.Add(Me.chkRecurringAutomatic)
        Me.pnlRecurringTransactions.Controls.Add(Me.lblAutoTransNextDate)
        Me.pnlRecurringTransactions.Controls.Add(Me.Label6)
        Me.pnlRecurringTransactions.Controls.Add(Me.lblAutoTransRecurrence)
        Me.pnlRecurringTransactions.Controls.Add(Me.cmbRecurringTransCategory)
        Me.pnlRecurringTransactions.Controls.Add(Me.datepickRecurringTransNextDate)
        Me.pnlRecurringTransactions.Controls.Add(Me.chkRecurringTransTaxItem)
        Me.pnlRecurringTransactions.Controls.Add(Me.lblAutoTransRecordGUID)
        Me.pnlRecurringTransactions.Controls.Add(Me.lblAutoTransNotes)
        Me.pnlRecurringTransactions.Controls.Add(Me.lblAutoTransDescription)
        Me.pnlRecurringTransactions.Controls.Add(Me.lblAutoTransAmount)
        Me.pnlRecurringTransactions.Controls.Add(Me.rdoRecurringTransTransferFrom)
        Me.pnlRecurringTransactions.Controls.Add(Me.btnRecurringTransAddUpdate)
        Me.pnlRecurringTransactions.Controls.Add(Me.rdoRecurringTransPayment)
        Me.pnlRecurringTransactions.Controls.Add(Me.txtRecurringTransAmount)
        Me.pnlRecurringTransactions.Controls.Add(Me.cmbRecurringTransDescription)
        Me.pnlRecurringTransactions.Controls.Add(Me.btnRecurringTransClear)
        Me.pnlRecurringTransactions.Controls.Add(Me.rdoRecurringTransDeposit)
        Me.pnlRecurringTransactions.Controls.Add(Me.rdoRecurringTransTransferTo)
        Me.pnlRecurringTransactions.Controls.Add(Me.btnRecurringTransDelete)
        Me.pnlRecurringTransactions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRecurringTransactions.Location = New System.Drawing.Point(0, 0)
        Me.pnlRecurringTransactions.Name = "pnlRecurringTransactions"
        Me.pnlRecurringTransactions.Size = New System.Drawing.Size(711, 411)
        Me.pnlRecurringTransactions.TabIndex = 53
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'frmRecurringTransactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlRecurringTransactions)
        Me.HelpProvider1.SetHelpKeyword(Me, "180")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MinimizeBox = False
        Me.Name = "frmRecurringTransactions"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.Text = "Recurring Transactions"
        CType(Me.numupdownRecurringTransRecurrence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRecurringTransactions.ResumeLayout(False)
        Me.pnlRecurringTransactions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkRecurringDepositUse4Budget As System.Windows.Forms.CheckBox
    Friend WithEvents lstvwRecurring As System.Windows.Forms.ListView
    Friend WithEvents colRecurringDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNextDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRecurringAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkRecurringAutomatic As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbRecurringTransCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblAutoTransactions As System.Windows.Forms.Label
    Friend WithEvents lblAutoTransRecordGUID As System.Windows.Forms.Label
    Friend WithEvents lblAutoTransDescription As System.Windows.Forms.Label
    Friend WithEvents rdoRecurringTransTransferFrom As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRecurringTransPayment As System.Windows.Forms.RadioButton
    Friend WithEvents cmbRecurringTransDescription As System.Windows.Forms.ComboBox
    Friend WithEvents rdoRecurringTransDeposit As System.Windows.Forms.RadioButton
    Friend WithEvents btnRecurringTransDelete As System.Windows.Forms.Button
    Friend WithEvents rdoRecurringTransTransferTo As System.Windows.Forms.RadioButton
    Friend WithEvents btnRecurringTransClear As System.Windows.Forms.Button
    Friend WithEvents txtRecurringTransAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnRecurringTransAddUpdate As System.Windows.Forms.Button
    Friend WithEvents lblAutoTransAmount As System.Windows.Forms.Label
    Friend WithEvents lblAutoTransNotes As System.Windows.Forms.Label
    Friend WithEvents chkRecurringTransTaxItem As System.Windows.Forms.CheckBox
    Friend WithEvents txtRecurringTransNotes As System.Windows.Forms.TextBox
    Friend WithEvents datepickRecurringTransNextDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAutoTransRecurrence As System.Windows.Forms.Label
    Friend WithEvents lblAutoTransNextDate As System.Windows.Forms.Label
    Friend WithEvents numupdownRecurringTransRecurrence As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbRecurringTransRecurrence As System.Windows.Forms.ComboBox
    Friend WithEvents pnlRecurringTransactions As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
