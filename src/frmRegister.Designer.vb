<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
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
        Me.lblRegistration = New System.Windows.Forms.Label
        Me.lblEval = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCost = New System.Windows.Forms.Label
        Me.txtRegistrationCode = New System.Windows.Forms.TextBox
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnPurchase = New System.Windows.Forms.Button
        Me.btnContactUs = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.hlpProvider = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblRegistration
        '
        Me.lblRegistration.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegistration.Dock = System.Windows.Forms.DockStyle.Top
        Me.hlpProvider.SetHelpKeyword(Me.lblRegistration, "390")
        Me.hlpProvider.SetHelpNavigator(Me.lblRegistration, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lblRegistration.Location = New System.Drawing.Point(0, 0)
        Me.lblRegistration.Name = "lblRegistration"
        Me.hlpProvider.SetShowHelp(Me.lblRegistration, True)
        Me.lblRegistration.Size = New System.Drawing.Size(380, 114)
        Me.lblRegistration.TabIndex = 0
        Me.lblRegistration.Text = "Description"
        '
        'lblEval
        '
        Me.lblEval.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEval.BackColor = System.Drawing.Color.LightGray
        Me.lblEval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEval.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEval.Location = New System.Drawing.Point(0, 154)
        Me.lblEval.Name = "lblEval"
        Me.lblEval.Size = New System.Drawing.Size(380, 21)
        Me.lblEval.TabIndex = 1
        Me.lblEval.Text = "Evaluation"
        Me.lblEval.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 187)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Registration Code:"
        '
        'lblCost
        '
        Me.lblCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCost.Location = New System.Drawing.Point(0, 115)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(380, 35)
        Me.lblCost.TabIndex = 3
        Me.lblCost.Text = "US$19.95 per copy"
        Me.lblCost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRegistrationCode
        '
        Me.txtRegistrationCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.txtRegistrationCode, "390")
        Me.hlpProvider.SetHelpNavigator(Me.txtRegistrationCode, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtRegistrationCode.Location = New System.Drawing.Point(97, 184)
        Me.txtRegistrationCode.Name = "txtRegistrationCode"
        Me.hlpProvider.SetShowHelp(Me.txtRegistrationCode, True)
        Me.txtRegistrationCode.Size = New System.Drawing.Size(190, 20)
        Me.txtRegistrationCode.TabIndex = 0
        '
        'btnRegister
        '
        Me.btnRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegister.Enabled = False
        Me.hlpProvider.SetHelpKeyword(Me.btnRegister, "390")
        Me.hlpProvider.SetHelpNavigator(Me.btnRegister, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnRegister.Location = New System.Drawing.Point(293, 182)
        Me.btnRegister.Name = "btnRegister"
        Me.hlpProvider.SetShowHelp(Me.btnRegister, True)
        Me.btnRegister.Size = New System.Drawing.Size(75, 23)
        Me.btnRegister.TabIndex = 1
        Me.btnRegister.Text = "&Register"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'btnPurchase
        '
        Me.btnPurchase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnPurchase, "390")
        Me.hlpProvider.SetHelpNavigator(Me.btnPurchase, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnPurchase.Location = New System.Drawing.Point(12, 221)
        Me.btnPurchase.Name = "btnPurchase"
        Me.hlpProvider.SetShowHelp(Me.btnPurchase, True)
        Me.btnPurchase.Size = New System.Drawing.Size(75, 23)
        Me.btnPurchase.TabIndex = 2
        Me.btnPurchase.Text = "&Purchase"
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'btnContactUs
        '
        Me.btnContactUs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnContactUs, "390")
        Me.hlpProvider.SetHelpNavigator(Me.btnContactUs, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnContactUs.Location = New System.Drawing.Point(152, 221)
        Me.btnContactUs.Name = "btnContactUs"
        Me.hlpProvider.SetShowHelp(Me.btnContactUs, True)
        Me.btnContactUs.Size = New System.Drawing.Size(75, 23)
        Me.btnContactUs.TabIndex = 3
        Me.btnContactUs.Text = "Contact &Us"
        Me.btnContactUs.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.hlpProvider.SetHelpKeyword(Me.btnContinue, "390")
        Me.hlpProvider.SetHelpNavigator(Me.btnContinue, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnContinue.Location = New System.Drawing.Point(292, 221)
        Me.btnContinue.Name = "btnContinue"
        Me.hlpProvider.SetShowHelp(Me.btnContinue, True)
        Me.btnContinue.Size = New System.Drawing.Size(75, 23)
        Me.btnContinue.TabIndex = 4
        Me.btnContinue.Text = "&Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'frmRegister
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnContinue
        Me.ClientSize = New System.Drawing.Size(380, 251)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnContactUs)
        Me.Controls.Add(Me.btnPurchase)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.txtRegistrationCode)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblEval)
        Me.Controls.Add(Me.lblRegistration)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SyreTec Registration"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRegistration As System.Windows.Forms.Label
    Friend WithEvents lblEval As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents txtRegistrationCode As System.Windows.Forms.TextBox
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents btnContactUs As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents hlpProvider As System.Windows.Forms.HelpProvider
End Class
