<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectAccount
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSelectAccount = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grdSelectAccount = New System.Windows.Forms.DataGridView()
        Me.lnllblCreateNewAccount = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFileAcctNumber = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.colAcctGUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAcctName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdSelectAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select Account:"
        '
        'btnSelectAccount
        '
        Me.btnSelectAccount.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.HelpProvider1.SetHelpKeyword(Me.btnSelectAccount, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.btnSelectAccount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnSelectAccount.Location = New System.Drawing.Point(12, 227)
        Me.btnSelectAccount.Name = "btnSelectAccount"
        Me.HelpProvider1.SetShowHelp(Me.btnSelectAccount, True)
        Me.btnSelectAccount.Size = New System.Drawing.Size(92, 23)
        Me.btnSelectAccount.TabIndex = 2
        Me.btnSelectAccount.Text = "Select Account"
        Me.btnSelectAccount.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider1.SetHelpKeyword(Me.btnCancel, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCancel.Location = New System.Drawing.Point(394, 227)
        Me.btnCancel.Name = "btnCancel"
        Me.HelpProvider1.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grdSelectAccount
        '
        Me.grdSelectAccount.AllowUserToAddRows = False
        Me.grdSelectAccount.AllowUserToDeleteRows = False
        Me.grdSelectAccount.AllowUserToResizeRows = False
        Me.grdSelectAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSelectAccount.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSelectAccount.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAcctGUID, Me.colNumber, Me.colAcctName})
        Me.HelpProvider1.SetHelpKeyword(Me.grdSelectAccount, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.grdSelectAccount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdSelectAccount.Location = New System.Drawing.Point(2, 30)
        Me.grdSelectAccount.MultiSelect = False
        Me.grdSelectAccount.Name = "grdSelectAccount"
        Me.grdSelectAccount.ReadOnly = True
        Me.grdSelectAccount.RowHeadersVisible = False
        Me.grdSelectAccount.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.grdSelectAccount, True)
        Me.grdSelectAccount.Size = New System.Drawing.Size(477, 160)
        Me.grdSelectAccount.TabIndex = 4
        '
        'lnllblCreateNewAccount
        '
        Me.lnllblCreateNewAccount.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.lnllblCreateNewAccount, "270")
        Me.HelpProvider1.SetHelpNavigator(Me.lnllblCreateNewAccount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lnllblCreateNewAccount.Location = New System.Drawing.Point(124, 236)
        Me.lnllblCreateNewAccount.Name = "lnllblCreateNewAccount"
        Me.HelpProvider1.SetShowHelp(Me.lnllblCreateNewAccount, True)
        Me.lnllblCreateNewAccount.Size = New System.Drawing.Size(72, 13)
        Me.lnllblCreateNewAccount.TabIndex = 5
        Me.lnllblCreateNewAccount.TabStop = True
        Me.lnllblCreateNewAccount.Text = "New Account"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "File Account Number:"
        '
        'lblFileAcctNumber
        '
        Me.lblFileAcctNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileAcctNumber.Location = New System.Drawing.Point(129, 200)
        Me.lblFileAcctNumber.Name = "lblFileAcctNumber"
        Me.lblFileAcctNumber.Size = New System.Drawing.Size(177, 14)
        Me.lblFileAcctNumber.TabIndex = 7
        '
        'colAcctGUID
        '
        Me.colAcctGUID.HeaderText = "GUID"
        Me.colAcctGUID.Name = "colAcctGUID"
        Me.colAcctGUID.ReadOnly = True
        Me.colAcctGUID.Visible = False
        Me.colAcctGUID.Width = 45
        '
        'colNumber
        '
        Me.colNumber.HeaderText = "Account Number"
        Me.colNumber.Name = "colNumber"
        Me.colNumber.ReadOnly = True
        Me.colNumber.Width = 200
        '
        'colAcctName
        '
        Me.colAcctName.HeaderText = "Account"
        Me.colAcctName.Name = "colAcctName"
        Me.colAcctName.ReadOnly = True
        Me.colAcctName.Width = 250
        '
        'frmSelectAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(481, 262)
        Me.Controls.Add(Me.lblFileAcctNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lnllblCreateNewAccount)
        Me.Controls.Add(Me.grdSelectAccount)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelectAccount)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Account"
        CType(Me.grdSelectAccount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSelectAccount As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grdSelectAccount As System.Windows.Forms.DataGridView
    Friend WithEvents lnllblCreateNewAccount As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblFileAcctNumber As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents colAcctGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAcctName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
