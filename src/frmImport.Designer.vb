<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
        Me.txtImportAccount = New System.Windows.Forms.TextBox()
        Me.lblImportAcct = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.prgrssbarImport = New System.Windows.Forms.ProgressBar()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblImportToAcct = New System.Windows.Forms.Label()
        Me.lblCurrentAccount = New System.Windows.Forms.Label()
        Me.rdoTransactions = New System.Windows.Forms.RadioButton()
        Me.rdoCategories = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'txtImportAccount
        '
        Me.txtImportAccount.Location = New System.Drawing.Point(115, 16)
        Me.txtImportAccount.Name = "txtImportAccount"
        Me.txtImportAccount.Size = New System.Drawing.Size(284, 20)
        Me.txtImportAccount.TabIndex = 0
        '
        'lblImportAcct
        '
        Me.lblImportAcct.AutoSize = True
        Me.lblImportAcct.Location = New System.Drawing.Point(7, 18)
        Me.lblImportAcct.Name = "lblImportAcct"
        Me.lblImportAcct.Size = New System.Drawing.Size(108, 13)
        Me.lblImportAcct.TabIndex = 1
        Me.lblImportAcct.Text = "Import From Account:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(405, 14)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(79, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'prgrssbarImport
        '
        Me.prgrssbarImport.Location = New System.Drawing.Point(18, 113)
        Me.prgrssbarImport.Name = "prgrssbarImport"
        Me.prgrssbarImport.Size = New System.Drawing.Size(438, 23)
        Me.prgrssbarImport.Step = 1
        Me.prgrssbarImport.TabIndex = 5
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(34, 152)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(85, 22)
        Me.btnImport.TabIndex = 4
        Me.btnImport.Text = "&Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(380, 152)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(76, 21)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblImportToAcct
        '
        Me.lblImportToAcct.AutoSize = True
        Me.lblImportToAcct.Location = New System.Drawing.Point(12, 52)
        Me.lblImportToAcct.Name = "lblImportToAcct"
        Me.lblImportToAcct.Size = New System.Drawing.Size(98, 13)
        Me.lblImportToAcct.TabIndex = 4
        Me.lblImportToAcct.Text = "Import To Account:"
        '
        'lblCurrentAccount
        '
        Me.lblCurrentAccount.Location = New System.Drawing.Point(118, 52)
        Me.lblCurrentAccount.Name = "lblCurrentAccount"
        Me.lblCurrentAccount.Size = New System.Drawing.Size(279, 15)
        Me.lblCurrentAccount.TabIndex = 8
        Me.lblCurrentAccount.Text = "No Account"
        '
        'rdoTransactions
        '
        Me.rdoTransactions.AutoSize = True
        Me.rdoTransactions.Checked = True
        Me.rdoTransactions.Location = New System.Drawing.Point(60, 79)
        Me.rdoTransactions.Name = "rdoTransactions"
        Me.rdoTransactions.Size = New System.Drawing.Size(86, 17)
        Me.rdoTransactions.TabIndex = 2
        Me.rdoTransactions.TabStop = True
        Me.rdoTransactions.Text = "Transactions"
        Me.rdoTransactions.UseVisualStyleBackColor = True
        '
        'rdoCategories
        '
        Me.rdoCategories.AutoSize = True
        Me.rdoCategories.Location = New System.Drawing.Point(201, 78)
        Me.rdoCategories.Name = "rdoCategories"
        Me.rdoCategories.Size = New System.Drawing.Size(75, 17)
        Me.rdoCategories.TabIndex = 3
        Me.rdoCategories.Text = "Categories"
        Me.rdoCategories.UseVisualStyleBackColor = True
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 190)
        Me.Controls.Add(Me.rdoCategories)
        Me.Controls.Add(Me.rdoTransactions)
        Me.Controls.Add(Me.lblCurrentAccount)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.prgrssbarImport)
        Me.Controls.Add(Me.lblImportToAcct)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.lblImportAcct)
        Me.Controls.Add(Me.txtImportAccount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import from SyreTec 2.0"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtImportAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblImportAcct As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents prgrssbarImport As System.Windows.Forms.ProgressBar
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblImportToAcct As System.Windows.Forms.Label
    Friend WithEvents lblCurrentAccount As System.Windows.Forms.Label
    Friend WithEvents rdoTransactions As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCategories As System.Windows.Forms.RadioButton
End Class
