<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageAccount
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
        Me.btnUpdateAccount = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtAcctName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.lblAcctNumber = New System.Windows.Forms.Label
        Me.txtAcctNumber = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.cmbAcctType = New System.Windows.Forms.ComboBox
        Me.lblInstitution = New System.Windows.Forms.Label
        Me.txtInstitution = New System.Windows.Forms.TextBox
        Me.lblBalance = New System.Windows.Forms.Label
        Me.txtBeginningBalance = New System.Windows.Forms.TextBox
        Me.lblCheckNumber = New System.Windows.Forms.Label
        Me.txtNextCheckNumber = New System.Windows.Forms.TextBox
        Me.chkFavorites = New System.Windows.Forms.CheckBox
        Me.txtGUID = New System.Windows.Forms.TextBox
        Me.chkClosed = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.chkInBudget = New System.Windows.Forms.CheckBox
        Me.chkInTaxes = New System.Windows.Forms.CheckBox
        Me.hlpProvider = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnUpdateAccount
        '
        Me.btnUpdateAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateAccount.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdateAccount.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnUpdateAccount.Enabled = False
        Me.hlpProvider.SetHelpKeyword(Me.btnUpdateAccount, "20")
        Me.hlpProvider.SetHelpNavigator(Me.btnUpdateAccount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnUpdateAccount.Location = New System.Drawing.Point(301, 149)
        Me.btnUpdateAccount.Name = "btnUpdateAccount"
        Me.hlpProvider.SetShowHelp(Me.btnUpdateAccount, True)
        Me.btnUpdateAccount.Size = New System.Drawing.Size(97, 23)
        Me.btnUpdateAccount.TabIndex = 11
        Me.btnUpdateAccount.Text = "Create &Account"
        Me.btnUpdateAccount.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.hlpProvider.SetHelpKeyword(Me.btnCancel, "20")
        Me.hlpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCancel.Location = New System.Drawing.Point(445, 149)
        Me.btnCancel.Name = "btnCancel"
        Me.hlpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtAcctName
        '
        Me.hlpProvider.SetHelpKeyword(Me.txtAcctName, "20")
        Me.hlpProvider.SetHelpNavigator(Me.txtAcctName, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtAcctName.Location = New System.Drawing.Point(97, 67)
        Me.txtAcctName.Name = "txtAcctName"
        Me.hlpProvider.SetShowHelp(Me.txtAcctName, True)
        Me.txtAcctName.Size = New System.Drawing.Size(180, 20)
        Me.txtAcctName.TabIndex = 2
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(3, 70)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(88, 13)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "* Account Name:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAcctNumber
        '
        Me.lblAcctNumber.AutoSize = True
        Me.lblAcctNumber.Location = New System.Drawing.Point(1, 93)
        Me.lblAcctNumber.Name = "lblAcctNumber"
        Me.lblAcctNumber.Size = New System.Drawing.Size(90, 13)
        Me.lblAcctNumber.TabIndex = 5
        Me.lblAcctNumber.Text = "Account Number:"
        Me.lblAcctNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAcctNumber
        '
        Me.hlpProvider.SetHelpKeyword(Me.txtAcctNumber, "20")
        Me.hlpProvider.SetHelpNavigator(Me.txtAcctNumber, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtAcctNumber.Location = New System.Drawing.Point(97, 93)
        Me.txtAcctNumber.Name = "txtAcctNumber"
        Me.hlpProvider.SetShowHelp(Me.txtAcctNumber, True)
        Me.txtAcctNumber.Size = New System.Drawing.Size(180, 20)
        Me.txtAcctNumber.TabIndex = 3
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(7, 17)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(84, 13)
        Me.lblType.TabIndex = 7
        Me.lblType.Text = "* Account Type:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbAcctType
        '
        Me.cmbAcctType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcctType.FormattingEnabled = True
        Me.hlpProvider.SetHelpKeyword(Me.cmbAcctType, "20")
        Me.hlpProvider.SetHelpNavigator(Me.cmbAcctType, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbAcctType.Location = New System.Drawing.Point(97, 14)
        Me.cmbAcctType.Name = "cmbAcctType"
        Me.hlpProvider.SetShowHelp(Me.cmbAcctType, True)
        Me.cmbAcctType.Size = New System.Drawing.Size(121, 21)
        Me.cmbAcctType.TabIndex = 0
        '
        'lblInstitution
        '
        Me.lblInstitution.AutoSize = True
        Me.lblInstitution.Location = New System.Drawing.Point(-2, 44)
        Me.lblInstitution.Name = "lblInstitution"
        Me.lblInstitution.Size = New System.Drawing.Size(93, 13)
        Me.lblInstitution.TabIndex = 10
        Me.lblInstitution.Text = "* Institution Name:"
        Me.lblInstitution.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInstitution
        '
        Me.hlpProvider.SetHelpKeyword(Me.txtInstitution, "20")
        Me.hlpProvider.SetHelpNavigator(Me.txtInstitution, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtInstitution.Location = New System.Drawing.Point(97, 41)
        Me.txtInstitution.Name = "txtInstitution"
        Me.hlpProvider.SetShowHelp(Me.txtInstitution, True)
        Me.txtInstitution.Size = New System.Drawing.Size(180, 20)
        Me.txtInstitution.TabIndex = 1
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.lblBalance, "440")
        Me.hlpProvider.SetHelpNavigator(Me.lblBalance, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lblBalance.Location = New System.Drawing.Point(289, 18)
        Me.lblBalance.Name = "lblBalance"
        Me.hlpProvider.SetShowHelp(Me.lblBalance, True)
        Me.lblBalance.Size = New System.Drawing.Size(106, 13)
        Me.lblBalance.TabIndex = 12
        Me.lblBalance.Text = "* Beginning Balance:"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBeginningBalance
        '
        Me.hlpProvider.SetHelpKeyword(Me.txtBeginningBalance, "20")
        Me.hlpProvider.SetHelpNavigator(Me.txtBeginningBalance, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtBeginningBalance.Location = New System.Drawing.Point(401, 15)
        Me.txtBeginningBalance.Name = "txtBeginningBalance"
        Me.hlpProvider.SetShowHelp(Me.txtBeginningBalance, True)
        Me.txtBeginningBalance.Size = New System.Drawing.Size(107, 20)
        Me.txtBeginningBalance.TabIndex = 5
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.lblCheckNumber, "440")
        Me.hlpProvider.SetHelpNavigator(Me.lblCheckNumber, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lblCheckNumber.Location = New System.Drawing.Point(319, 44)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.hlpProvider.SetShowHelp(Me.lblCheckNumber, True)
        Me.lblCheckNumber.Size = New System.Drawing.Size(76, 13)
        Me.lblCheckNumber.TabIndex = 14
        Me.lblCheckNumber.Text = "Next Check #:"
        Me.lblCheckNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNextCheckNumber
        '
        Me.txtNextCheckNumber.Enabled = False
        Me.hlpProvider.SetHelpKeyword(Me.txtNextCheckNumber, "20")
        Me.hlpProvider.SetHelpNavigator(Me.txtNextCheckNumber, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtNextCheckNumber.Location = New System.Drawing.Point(401, 41)
        Me.txtNextCheckNumber.Name = "txtNextCheckNumber"
        Me.hlpProvider.SetShowHelp(Me.txtNextCheckNumber, True)
        Me.txtNextCheckNumber.Size = New System.Drawing.Size(78, 20)
        Me.txtNextCheckNumber.TabIndex = 6
        '
        'chkFavorites
        '
        Me.chkFavorites.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.chkFavorites, "20")
        Me.hlpProvider.SetHelpNavigator(Me.chkFavorites, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkFavorites.Location = New System.Drawing.Point(361, 66)
        Me.chkFavorites.Name = "chkFavorites"
        Me.hlpProvider.SetShowHelp(Me.chkFavorites, True)
        Me.chkFavorites.Size = New System.Drawing.Size(110, 17)
        Me.chkFavorites.TabIndex = 7
        Me.chkFavorites.Text = "Show in Favorites"
        Me.chkFavorites.UseVisualStyleBackColor = True
        '
        'txtGUID
        '
        Me.txtGUID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtGUID.Enabled = False
        Me.hlpProvider.SetHelpKeyword(Me.txtGUID, "440")
        Me.hlpProvider.SetHelpNavigator(Me.txtGUID, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtGUID.Location = New System.Drawing.Point(210, 145)
        Me.txtGUID.Name = "txtGUID"
        Me.hlpProvider.SetShowHelp(Me.txtGUID, True)
        Me.txtGUID.Size = New System.Drawing.Size(50, 20)
        Me.txtGUID.TabIndex = 15
        Me.txtGUID.TabStop = False
        Me.txtGUID.Visible = False
        '
        'chkClosed
        '
        Me.chkClosed.AutoSize = True
        Me.chkClosed.BackColor = System.Drawing.Color.Transparent
        Me.hlpProvider.SetHelpKeyword(Me.chkClosed, "20")
        Me.hlpProvider.SetHelpNavigator(Me.chkClosed, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkClosed.Location = New System.Drawing.Point(361, 126)
        Me.chkClosed.Name = "chkClosed"
        Me.hlpProvider.SetShowHelp(Me.chkClosed, True)
        Me.chkClosed.Size = New System.Drawing.Size(101, 17)
        Me.chkClosed.TabIndex = 10
        Me.chkClosed.Text = "Account Closed"
        Me.chkClosed.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "* Required"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Website:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtURL
        '
        Me.hlpProvider.SetHelpKeyword(Me.txtURL, "20")
        Me.hlpProvider.SetHelpNavigator(Me.txtURL, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtURL.Location = New System.Drawing.Point(97, 119)
        Me.txtURL.Name = "txtURL"
        Me.hlpProvider.SetShowHelp(Me.txtURL, True)
        Me.txtURL.Size = New System.Drawing.Size(180, 20)
        Me.txtURL.TabIndex = 4
        '
        'chkInBudget
        '
        Me.chkInBudget.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.chkInBudget, "20")
        Me.hlpProvider.SetHelpNavigator(Me.chkInBudget, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkInBudget.Location = New System.Drawing.Point(361, 86)
        Me.chkInBudget.Name = "chkInBudget"
        Me.hlpProvider.SetShowHelp(Me.chkInBudget, True)
        Me.chkInBudget.Size = New System.Drawing.Size(166, 17)
        Me.chkInBudget.TabIndex = 8
        Me.chkInBudget.Text = "Include in Spending && Budget"
        Me.chkInBudget.UseVisualStyleBackColor = True
        '
        'chkInTaxes
        '
        Me.chkInTaxes.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.chkInTaxes, "20")
        Me.hlpProvider.SetHelpNavigator(Me.chkInTaxes, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkInTaxes.Location = New System.Drawing.Point(361, 106)
        Me.chkInTaxes.Name = "chkInTaxes"
        Me.hlpProvider.SetShowHelp(Me.chkInTaxes, True)
        Me.chkInTaxes.Size = New System.Drawing.Size(104, 17)
        Me.chkInTaxes.TabIndex = 9
        Me.chkInTaxes.Text = "Include in Taxes"
        Me.chkInTaxes.UseVisualStyleBackColor = True
        '
        'frmManageAccount
        '
        Me.AcceptButton = Me.btnUpdateAccount
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 184)
        Me.Controls.Add(Me.chkInTaxes)
        Me.Controls.Add(Me.chkInBudget)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkClosed)
        Me.Controls.Add(Me.txtGUID)
        Me.Controls.Add(Me.chkFavorites)
        Me.Controls.Add(Me.lblCheckNumber)
        Me.Controls.Add(Me.txtNextCheckNumber)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.txtBeginningBalance)
        Me.Controls.Add(Me.lblInstitution)
        Me.Controls.Add(Me.txtInstitution)
        Me.Controls.Add(Me.cmbAcctType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblAcctNumber)
        Me.Controls.Add(Me.txtAcctNumber)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtAcctName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdateAccount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.hlpProvider.SetHelpKeyword(Me, "20")
        Me.hlpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManageAccount"
        Me.hlpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Account"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnUpdateAccount As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtAcctName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblAcctNumber As System.Windows.Forms.Label
    Friend WithEvents txtAcctNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmbAcctType As System.Windows.Forms.ComboBox
    Friend WithEvents lblInstitution As System.Windows.Forms.Label
    Friend WithEvents txtInstitution As System.Windows.Forms.TextBox
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents txtBeginningBalance As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckNumber As System.Windows.Forms.Label
    Friend WithEvents txtNextCheckNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkFavorites As System.Windows.Forms.CheckBox
    Friend WithEvents txtGUID As System.Windows.Forms.TextBox
    Friend WithEvents chkClosed As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents chkInBudget As System.Windows.Forms.CheckBox
    Friend WithEvents chkInTaxes As System.Windows.Forms.CheckBox
    Friend WithEvents hlpProvider As System.Windows.Forms.HelpProvider
End Class
