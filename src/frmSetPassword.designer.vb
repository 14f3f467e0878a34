<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetPassword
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
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtPassword2 = New System.Windows.Forms.TextBox()
        Me.btnSet = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.stsMessage = New System.Windows.Forms.StatusStrip()
        Me.lblPasswordStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.hlpProvider = New System.Windows.Forms.HelpProvider()
        Me.stsMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(10, 6)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(220, 23)
        Me.lblPassword.TabIndex = 0
        Me.lblPassword.Text = "Password"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Location = New System.Drawing.Point(12, 49)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(220, 23)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "Re-enter Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassword
        '
        Me.hlpProvider.SetHelpKeyword(Me.txtPassword, "230")
        Me.hlpProvider.SetHelpNavigator(Me.txtPassword, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtPassword.Location = New System.Drawing.Point(12, 26)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.hlpProvider.SetShowHelp(Me.txtPassword, True)
        Me.txtPassword.Size = New System.Drawing.Size(220, 20)
        Me.txtPassword.TabIndex = 0
        '
        'txtPassword2
        '
        Me.hlpProvider.SetHelpKeyword(Me.txtPassword2, "230")
        Me.hlpProvider.SetHelpNavigator(Me.txtPassword2, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtPassword2.Location = New System.Drawing.Point(14, 69)
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.hlpProvider.SetShowHelp(Me.txtPassword2, True)
        Me.txtPassword2.Size = New System.Drawing.Size(220, 20)
        Me.txtPassword2.TabIndex = 1
        '
        'btnSet
        '
        Me.btnSet.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.hlpProvider.SetHelpKeyword(Me.btnSet, "230")
        Me.hlpProvider.SetHelpNavigator(Me.btnSet, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnSet.Location = New System.Drawing.Point(15, 95)
        Me.btnSet.Name = "btnSet"
        Me.hlpProvider.SetShowHelp(Me.btnSet, True)
        Me.btnSet.Size = New System.Drawing.Size(94, 23)
        Me.btnSet.TabIndex = 2
        Me.btnSet.Text = "&Set"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.hlpProvider.SetHelpKeyword(Me.btnCancel, "230")
        Me.hlpProvider.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCancel.Location = New System.Drawing.Point(140, 95)
        Me.btnCancel.Name = "btnCancel"
        Me.hlpProvider.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(94, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'stsMessage
        '
        Me.stsMessage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblPasswordStatus})
        Me.stsMessage.Location = New System.Drawing.Point(0, 129)
        Me.stsMessage.Name = "stsMessage"
        Me.stsMessage.Size = New System.Drawing.Size(250, 22)
        Me.stsMessage.SizingGrip = False
        Me.stsMessage.TabIndex = 6
        Me.stsMessage.Text = "StatusStrip1"
        '
        'lblPasswordStatus
        '
        Me.lblPasswordStatus.AutoSize = False
        Me.lblPasswordStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblPasswordStatus.Name = "lblPasswordStatus"
        Me.lblPasswordStatus.Size = New System.Drawing.Size(235, 17)
        Me.lblPasswordStatus.Spring = True
        Me.lblPasswordStatus.Text = "Please set password"
        Me.lblPasswordStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSetPassword
        '
        Me.AcceptButton = Me.btnSet
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(250, 151)
        Me.Controls.Add(Me.stsMessage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSet)
        Me.Controls.Add(Me.txtPassword2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.lblPassword)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.hlpProvider.SetHelpKeyword(Me, "230")
        Me.hlpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetPassword"
        Me.hlpProvider.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Password"
        Me.TopMost = True
        Me.stsMessage.ResumeLayout(False)
        Me.stsMessage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents stsMessage As System.Windows.Forms.StatusStrip
    Friend WithEvents lblPasswordStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents hlpProvider As System.Windows.Forms.HelpProvider
End Class
