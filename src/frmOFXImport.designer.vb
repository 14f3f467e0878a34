<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOFXImport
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
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnProcessFile = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.progressBusy = New System.Windows.Forms.ToolStripProgressBar()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblFromFile = New System.Windows.Forms.Label()
        Me.grdFromTransactionFile = New System.Windows.Forms.DataGridView()
        Me.lblFromSyreTec = New System.Windows.Forms.Label()
        Me.grdFromSyreTec = New System.Windows.Forms.DataGridView()
        Me.colZalledorGUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZalledorDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZalledorTransDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZalledorTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZalledorCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZalledorDebitAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZalledorCreditAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZalledorReconciled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblSelectTransactionFile = New System.Windows.Forms.Label()
        Me.btnUpdateAcct = New System.Windows.Forms.Button()
        Me.backgrndwork = New System.ComponentModel.BackgroundWorker()
        Me.btnSelectAccount = New System.Windows.Forms.Button()
        Me.grpboxFileInformation = New System.Windows.Forms.GroupBox()
        Me.lblAvailableCredit = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblAcctBalance = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTransFileCreateDate = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTransEndDate = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTransStartDate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAcctNumber = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblAcctType = New System.Windows.Forms.Label()
        Me.lblAcctNumber1 = New System.Windows.Forms.Label()
        Me.lblAcctType1 = New System.Windows.Forms.Label()
        Me.lblCompanyName1 = New System.Windows.Forms.Label()
        Me.grpboxZalledorAcctInfo = New System.Windows.Forms.GroupBox()
        Me.lblZalledorAcctName = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblZalledorAcctNumber = New System.Windows.Forms.Label()
        Me.lblZalledorCompanyName = New System.Windows.Forms.Label()
        Me.lblZalledorAcctType = New System.Windows.Forms.Label()
        Me.lblInstitution = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lblInputFile = New System.Windows.Forms.Label()
        Me.cmbImportFilter = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.colFileAction = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colFileDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFileTransDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFileTransType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFileTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFileCategory = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colFileDebitAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFileCreditAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFileNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdFromTransactionFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFromSyreTec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxFileInformation.SuspendLayout()
        Me.grpboxZalledorAcctInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnProcessFile
        '
        Me.btnProcessFile.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnProcessFile, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.btnProcessFile, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnProcessFile.Location = New System.Drawing.Point(515, 9)
        Me.btnProcessFile.Name = "btnProcessFile"
        Me.HelpProvider1.SetShowHelp(Me.btnProcessFile, True)
        Me.btnProcessFile.Size = New System.Drawing.Size(75, 23)
        Me.btnProcessFile.TabIndex = 2
        Me.btnProcessFile.Text = "Read file"
        Me.btnProcessFile.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatus, Me.progressBusy})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 498)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(906, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txtStatus
        '
        Me.txtStatus.AutoSize = False
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(300, 17)
        Me.txtStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'progressBusy
        '
        Me.progressBusy.Name = "progressBusy"
        Me.progressBusy.Size = New System.Drawing.Size(200, 16)
        Me.progressBusy.Step = 1
        '
        'btnBrowse
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnBrowse, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnBrowse.Location = New System.Drawing.Point(403, 8)
        Me.btnBrowse.Name = "btnBrowse"
        Me.HelpProvider1.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider1.SetHelpKeyword(Me.btnClose, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.btnClose, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnClose.Location = New System.Drawing.Point(819, 472)
        Me.btnClose.Name = "btnClose"
        Me.HelpProvider1.SetShowHelp(Me.btnClose, True)
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 181)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFromFile)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdFromTransactionFile)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblFromSyreTec)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdFromSyreTec)
        Me.SplitContainer1.Size = New System.Drawing.Size(906, 285)
        Me.SplitContainer1.SplitterDistance = 422
        Me.SplitContainer1.TabIndex = 10
        '
        'lblFromFile
        '
        Me.lblFromFile.AutoSize = True
        Me.lblFromFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromFile.Location = New System.Drawing.Point(3, 5)
        Me.lblFromFile.Name = "lblFromFile"
        Me.lblFromFile.Size = New System.Drawing.Size(126, 13)
        Me.lblFromFile.TabIndex = 12
        Me.lblFromFile.Text = "From Transaction file"
        '
        'grdFromTransactionFile
        '
        Me.grdFromTransactionFile.AllowUserToAddRows = False
        Me.grdFromTransactionFile.AllowUserToDeleteRows = False
        Me.grdFromTransactionFile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFromTransactionFile.BackgroundColor = System.Drawing.Color.White
        Me.grdFromTransactionFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFromTransactionFile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.grdFromTransactionFile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFromTransactionFile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFileAction, Me.colFileDescription, Me.colFileTransDate, Me.colFileTransType, Me.colFileTransaction, Me.colFileCategory, Me.colFileDebitAmount, Me.colFileCreditAmount, Me.colFileNotes})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFromTransactionFile.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdFromTransactionFile.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.HelpProvider1.SetHelpKeyword(Me.grdFromTransactionFile, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.grdFromTransactionFile, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdFromTransactionFile.Location = New System.Drawing.Point(0, 21)
        Me.grdFromTransactionFile.MultiSelect = False
        Me.grdFromTransactionFile.Name = "grdFromTransactionFile"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFromTransactionFile.RowHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.grdFromTransactionFile.RowHeadersVisible = False
        Me.grdFromTransactionFile.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFromTransactionFile.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFromTransactionFile.ShowEditingIcon = False
        Me.HelpProvider1.SetShowHelp(Me.grdFromTransactionFile, True)
        Me.grdFromTransactionFile.Size = New System.Drawing.Size(420, 264)
        Me.grdFromTransactionFile.TabIndex = 4
        '
        'lblFromSyreTec
        '
        Me.lblFromSyreTec.AutoSize = True
        Me.lblFromSyreTec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromSyreTec.Location = New System.Drawing.Point(5, 5)
        Me.lblFromSyreTec.Name = "lblFromSyreTec"
        Me.lblFromSyreTec.Size = New System.Drawing.Size(112, 13)
        Me.lblFromSyreTec.TabIndex = 12
        Me.lblFromSyreTec.Text = "From SyreTec"
        '
        'grdFromSyreTec
        '
        Me.grdFromSyreTec.AllowUserToAddRows = False
        Me.grdFromSyreTec.AllowUserToDeleteRows = False
        Me.grdFromSyreTec.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFromSyreTec.BackgroundColor = System.Drawing.Color.White
        Me.grdFromSyreTec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFromSyreTec.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.grdFromSyreTec.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFromSyreTec.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colZalledorGUID, Me.colZalledorDescription, Me.colZalledorTransDate, Me.colZalledorTransaction, Me.colZalledorCategory, Me.colZalledorDebitAmount, Me.colZalledorCreditAmount, Me.colZalledorReconciled})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFromSyreTec.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdFromSyreTec.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.HelpProvider1.SetHelpKeyword(Me.grdFromSyreTec, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.grdFromSyreTec, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdFromSyreTec.Location = New System.Drawing.Point(0, 21)
        Me.grdFromSyreTec.MultiSelect = False
        Me.grdFromSyreTec.Name = "grdFromSyreTec"
        Me.grdFromSyreTec.ReadOnly = True
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFromSyreTec.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.grdFromSyreTec.RowHeadersVisible = False
        Me.grdFromSyreTec.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFromSyreTec.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFromSyreTec.ShowEditingIcon = False
        Me.HelpProvider1.SetShowHelp(Me.grdFromSyreTec, True)
        Me.grdFromSyreTec.Size = New System.Drawing.Size(480, 264)
        Me.grdFromSyreTec.TabIndex = 10
        '
        'colZalledorGUID
        '
        Me.colZalledorGUID.Frozen = True
        Me.colZalledorGUID.HeaderText = "GUID"
        Me.colZalledorGUID.Name = "colZalledorGUID"
        Me.colZalledorGUID.ReadOnly = True
        Me.colZalledorGUID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colZalledorGUID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZalledorGUID.Visible = False
        '
        'colZalledorDescription
        '
        Me.colZalledorDescription.HeaderText = "Description"
        Me.colZalledorDescription.Name = "colZalledorDescription"
        Me.colZalledorDescription.ReadOnly = True
        Me.colZalledorDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colZalledorDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZalledorDescription.Width = 250
        '
        'colZalledorTransDate
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colZalledorTransDate.DefaultCellStyle = DataGridViewCellStyle6
        Me.colZalledorTransDate.HeaderText = "Date"
        Me.colZalledorTransDate.Name = "colZalledorTransDate"
        Me.colZalledorTransDate.ReadOnly = True
        Me.colZalledorTransDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colZalledorTransaction
        '
        Me.colZalledorTransaction.HeaderText = "Transaction"
        Me.colZalledorTransaction.Name = "colZalledorTransaction"
        Me.colZalledorTransaction.ReadOnly = True
        Me.colZalledorTransaction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZalledorTransaction.Width = 75
        '
        'colZalledorCategory
        '
        Me.colZalledorCategory.HeaderText = "Category"
        Me.colZalledorCategory.Name = "colZalledorCategory"
        Me.colZalledorCategory.ReadOnly = True
        Me.colZalledorCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colZalledorCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colZalledorDebitAmount
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colZalledorDebitAmount.DefaultCellStyle = DataGridViewCellStyle3
        Me.colZalledorDebitAmount.HeaderText = "Payment"
        Me.colZalledorDebitAmount.Name = "colZalledorDebitAmount"
        Me.colZalledorDebitAmount.ReadOnly = True
        Me.colZalledorDebitAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colZalledorDebitAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colZalledorCreditAmount
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "C2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colZalledorCreditAmount.DefaultCellStyle = DataGridViewCellStyle7
        Me.colZalledorCreditAmount.HeaderText = "Deposit"
        Me.colZalledorCreditAmount.Name = "colZalledorCreditAmount"
        Me.colZalledorCreditAmount.ReadOnly = True
        Me.colZalledorCreditAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colZalledorCreditAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colZalledorReconciled
        '
        Me.colZalledorReconciled.HeaderText = "√"
        Me.colZalledorReconciled.Name = "colZalledorReconciled"
        Me.colZalledorReconciled.ReadOnly = True
        Me.colZalledorReconciled.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colZalledorReconciled.ToolTipText = "Reconciled"
        Me.colZalledorReconciled.Width = 20
        '
        'lblSelectTransactionFile
        '
        Me.lblSelectTransactionFile.AutoSize = True
        Me.lblSelectTransactionFile.Location = New System.Drawing.Point(6, 14)
        Me.lblSelectTransactionFile.Name = "lblSelectTransactionFile"
        Me.lblSelectTransactionFile.Size = New System.Drawing.Size(131, 13)
        Me.lblSelectTransactionFile.TabIndex = 11
        Me.lblSelectTransactionFile.Text = "Transaction file to process"
        '
        'btnUpdateAcct
        '
        Me.btnUpdateAcct.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnUpdateAcct, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.btnUpdateAcct, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnUpdateAcct.Location = New System.Drawing.Point(624, 10)
        Me.btnUpdateAcct.Name = "btnUpdateAcct"
        Me.HelpProvider1.SetShowHelp(Me.btnUpdateAcct, True)
        Me.btnUpdateAcct.Size = New System.Drawing.Size(117, 23)
        Me.btnUpdateAcct.TabIndex = 3
        Me.btnUpdateAcct.Text = "Import to Account"
        Me.btnUpdateAcct.UseVisualStyleBackColor = True
        '
        'backgrndwork
        '
        Me.backgrndwork.WorkerReportsProgress = True
        '
        'btnSelectAccount
        '
        Me.btnSelectAccount.Location = New System.Drawing.Point(803, 10)
        Me.btnSelectAccount.Name = "btnSelectAccount"
        Me.btnSelectAccount.Size = New System.Drawing.Size(91, 23)
        Me.btnSelectAccount.TabIndex = 29
        Me.btnSelectAccount.Text = "Select Account"
        Me.btnSelectAccount.UseVisualStyleBackColor = True
        Me.btnSelectAccount.Visible = False
        '
        'grpboxFileInformation
        '
        Me.grpboxFileInformation.BackColor = System.Drawing.SystemColors.Control
        Me.grpboxFileInformation.Controls.Add(Me.lblAvailableCredit)
        Me.grpboxFileInformation.Controls.Add(Me.Label6)
        Me.grpboxFileInformation.Controls.Add(Me.lblAcctBalance)
        Me.grpboxFileInformation.Controls.Add(Me.Label5)
        Me.grpboxFileInformation.Controls.Add(Me.lblTransFileCreateDate)
        Me.grpboxFileInformation.Controls.Add(Me.Label4)
        Me.grpboxFileInformation.Controls.Add(Me.lblTransEndDate)
        Me.grpboxFileInformation.Controls.Add(Me.Label3)
        Me.grpboxFileInformation.Controls.Add(Me.lblTransStartDate)
        Me.grpboxFileInformation.Controls.Add(Me.Label2)
        Me.grpboxFileInformation.Controls.Add(Me.lblAcctNumber)
        Me.grpboxFileInformation.Controls.Add(Me.lblCompanyName)
        Me.grpboxFileInformation.Controls.Add(Me.lblAcctType)
        Me.grpboxFileInformation.Controls.Add(Me.lblAcctNumber1)
        Me.grpboxFileInformation.Controls.Add(Me.lblAcctType1)
        Me.grpboxFileInformation.Controls.Add(Me.lblCompanyName1)
        Me.grpboxFileInformation.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grpboxFileInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpboxFileInformation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpboxFileInformation.Location = New System.Drawing.Point(6, 36)
        Me.grpboxFileInformation.Name = "grpboxFileInformation"
        Me.grpboxFileInformation.Size = New System.Drawing.Size(439, 116)
        Me.grpboxFileInformation.TabIndex = 30
        Me.grpboxFileInformation.TabStop = False
        Me.grpboxFileInformation.Text = "Transaction File Information"
        '
        'lblAvailableCredit
        '
        Me.lblAvailableCredit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAvailableCredit.Location = New System.Drawing.Point(105, 95)
        Me.lblAvailableCredit.Name = "lblAvailableCredit"
        Me.lblAvailableCredit.Size = New System.Drawing.Size(151, 15)
        Me.lblAvailableCredit.TabIndex = 43
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 15)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Available Credit:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAcctBalance
        '
        Me.lblAcctBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAcctBalance.Location = New System.Drawing.Point(105, 75)
        Me.lblAcctBalance.Name = "lblAcctBalance"
        Me.lblAcctBalance.Size = New System.Drawing.Size(151, 15)
        Me.lblAcctBalance.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 15)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Account Balance:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTransFileCreateDate
        '
        Me.lblTransFileCreateDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTransFileCreateDate.Location = New System.Drawing.Point(335, 75)
        Me.lblTransFileCreateDate.Name = "lblTransFileCreateDate"
        Me.lblTransFileCreateDate.Size = New System.Drawing.Size(94, 15)
        Me.lblTransFileCreateDate.TabIndex = 39
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(262, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 27)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "File Creation Date:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTransEndDate
        '
        Me.lblTransEndDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTransEndDate.Location = New System.Drawing.Point(335, 35)
        Me.lblTransEndDate.Name = "lblTransEndDate"
        Me.lblTransEndDate.Size = New System.Drawing.Size(94, 15)
        Me.lblTransEndDate.TabIndex = 37
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(268, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 15)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "End Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTransStartDate
        '
        Me.lblTransStartDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTransStartDate.Location = New System.Drawing.Point(335, 16)
        Me.lblTransStartDate.Name = "lblTransStartDate"
        Me.lblTransStartDate.Size = New System.Drawing.Size(94, 15)
        Me.lblTransStartDate.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(271, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Start Date:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAcctNumber
        '
        Me.lblAcctNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAcctNumber.Location = New System.Drawing.Point(105, 35)
        Me.lblAcctNumber.Name = "lblAcctNumber"
        Me.lblAcctNumber.Size = New System.Drawing.Size(151, 15)
        Me.lblAcctNumber.TabIndex = 33
        '
        'lblCompanyName
        '
        Me.lblCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompanyName.Location = New System.Drawing.Point(105, 16)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(151, 15)
        Me.lblCompanyName.TabIndex = 32
        '
        'lblAcctType
        '
        Me.lblAcctType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAcctType.Location = New System.Drawing.Point(105, 55)
        Me.lblAcctType.Name = "lblAcctType"
        Me.lblAcctType.Size = New System.Drawing.Size(151, 15)
        Me.lblAcctType.TabIndex = 31
        '
        'lblAcctNumber1
        '
        Me.lblAcctNumber1.Location = New System.Drawing.Point(10, 35)
        Me.lblAcctNumber1.Name = "lblAcctNumber1"
        Me.lblAcctNumber1.Size = New System.Drawing.Size(90, 15)
        Me.lblAcctNumber1.TabIndex = 30
        Me.lblAcctNumber1.Text = "Account Number:"
        Me.lblAcctNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAcctType1
        '
        Me.lblAcctType1.Location = New System.Drawing.Point(10, 55)
        Me.lblAcctType1.Name = "lblAcctType1"
        Me.lblAcctType1.Size = New System.Drawing.Size(90, 15)
        Me.lblAcctType1.TabIndex = 29
        Me.lblAcctType1.Text = "Account Type:"
        Me.lblAcctType1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompanyName1
        '
        Me.lblCompanyName1.Location = New System.Drawing.Point(10, 16)
        Me.lblCompanyName1.Name = "lblCompanyName1"
        Me.lblCompanyName1.Size = New System.Drawing.Size(90, 15)
        Me.lblCompanyName1.TabIndex = 28
        Me.lblCompanyName1.Text = "Company Name:"
        Me.lblCompanyName1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpboxZalledorAcctInfo
        '
        Me.grpboxZalledorAcctInfo.Controls.Add(Me.lblZalledorAcctName)
        Me.grpboxZalledorAcctInfo.Controls.Add(Me.Label8)
        Me.grpboxZalledorAcctInfo.Controls.Add(Me.lblZalledorAcctNumber)
        Me.grpboxZalledorAcctInfo.Controls.Add(Me.lblZalledorCompanyName)
        Me.grpboxZalledorAcctInfo.Controls.Add(Me.lblZalledorAcctType)
        Me.grpboxZalledorAcctInfo.Controls.Add(Me.lblInstitution)
        Me.grpboxZalledorAcctInfo.Controls.Add(Me.lblType)
        Me.grpboxZalledorAcctInfo.Controls.Add(Me.Label1)
        Me.grpboxZalledorAcctInfo.Location = New System.Drawing.Point(452, 36)
        Me.grpboxZalledorAcctInfo.Name = "grpboxZalledorAcctInfo"
        Me.grpboxZalledorAcctInfo.Size = New System.Drawing.Size(266, 116)
        Me.grpboxZalledorAcctInfo.TabIndex = 31
        Me.grpboxZalledorAcctInfo.TabStop = False
        Me.grpboxZalledorAcctInfo.Text = "SyreTec Account Information"
        '
        'lblZalledorAcctName
        '
        Me.lblZalledorAcctName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZalledorAcctName.Location = New System.Drawing.Point(100, 85)
        Me.lblZalledorAcctName.Name = "lblZalledorAcctName"
        Me.lblZalledorAcctName.Size = New System.Drawing.Size(151, 15)
        Me.lblZalledorAcctName.TabIndex = 38
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(13, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 34)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Friendly Account Name:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZalledorAcctNumber
        '
        Me.lblZalledorAcctNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZalledorAcctNumber.Location = New System.Drawing.Point(100, 35)
        Me.lblZalledorAcctNumber.Name = "lblZalledorAcctNumber"
        Me.lblZalledorAcctNumber.Size = New System.Drawing.Size(151, 15)
        Me.lblZalledorAcctNumber.TabIndex = 36
        '
        'lblZalledorCompanyName
        '
        Me.lblZalledorCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZalledorCompanyName.Location = New System.Drawing.Point(100, 16)
        Me.lblZalledorCompanyName.Name = "lblZalledorCompanyName"
        Me.lblZalledorCompanyName.Size = New System.Drawing.Size(151, 15)
        Me.lblZalledorCompanyName.TabIndex = 35
        '
        'lblZalledorAcctType
        '
        Me.lblZalledorAcctType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZalledorAcctType.Location = New System.Drawing.Point(100, 55)
        Me.lblZalledorAcctType.Name = "lblZalledorAcctType"
        Me.lblZalledorAcctType.Size = New System.Drawing.Size(151, 15)
        Me.lblZalledorAcctType.TabIndex = 34
        '
        'lblInstitution
        '
        Me.lblInstitution.AutoSize = True
        Me.lblInstitution.Location = New System.Drawing.Point(9, 17)
        Me.lblInstitution.Name = "lblInstitution"
        Me.lblInstitution.Size = New System.Drawing.Size(85, 13)
        Me.lblInstitution.TabIndex = 17
        Me.lblInstitution.Text = "Company Name:"
        Me.lblInstitution.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(17, 56)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(77, 13)
        Me.lblType.TabIndex = 16
        Me.lblType.Text = "Account Type:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Account Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInputFile
        '
        Me.lblInputFile.AutoEllipsis = True
        Me.lblInputFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInputFile.Location = New System.Drawing.Point(144, 10)
        Me.lblInputFile.Name = "lblInputFile"
        Me.lblInputFile.Size = New System.Drawing.Size(253, 21)
        Me.lblInputFile.TabIndex = 32
        Me.lblInputFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbImportFilter
        '
        Me.cmbImportFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImportFilter.FormattingEnabled = True
        Me.cmbImportFilter.Items.AddRange(New Object() {"", "Add", "Ignore", "Reconcile"})
        Me.cmbImportFilter.Location = New System.Drawing.Point(47, 158)
        Me.cmbImportFilter.Name = "cmbImportFilter"
        Me.cmbImportFilter.Size = New System.Drawing.Size(144, 21)
        Me.cmbImportFilter.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Filter:"
        '
        'colFileAction
        '
        Me.colFileAction.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.colFileAction.Frozen = True
        Me.colFileAction.HeaderText = "Action"
        Me.colFileAction.Items.AddRange(New Object() {"Add", "Ignore", "Reconcile"})
        Me.colFileAction.Name = "colFileAction"
        Me.colFileAction.Width = 80
        '
        'colFileDescription
        '
        Me.colFileDescription.HeaderText = "Description"
        Me.colFileDescription.Name = "colFileDescription"
        Me.colFileDescription.ReadOnly = True
        Me.colFileDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFileDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFileDescription.Width = 250
        '
        'colFileTransDate
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colFileTransDate.DefaultCellStyle = DataGridViewCellStyle8
        Me.colFileTransDate.HeaderText = "Date"
        Me.colFileTransDate.Name = "colFileTransDate"
        Me.colFileTransDate.ReadOnly = True
        Me.colFileTransDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colFileTransType
        '
        Me.colFileTransType.HeaderText = "Type"
        Me.colFileTransType.Name = "colFileTransType"
        Me.colFileTransType.ReadOnly = True
        Me.colFileTransType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFileTransType.Visible = False
        '
        'colFileTransaction
        '
        Me.colFileTransaction.HeaderText = "Transaction"
        Me.colFileTransaction.Name = "colFileTransaction"
        Me.colFileTransaction.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFileTransaction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFileTransaction.Width = 75
        '
        'colFileCategory
        '
        Me.colFileCategory.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.colFileCategory.HeaderText = "Category"
        Me.colFileCategory.Name = "colFileCategory"
        Me.colFileCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFileCategory.Sorted = True
        '
        'colFileDebitAmount
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "C2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colFileDebitAmount.DefaultCellStyle = DataGridViewCellStyle4
        Me.colFileDebitAmount.HeaderText = "Payment"
        Me.colFileDebitAmount.Name = "colFileDebitAmount"
        Me.colFileDebitAmount.ReadOnly = True
        Me.colFileDebitAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFileDebitAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colFileCreditAmount
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "C2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.colFileCreditAmount.DefaultCellStyle = DataGridViewCellStyle9
        Me.colFileCreditAmount.HeaderText = "Deposit"
        Me.colFileCreditAmount.Name = "colFileCreditAmount"
        Me.colFileCreditAmount.ReadOnly = True
        Me.colFileCreditAmount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFileCreditAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colFileNotes
        '
        Me.colFileNotes.HeaderText = "Notes"
        Me.colFileNotes.Name = "colFileNotes"
        Me.colFileNotes.ReadOnly = True
        Me.colFileNotes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFileNotes.Visible = False
        '
        'frmOFXImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(906, 520)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbImportFilter)
        Me.Controls.Add(Me.lblInputFile)
        Me.Controls.Add(Me.grpboxZalledorAcctInfo)
        Me.Controls.Add(Me.grpboxFileInformation)
        Me.Controls.Add(Me.btnSelectAccount)
        Me.Controls.Add(Me.btnUpdateAcct)
        Me.Controls.Add(Me.lblSelectTransactionFile)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnProcessFile)
        Me.HelpProvider1.SetHelpKeyword(Me, "270")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MinimumSize = New System.Drawing.Size(922, 556)
        Me.Name = "frmOFXImport"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import Transaction File"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdFromTransactionFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFromSyreTec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxFileInformation.ResumeLayout(False)
        Me.grpboxZalledorAcctInfo.ResumeLayout(False)
        Me.grpboxZalledorAcctInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnProcessFile As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents grdFromTransactionFile As System.Windows.Forms.DataGridView
    Friend WithEvents grdFromSyreTec As System.Windows.Forms.DataGridView
    Friend WithEvents lblFromSyreTec As System.Windows.Forms.Label
    Friend WithEvents lblFromFile As System.Windows.Forms.Label
    Friend WithEvents lblSelectTransactionFile As System.Windows.Forms.Label
    Friend WithEvents btnUpdateAcct As System.Windows.Forms.Button
    Friend WithEvents progressBusy As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents backgrndwork As System.ComponentModel.BackgroundWorker
    Friend WithEvents colZalledorGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZalledorDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZalledorTransDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZalledorTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZalledorCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZalledorDebitAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZalledorCreditAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colZalledorReconciled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnSelectAccount As System.Windows.Forms.Button
    Friend WithEvents grpboxFileInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblAvailableCredit As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblAcctBalance As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTransFileCreateDate As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTransEndDate As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTransStartDate As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAcctNumber As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblAcctType As System.Windows.Forms.Label
    Friend WithEvents lblAcctNumber1 As System.Windows.Forms.Label
    Friend WithEvents lblAcctType1 As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName1 As System.Windows.Forms.Label
    Friend WithEvents grpboxZalledorAcctInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblZalledorAcctNumber As System.Windows.Forms.Label
    Friend WithEvents lblZalledorCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblZalledorAcctType As System.Windows.Forms.Label
    Friend WithEvents lblInstitution As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblZalledorAcctName As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblInputFile As System.Windows.Forms.Label
    Friend WithEvents cmbImportFilter As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents colFileAction As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colFileDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFileTransDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFileTransType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFileTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFileCategory As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colFileDebitAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFileCreditAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFileNotes As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
