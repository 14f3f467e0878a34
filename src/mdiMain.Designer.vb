<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mdiMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mdiMain))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint1 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint2 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint7 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint8 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint9 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint10 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint3 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint4 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint5 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint6 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint11 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim DataPoint12 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(CType(0, Double), CType(0, Double))
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrinterSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIncludeAutoTrans = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBillReminder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImportTransactionFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuChangeColors = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetFormColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetColors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackupRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubmnuBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusubmnuRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeZalledorDataLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuitemContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuitemRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuitemSolroVik = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuitemContactUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuitemAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.stsStatusMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stsProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.splitcontainerLeftNav = New System.Windows.Forms.SplitContainer()
        Me.lnklblNewAccount = New System.Windows.Forms.LinkLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lstvwPayRecurring = New System.Windows.Forms.ListView()
        Me.ColRecurPayDesc = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColRecurPayDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColRecurPayAmt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmbCurrentAccount = New System.Windows.Forms.ComboBox()
        Me.lblCurrentAccountLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCurrentBalance = New System.Windows.Forms.Label()
        Me.lblRecBalance = New System.Windows.Forms.Label()
        Me.lblBalanceLabel = New System.Windows.Forms.Label()
        Me.chartSpending = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lnklblTaxes = New System.Windows.Forms.LinkLabel()
        Me.lnklblBudget = New System.Windows.Forms.LinkLabel()
        Me.lnklblSpending = New System.Windows.Forms.LinkLabel()
        Me.lnklblAccountRegister = New System.Windows.Forms.LinkLabel()
        Me.lnklblAccountSummary = New System.Windows.Forms.LinkLabel()
        Me.lnklblCategories = New System.Windows.Forms.LinkLabel()
        Me.lnklblRecurring = New System.Windows.Forms.LinkLabel()
        Me.splitterMain = New System.Windows.Forms.Splitter()
        Me.lblCurrentAcctGUID = New System.Windows.Forms.Label()
        Me.systrayZalledor = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.systrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.systraySyreTec = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.systrayBillReminder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.systrayClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.F1Help = New System.Windows.Forms.HelpProvider()
        Me.clrDialogFormColor = New System.Windows.Forms.ColorDialog()
        Me.imglstZalledor = New System.Windows.Forms.ImageList(Me.components)
        Me.printdialog = New System.Windows.Forms.PrintDialog()
        Me.timerDailyProcess = New System.Windows.Forms.Timer(Me.components)
        Me.prntPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.panelLinks = New System.Windows.Forms.Panel()
        Me.lblGlobal = New System.Windows.Forms.Label()
        Me.lblAcctSpecific = New System.Windows.Forms.Label()
        Me.pagesetupSyreTec = New System.Windows.Forms.PageSetupDialog()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.panelMain.SuspendLayout()
        CType(Me.splitcontainerLeftNav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitcontainerLeftNav.Panel1.SuspendLayout()
        Me.splitcontainerLeftNav.Panel2.SuspendLayout()
        Me.splitcontainerLeftNav.SuspendLayout()
        CType(Me.chartSpending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.systrayMenu.SuspendLayout()
        Me.panelLinks.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.AccountsToolStripMenuItem, Me.mnuOptions, Me.WindowsMenu, Me.mnuHelp})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(883, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewAccount, Me.ImportToolStripMenuItem, Me.ToolStripSeparator4, Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPrinterSetup, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'mnuNewAccount
        '
        Me.mnuNewAccount.Name = "mnuNewAccount"
        Me.mnuNewAccount.Size = New System.Drawing.Size(200, 22)
        Me.mnuNewAccount.Text = "&New Account"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ImportToolStripMenuItem.Enabled = False
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ImportToolStripMenuItem.Text = "&Import SyreTec 2.0"
        Me.ImportToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(197, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Enabled = False
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(200, 22)
        Me.mnuPrint.Text = "&Print"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Enabled = False
        Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        Me.mnuPrintPreview.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(200, 22)
        Me.mnuPrintPreview.Text = "Print Pre&view"
        '
        'mnuPrinterSetup
        '
        Me.mnuPrinterSetup.Enabled = False
        Me.mnuPrinterSetup.Name = "mnuPrinterSetup"
        Me.mnuPrinterSetup.Size = New System.Drawing.Size(200, 22)
        Me.mnuPrinterSetup.Text = "Page &Setup"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(197, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'AccountsToolStripMenuItem
        '
        Me.AccountsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIncludeAutoTrans, Me.mnuBillReminder, Me.ToolStripSeparator6, Me.mnuImportTransactionFile})
        Me.AccountsToolStripMenuItem.Name = "AccountsToolStripMenuItem"
        Me.AccountsToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.AccountsToolStripMenuItem.Text = "&Accounts"
        '
        'mnuIncludeAutoTrans
        '
        Me.mnuIncludeAutoTrans.CheckOnClick = True
        Me.mnuIncludeAutoTrans.Name = "mnuIncludeAutoTrans"
        Me.mnuIncludeAutoTrans.Size = New System.Drawing.Size(252, 22)
        Me.mnuIncludeAutoTrans.Text = "Show &Pending Auto. Transactions"
        '
        'mnuBillReminder
        '
        Me.mnuBillReminder.CheckOnClick = True
        Me.mnuBillReminder.Name = "mnuBillReminder"
        Me.mnuBillReminder.Size = New System.Drawing.Size(252, 22)
        Me.mnuBillReminder.Text = "&Enable Bill Reminder"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(249, 6)
        '
        'mnuImportTransactionFile
        '
        Me.mnuImportTransactionFile.Name = "mnuImportTransactionFile"
        Me.mnuImportTransactionFile.Size = New System.Drawing.Size(252, 22)
        Me.mnuImportTransactionFile.Text = "&Import Transaction File"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChangePassword, Me.ToolStripSeparator7, Me.mnuChangeColors, Me.mnuBackupRestore, Me.mnuChangeZalledorDataLocation})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuChangePassword
        '
        Me.mnuChangePassword.Name = "mnuChangePassword"
        Me.mnuChangePassword.Size = New System.Drawing.Size(213, 22)
        Me.mnuChangePassword.Text = "Change Password"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(210, 6)
        '
        'mnuChangeColors
        '
        Me.mnuChangeColors.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetFormColorToolStripMenuItem, Me.mnuSetColors})
        Me.mnuChangeColors.Name = "mnuChangeColors"
        Me.mnuChangeColors.Size = New System.Drawing.Size(213, 22)
        Me.mnuChangeColors.Text = "Change Colors"
        '
        'SetFormColorToolStripMenuItem
        '
        Me.SetFormColorToolStripMenuItem.Name = "SetFormColorToolStripMenuItem"
        Me.SetFormColorToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SetFormColorToolStripMenuItem.Text = "Form Colors"
        '
        'mnuSetColors
        '
        Me.mnuSetColors.Name = "mnuSetColors"
        Me.mnuSetColors.Size = New System.Drawing.Size(201, 22)
        Me.mnuSetColors.Text = "Account Register Colors"
        '
        'mnuBackupRestore
        '
        Me.mnuBackupRestore.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnusubmnuBackup, Me.mnusubmnuRestore})
        Me.mnuBackupRestore.Name = "mnuBackupRestore"
        Me.mnuBackupRestore.Size = New System.Drawing.Size(213, 22)
        Me.mnuBackupRestore.Text = "Backup/Restore"
        '
        'mnusubmnuBackup
        '
        Me.mnusubmnuBackup.Name = "mnusubmnuBackup"
        Me.mnusubmnuBackup.Size = New System.Drawing.Size(113, 22)
        Me.mnusubmnuBackup.Text = "Backup"
        '
        'mnusubmnuRestore
        '
        Me.mnusubmnuRestore.Name = "mnusubmnuRestore"
        Me.mnusubmnuRestore.Size = New System.Drawing.Size(113, 22)
        Me.mnusubmnuRestore.Text = "Restore"
        '
        'mnuChangeZalledorDataLocation
        '
        Me.mnuChangeZalledorDataLocation.Name = "mnuChangeZalledorDataLocation"
        Me.mnuChangeZalledorDataLocation.Size = New System.Drawing.Size(213, 22)
        Me.mnuChangeZalledorDataLocation.Text = "Change Zalledor Data Location"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuitemContents, Me.ToolStripSeparator2, Me.mnuitemRegister, Me.mnuitemSolroVik, Me.mnuitemContactUs, Me.ToolStripSeparator1, Me.mnuitemAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuitemContents
        '
        Me.mnuitemContents.Name = "mnuitemContents"
        Me.mnuitemContents.Size = New System.Drawing.Size(140, 22)
        Me.mnuitemContents.Text = "Contents"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(137, 6)
        '
        'mnuitemRegister
        '
        Me.mnuitemRegister.Name = "mnuitemRegister"
        Me.mnuitemRegister.Size = New System.Drawing.Size(140, 22)
        Me.mnuitemRegister.Text = "Register"
        '
        'mnuitemSolroVik
        '
        Me.mnuitemSolroVik.Name = "mnuitemSolroVik"
        Me.mnuitemSolroVik.Size = New System.Drawing.Size(140, 22)
        Me.mnuitemSolroVik.Text = "SolroVik"
        '
        'mnuitemContactUs
        '
        Me.mnuitemContactUs.Name = "mnuitemContactUs"
        Me.mnuitemContactUs.Size = New System.Drawing.Size(140, 22)
        Me.mnuitemContactUs.Text = "Contact us"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(137, 6)
        '
        'mnuitemAbout
        '
        Me.mnuitemAbout.Name = "mnuitemAbout"
        Me.mnuitemAbout.Size = New System.Drawing.Size(140, 22)
        Me.mnuitemAbout.Text = "&About"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stsStatusMessage, Me.stsProgressBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 512)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(883, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'stsStatusMessage
        '
        Me.stsStatusMessage.AutoSize = False
        Me.stsStatusMessage.AutoToolTip = True
        Me.stsStatusMessage.BackColor = System.Drawing.Color.Transparent
        Me.stsStatusMessage.Name = "stsStatusMessage"
        Me.stsStatusMessage.Size = New System.Drawing.Size(400, 17)
        Me.stsStatusMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stsProgressBar
        '
        Me.stsProgressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.stsProgressBar.AutoSize = False
        Me.stsProgressBar.Name = "stsProgressBar"
        Me.stsProgressBar.Size = New System.Drawing.Size(200, 16)
        Me.stsProgressBar.Step = 1
        Me.stsProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'panelMain
        '
        Me.panelMain.Controls.Add(Me.splitcontainerLeftNav)
        Me.panelMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelMain.Location = New System.Drawing.Point(0, 24)
        Me.panelMain.MinimumSize = New System.Drawing.Size(234, 0)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(234, 488)
        Me.panelMain.TabIndex = 9
        '
        'splitcontainerLeftNav
        '
        Me.splitcontainerLeftNav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitcontainerLeftNav.Location = New System.Drawing.Point(0, 0)
        Me.splitcontainerLeftNav.Name = "splitcontainerLeftNav"
        Me.splitcontainerLeftNav.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitcontainerLeftNav.Panel1
        '
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.lnklblNewAccount)
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.Label21)
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.lstvwPayRecurring)
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.cmbCurrentAccount)
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.lblCurrentAccountLabel)
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.Label2)
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.lblCurrentBalance)
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.lblRecBalance)
        Me.splitcontainerLeftNav.Panel1.Controls.Add(Me.lblBalanceLabel)
        '
        'splitcontainerLeftNav.Panel2
        '
        Me.splitcontainerLeftNav.Panel2.Controls.Add(Me.chartSpending)
        Me.splitcontainerLeftNav.Size = New System.Drawing.Size(234, 488)
        Me.splitcontainerLeftNav.SplitterDistance = 277
        Me.splitcontainerLeftNav.TabIndex = 37
        '
        'lnklblNewAccount
        '
        Me.lnklblNewAccount.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnklblNewAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnklblNewAccount.AutoSize = True
        Me.lnklblNewAccount.Location = New System.Drawing.Point(155, 10)
        Me.lnklblNewAccount.Name = "lnklblNewAccount"
        Me.lnklblNewAccount.Size = New System.Drawing.Size(72, 13)
        Me.lnklblNewAccount.TabIndex = 43
        Me.lnklblNewAccount.TabStop = True
        Me.lnklblNewAccount.Text = "New Account"
        Me.lnklblNewAccount.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 119)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(117, 13)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Recurring Transactions"
        '
        'lstvwPayRecurring
        '
        Me.lstvwPayRecurring.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstvwPayRecurring.BackColor = System.Drawing.SystemColors.Control
        Me.lstvwPayRecurring.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColRecurPayDesc, Me.ColRecurPayDate, Me.ColRecurPayAmt})
        Me.lstvwPayRecurring.FullRowSelect = True
        Me.lstvwPayRecurring.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.F1Help.SetHelpKeyword(Me.lstvwPayRecurring, "250")
        Me.F1Help.SetHelpNavigator(Me.lstvwPayRecurring, System.Windows.Forms.HelpNavigator.TopicId)
        Me.F1Help.SetHelpString(Me.lstvwPayRecurring, "")
        Me.lstvwPayRecurring.HideSelection = False
        Me.lstvwPayRecurring.Location = New System.Drawing.Point(3, 135)
        Me.lstvwPayRecurring.MultiSelect = False
        Me.lstvwPayRecurring.Name = "lstvwPayRecurring"
        Me.F1Help.SetShowHelp(Me.lstvwPayRecurring, True)
        Me.lstvwPayRecurring.Size = New System.Drawing.Size(228, 139)
        Me.lstvwPayRecurring.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstvwPayRecurring.TabIndex = 37
        Me.lstvwPayRecurring.UseCompatibleStateImageBehavior = False
        Me.lstvwPayRecurring.View = System.Windows.Forms.View.Details
        '
        'ColRecurPayDesc
        '
        Me.ColRecurPayDesc.Text = "Description"
        Me.ColRecurPayDesc.Width = 100
        '
        'ColRecurPayDate
        '
        Me.ColRecurPayDate.Text = "Next Date"
        Me.ColRecurPayDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColRecurPayDate.Width = 75
        '
        'ColRecurPayAmt
        '
        Me.ColRecurPayAmt.Text = "Amount"
        Me.ColRecurPayAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColRecurPayAmt.Width = 71
        '
        'cmbCurrentAccount
        '
        Me.cmbCurrentAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCurrentAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrentAccount.FormattingEnabled = True
        Me.cmbCurrentAccount.Location = New System.Drawing.Point(3, 26)
        Me.cmbCurrentAccount.Name = "cmbCurrentAccount"
        Me.cmbCurrentAccount.Size = New System.Drawing.Size(225, 21)
        Me.cmbCurrentAccount.Sorted = True
        Me.cmbCurrentAccount.TabIndex = 36
        '
        'lblCurrentAccountLabel
        '
        Me.lblCurrentAccountLabel.AutoSize = True
        Me.lblCurrentAccountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentAccountLabel.Location = New System.Drawing.Point(6, 10)
        Me.lblCurrentAccountLabel.Name = "lblCurrentAccountLabel"
        Me.lblCurrentAccountLabel.Size = New System.Drawing.Size(87, 13)
        Me.lblCurrentAccountLabel.TabIndex = 35
        Me.lblCurrentAccountLabel.Text = "Current Account:"
        Me.lblCurrentAccountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(46, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 38)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Reconciled Balance:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrentBalance
        '
        Me.lblCurrentBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCurrentBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCurrentBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentBalance.Location = New System.Drawing.Point(114, 53)
        Me.lblCurrentBalance.Name = "lblCurrentBalance"
        Me.lblCurrentBalance.Size = New System.Drawing.Size(113, 27)
        Me.lblCurrentBalance.TabIndex = 40
        Me.lblCurrentBalance.Text = "$0.00"
        Me.lblCurrentBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRecBalance
        '
        Me.lblRecBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRecBalance.Location = New System.Drawing.Point(114, 89)
        Me.lblRecBalance.Name = "lblRecBalance"
        Me.lblRecBalance.Size = New System.Drawing.Size(113, 17)
        Me.lblRecBalance.TabIndex = 41
        Me.lblRecBalance.Text = "$0.00"
        Me.lblRecBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalanceLabel
        '
        Me.lblBalanceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBalanceLabel.AutoSize = True
        Me.lblBalanceLabel.Location = New System.Drawing.Point(59, 61)
        Me.lblBalanceLabel.Name = "lblBalanceLabel"
        Me.lblBalanceLabel.Size = New System.Drawing.Size(49, 13)
        Me.lblBalanceLabel.TabIndex = 39
        Me.lblBalanceLabel.Text = "Balance:"
        Me.lblBalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chartSpending
        '
        Me.chartSpending.BorderSkin.BackColor = System.Drawing.Color.Transparent
        Me.chartSpending.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea1.AxisY.LabelStyle.Format = "$0"
        ChartArea1.Name = "chartSpending"
        Me.chartSpending.ChartAreas.Add(ChartArea1)
        Me.chartSpending.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.AutoFitMinFontSize = 5
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.Name = "Legend1"
        Me.chartSpending.Legends.Add(Legend1)
        Me.chartSpending.Location = New System.Drawing.Point(0, 0)
        Me.chartSpending.Name = "chartSpending"
        Series1.ChartArea = "chartSpending"
        Series1.Color = System.Drawing.Color.Red
        Series1.CustomProperties = "DrawingStyle=Emboss"
        Series1.IsXValueIndexed = True
        Series1.Legend = "Legend1"
        Series1.LegendText = "Payments"
        Series1.MarkerSize = 2
        Series1.Name = "seriesSpending"
        DataPoint1.AxisLabel = "Jan"
        DataPoint1.Label = ""
        DataPoint2.AxisLabel = "Feb"
        DataPoint7.AxisLabel = "Mar"
        DataPoint7.LabelFormat = ""
        DataPoint8.AxisLabel = "Apr"
        DataPoint9.AxisLabel = "May"
        DataPoint10.AxisLabel = "Jun"
        Series1.Points.Add(DataPoint1)
        Series1.Points.Add(DataPoint2)
        Series1.Points.Add(DataPoint7)
        Series1.Points.Add(DataPoint8)
        Series1.Points.Add(DataPoint9)
        Series1.Points.Add(DataPoint10)
        Series2.ChartArea = "chartSpending"
        Series2.Color = System.Drawing.Color.Green
        Series2.CustomProperties = "DrawingStyle=Emboss"
        Series2.Legend = "Legend1"
        Series2.LegendText = "Deposits"
        Series2.Name = "seriesDeposit"
        Series2.Points.Add(DataPoint3)
        Series2.Points.Add(DataPoint4)
        Series2.Points.Add(DataPoint5)
        Series2.Points.Add(DataPoint6)
        Series2.Points.Add(DataPoint11)
        Series2.Points.Add(DataPoint12)
        Me.chartSpending.Series.Add(Series1)
        Me.chartSpending.Series.Add(Series2)
        Me.chartSpending.Size = New System.Drawing.Size(234, 207)
        Me.chartSpending.TabIndex = 36
        Title1.Name = "Title1"
        Title1.Text = "Account Monthly Trend"
        Me.chartSpending.Titles.Add(Title1)
        '
        'lnklblTaxes
        '
        Me.lnklblTaxes.AutoSize = True
        Me.lnklblTaxes.Location = New System.Drawing.Point(514, 26)
        Me.lnklblTaxes.Name = "lnklblTaxes"
        Me.lnklblTaxes.Size = New System.Drawing.Size(36, 13)
        Me.lnklblTaxes.TabIndex = 41
        Me.lnklblTaxes.TabStop = True
        Me.lnklblTaxes.Text = "Taxes"
        '
        'lnklblBudget
        '
        Me.lnklblBudget.AutoSize = True
        Me.lnklblBudget.Location = New System.Drawing.Point(467, 26)
        Me.lnklblBudget.Name = "lnklblBudget"
        Me.lnklblBudget.Size = New System.Drawing.Size(41, 13)
        Me.lnklblBudget.TabIndex = 40
        Me.lnklblBudget.TabStop = True
        Me.lnklblBudget.Text = "Budget"
        '
        'lnklblSpending
        '
        Me.lnklblSpending.AutoSize = True
        Me.lnklblSpending.Location = New System.Drawing.Point(409, 26)
        Me.lnklblSpending.Name = "lnklblSpending"
        Me.lnklblSpending.Size = New System.Drawing.Size(52, 13)
        Me.lnklblSpending.TabIndex = 39
        Me.lnklblSpending.TabStop = True
        Me.lnklblSpending.Text = "Spending"
        '
        'lnklblAccountRegister
        '
        Me.lnklblAccountRegister.AutoSize = True
        Me.lnklblAccountRegister.Location = New System.Drawing.Point(103, 26)
        Me.lnklblAccountRegister.Name = "lnklblAccountRegister"
        Me.lnklblAccountRegister.Size = New System.Drawing.Size(89, 13)
        Me.lnklblAccountRegister.TabIndex = 36
        Me.lnklblAccountRegister.TabStop = True
        Me.lnklblAccountRegister.Text = "Account Register"
        '
        'lnklblAccountSummary
        '
        Me.lnklblAccountSummary.AutoSize = True
        Me.lnklblAccountSummary.Location = New System.Drawing.Point(4, 26)
        Me.lnklblAccountSummary.Name = "lnklblAccountSummary"
        Me.lnklblAccountSummary.Size = New System.Drawing.Size(93, 13)
        Me.lnklblAccountSummary.TabIndex = 35
        Me.lnklblAccountSummary.TabStop = True
        Me.lnklblAccountSummary.Text = "Account Summary"
        '
        'lnklblCategories
        '
        Me.lnklblCategories.AutoSize = True
        Me.lnklblCategories.Location = New System.Drawing.Point(346, 26)
        Me.lnklblCategories.Name = "lnklblCategories"
        Me.lnklblCategories.Size = New System.Drawing.Size(57, 13)
        Me.lnklblCategories.TabIndex = 38
        Me.lnklblCategories.TabStop = True
        Me.lnklblCategories.Text = "Categories"
        '
        'lnklblRecurring
        '
        Me.lnklblRecurring.AutoSize = True
        Me.lnklblRecurring.Location = New System.Drawing.Point(198, 26)
        Me.lnklblRecurring.Name = "lnklblRecurring"
        Me.lnklblRecurring.Size = New System.Drawing.Size(117, 13)
        Me.lnklblRecurring.TabIndex = 37
        Me.lnklblRecurring.TabStop = True
        Me.lnklblRecurring.Text = "Recurring Transactions"
        '
        'splitterMain
        '
        Me.splitterMain.Location = New System.Drawing.Point(234, 24)
        Me.splitterMain.Name = "splitterMain"
        Me.splitterMain.Size = New System.Drawing.Size(3, 488)
        Me.splitterMain.TabIndex = 11
        Me.splitterMain.TabStop = False
        '
        'lblCurrentAcctGUID
        '
        Me.lblCurrentAcctGUID.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentAcctGUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentAcctGUID.Location = New System.Drawing.Point(416, 0)
        Me.lblCurrentAcctGUID.Name = "lblCurrentAcctGUID"
        Me.lblCurrentAcctGUID.Size = New System.Drawing.Size(48, 19)
        Me.lblCurrentAcctGUID.TabIndex = 12
        Me.lblCurrentAcctGUID.Visible = False
        '
        'systrayZalledor
        '
        Me.systrayZalledor.ContextMenuStrip = Me.systrayMenu
        Me.systrayZalledor.Icon = CType(resources.GetObject("systrayZalledor.Icon"), System.Drawing.Icon)
        Me.systrayZalledor.Text = "SyreTec"
        Me.systrayZalledor.Visible = True
        '
        'systrayMenu
        '
        Me.systrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.systraySyreTec, Me.ToolStripSeparator8, Me.systrayBillReminder, Me.ToolStripSeparator3, Me.systrayClose})
        Me.systrayMenu.Name = "systrayMenu"
        Me.systrayMenu.Size = New System.Drawing.Size(186, 82)
        '
        'systraySyreTec
        '
        Me.systraySyreTec.Image = CType(resources.GetObject("systraySyreTec.Image"), System.Drawing.Image)
        Me.systraySyreTec.Name = "systraySyreTec"
        Me.systraySyreTec.Size = New System.Drawing.Size(185, 22)
        Me.systraySyreTec.Text = "Launch SyreTec"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(182, 6)
        '
        'systrayBillReminder
        '
        Me.systrayBillReminder.CheckOnClick = True
        Me.systrayBillReminder.Name = "systrayBillReminder"
        Me.systrayBillReminder.Size = New System.Drawing.Size(185, 22)
        Me.systrayBillReminder.Text = "Enable Bill Reminder"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(182, 6)
        '
        'systrayClose
        '
        Me.systrayClose.Name = "systrayClose"
        Me.systrayClose.Size = New System.Drawing.Size(185, 22)
        Me.systrayClose.Text = "Exit SyreTec"
        '
        'F1Help
        '
        Me.F1Help.HelpNamespace = ""
        '
        'clrDialogFormColor
        '
        Me.clrDialogFormColor.AnyColor = True
        Me.clrDialogFormColor.FullOpen = True
        '
        'imglstZalledor
        '
        Me.imglstZalledor.ImageStream = CType(resources.GetObject("imglstZalledor.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstZalledor.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstZalledor.Images.SetKeyName(0, "Budget2.jpg")
        Me.imglstZalledor.Images.SetKeyName(1, "Dollarsign3.jpeg")
        '
        'printdialog
        '
        Me.printdialog.AllowPrintToFile = False
        Me.printdialog.ShowNetwork = False
        Me.printdialog.UseEXDialog = True
        '
        'timerDailyProcess
        '
        Me.timerDailyProcess.Interval = 60000
        '
        'prntPreview
        '
        Me.prntPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.prntPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.prntPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.prntPreview.Enabled = True
        Me.prntPreview.Icon = CType(resources.GetObject("prntPreview.Icon"), System.Drawing.Icon)
        Me.prntPreview.Name = "PrintPreviewDialog1"
        Me.prntPreview.Visible = False
        '
        'panelLinks
        '
        Me.panelLinks.Controls.Add(Me.lblGlobal)
        Me.panelLinks.Controls.Add(Me.lblAcctSpecific)
        Me.panelLinks.Controls.Add(Me.lnklblTaxes)
        Me.panelLinks.Controls.Add(Me.lnklblAccountSummary)
        Me.panelLinks.Controls.Add(Me.lnklblBudget)
        Me.panelLinks.Controls.Add(Me.lnklblAccountRegister)
        Me.panelLinks.Controls.Add(Me.lnklblSpending)
        Me.panelLinks.Controls.Add(Me.lnklblRecurring)
        Me.panelLinks.Controls.Add(Me.lnklblCategories)
        Me.panelLinks.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelLinks.Location = New System.Drawing.Point(237, 24)
        Me.panelLinks.MinimumSize = New System.Drawing.Size(565, 0)
        Me.panelLinks.Name = "panelLinks"
        Me.panelLinks.Size = New System.Drawing.Size(646, 47)
        Me.panelLinks.TabIndex = 14
        '
        'lblGlobal
        '
        Me.lblGlobal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGlobal.Location = New System.Drawing.Point(349, 6)
        Me.lblGlobal.Name = "lblGlobal"
        Me.lblGlobal.Size = New System.Drawing.Size(201, 17)
        Me.lblGlobal.TabIndex = 44
        Me.lblGlobal.Text = "General Options"
        Me.lblGlobal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAcctSpecific
        '
        Me.lblAcctSpecific.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAcctSpecific.Location = New System.Drawing.Point(7, 6)
        Me.lblAcctSpecific.Name = "lblAcctSpecific"
        Me.lblAcctSpecific.Size = New System.Drawing.Size(308, 17)
        Me.lblAcctSpecific.TabIndex = 43
        Me.lblAcctSpecific.Text = "Account Specific"
        Me.lblAcctSpecific.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pagesetupSyreTec
        '
        Me.pagesetupSyreTec.AllowMargins = False
        Me.pagesetupSyreTec.AllowPaper = False
        Me.pagesetupSyreTec.ShowNetwork = False
        '
        'mdiMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(883, 534)
        Me.Controls.Add(Me.panelLinks)
        Me.Controls.Add(Me.splitterMain)
        Me.Controls.Add(Me.panelMain)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.lblCurrentAcctGUID)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.MinimumSize = New System.Drawing.Size(818, 570)
        Me.Name = "mdiMain"
        Me.Text = "SyreTec"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.panelMain.ResumeLayout(False)
        Me.splitcontainerLeftNav.Panel1.ResumeLayout(False)
        Me.splitcontainerLeftNav.Panel1.PerformLayout()
        Me.splitcontainerLeftNav.Panel2.ResumeLayout(False)
        CType(Me.splitcontainerLeftNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitcontainerLeftNav.ResumeLayout(False)
        CType(Me.chartSpending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.systrayMenu.ResumeLayout(False)
        Me.panelLinks.ResumeLayout(False)
        Me.panelLinks.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents lnklblAccountRegister As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblAccountSummary As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblCategories As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblRecurring As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubmnuBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusubmnuRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeColors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetFormColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents splitterMain As System.Windows.Forms.Splitter
    Friend WithEvents lblCurrentAcctGUID As System.Windows.Forms.Label
    Friend WithEvents lnklblTaxes As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblBudget As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblSpending As System.Windows.Forms.LinkLabel
    Friend WithEvents systrayZalledor As System.Windows.Forms.NotifyIcon
    Friend WithEvents F1Help As System.Windows.Forms.HelpProvider
    Friend WithEvents clrDialogFormColor As System.Windows.Forms.ColorDialog
    Friend WithEvents imglstZalledor As System.Windows.Forms.ImageList
    Friend WithEvents stsProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents stsStatusMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuitemContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuitemRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuitemSolroVik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuitemContactUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuitemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printdialog As System.Windows.Forms.PrintDialog
    Friend WithEvents timerDailyProcess As System.Windows.Forms.Timer
    Friend WithEvents systrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents systraySyreTec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents systrayClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents systrayBillReminder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSetColors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents prntPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents panelLinks As System.Windows.Forms.Panel
    Friend WithEvents splitcontainerLeftNav As System.Windows.Forms.SplitContainer
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lstvwPayRecurring As System.Windows.Forms.ListView
    Friend WithEvents ColRecurPayDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColRecurPayDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColRecurPayAmt As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbCurrentAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblCurrentAccountLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentBalance As System.Windows.Forms.Label
    Friend WithEvents lblRecBalance As System.Windows.Forms.Label
    Friend WithEvents lblBalanceLabel As System.Windows.Forms.Label
    Friend WithEvents chartSpending As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents mnuPrinterSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pagesetupSyreTec As System.Windows.Forms.PageSetupDialog
    Friend WithEvents lblGlobal As System.Windows.Forms.Label
    Friend WithEvents lblAcctSpecific As System.Windows.Forms.Label
    Friend WithEvents mnuChangeZalledorDataLocation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnklblNewAccount As System.Windows.Forms.LinkLabel
    Friend WithEvents AccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIncludeAutoTrans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBillReminder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuImportTransactionFile As System.Windows.Forms.ToolStripMenuItem

End Class
