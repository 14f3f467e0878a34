<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRestore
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
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpboxRestore = New System.Windows.Forms.GroupBox()
        Me.btnRestoreAccount = New System.Windows.Forms.Button()
        Me.btnDeleteBackupFile = New System.Windows.Forms.Button()
        Me.btnRestoreFullSystem = New System.Windows.Forms.Button()
        Me.lstRestoreAccounts = New System.Windows.Forms.ListBox()
        Me.lstvwRestoreFileList = New System.Windows.Forms.ListView()
        Me.colBackupFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colBackupDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.toolstriplblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.rdoFullSystem = New System.Windows.Forms.RadioButton()
        Me.rdoFullAccount = New System.Windows.Forms.RadioButton()
        Me.hlpProvider = New System.Windows.Forms.HelpProvider()
        Me.grpboxRestore.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlpProvider.SetHelpKeyword(Me.btnClose, "400")
        Me.hlpProvider.SetHelpNavigator(Me.btnClose, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnClose.Location = New System.Drawing.Point(520, 285)
        Me.btnClose.Name = "btnClose"
        Me.hlpProvider.SetShowHelp(Me.btnClose, True)
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpboxRestore
        '
        Me.grpboxRestore.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpboxRestore.Controls.Add(Me.btnRestoreAccount)
        Me.grpboxRestore.Controls.Add(Me.btnDeleteBackupFile)
        Me.grpboxRestore.Controls.Add(Me.btnRestoreFullSystem)
        Me.grpboxRestore.Controls.Add(Me.lstRestoreAccounts)
        Me.grpboxRestore.Controls.Add(Me.lstvwRestoreFileList)
        Me.hlpProvider.SetHelpKeyword(Me.grpboxRestore, "400")
        Me.hlpProvider.SetHelpNavigator(Me.grpboxRestore, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grpboxRestore.Location = New System.Drawing.Point(12, 39)
        Me.grpboxRestore.Name = "grpboxRestore"
        Me.hlpProvider.SetShowHelp(Me.grpboxRestore, True)
        Me.grpboxRestore.Size = New System.Drawing.Size(590, 239)
        Me.grpboxRestore.TabIndex = 3
        Me.grpboxRestore.TabStop = False
        Me.grpboxRestore.Text = "Restore"
        '
        'btnRestoreAccount
        '
        Me.btnRestoreAccount.BackColor = System.Drawing.SystemColors.Control
        Me.hlpProvider.SetHelpKeyword(Me.btnRestoreAccount, "400")
        Me.hlpProvider.SetHelpNavigator(Me.btnRestoreAccount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnRestoreAccount.Location = New System.Drawing.Point(476, 185)
        Me.btnRestoreAccount.Name = "btnRestoreAccount"
        Me.hlpProvider.SetShowHelp(Me.btnRestoreAccount, True)
        Me.btnRestoreAccount.Size = New System.Drawing.Size(107, 23)
        Me.btnRestoreAccount.TabIndex = 15
        Me.btnRestoreAccount.Text = "R&estore Account"
        Me.btnRestoreAccount.UseVisualStyleBackColor = False
        '
        'btnDeleteBackupFile
        '
        Me.btnDeleteBackupFile.BackColor = System.Drawing.SystemColors.Control
        Me.hlpProvider.SetHelpKeyword(Me.btnDeleteBackupFile, "400")
        Me.hlpProvider.SetHelpNavigator(Me.btnDeleteBackupFile, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnDeleteBackupFile.Location = New System.Drawing.Point(7, 186)
        Me.btnDeleteBackupFile.Name = "btnDeleteBackupFile"
        Me.hlpProvider.SetShowHelp(Me.btnDeleteBackupFile, True)
        Me.btnDeleteBackupFile.Size = New System.Drawing.Size(119, 23)
        Me.btnDeleteBackupFile.TabIndex = 14
        Me.btnDeleteBackupFile.Text = "&Delete Backup File"
        Me.btnDeleteBackupFile.UseVisualStyleBackColor = False
        '
        'btnRestoreFullSystem
        '
        Me.btnRestoreFullSystem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRestoreFullSystem.BackColor = System.Drawing.SystemColors.Control
        Me.hlpProvider.SetHelpKeyword(Me.btnRestoreFullSystem, "400")
        Me.hlpProvider.SetHelpNavigator(Me.btnRestoreFullSystem, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnRestoreFullSystem.Location = New System.Drawing.Point(239, 185)
        Me.btnRestoreFullSystem.Name = "btnRestoreFullSystem"
        Me.hlpProvider.SetShowHelp(Me.btnRestoreFullSystem, True)
        Me.btnRestoreFullSystem.Size = New System.Drawing.Size(116, 23)
        Me.btnRestoreFullSystem.TabIndex = 8
        Me.btnRestoreFullSystem.Text = "&Restore Full System"
        Me.btnRestoreFullSystem.UseVisualStyleBackColor = False
        '
        'lstRestoreAccounts
        '
        Me.lstRestoreAccounts.FormattingEnabled = True
        Me.hlpProvider.SetHelpKeyword(Me.lstRestoreAccounts, "400")
        Me.hlpProvider.SetHelpNavigator(Me.lstRestoreAccounts, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lstRestoreAccounts.Location = New System.Drawing.Point(362, 20)
        Me.lstRestoreAccounts.Name = "lstRestoreAccounts"
        Me.hlpProvider.SetShowHelp(Me.lstRestoreAccounts, True)
        Me.lstRestoreAccounts.Size = New System.Drawing.Size(221, 160)
        Me.lstRestoreAccounts.TabIndex = 13
        '
        'lstvwRestoreFileList
        '
        Me.lstvwRestoreFileList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colBackupFile, Me.colBackupDate})
        Me.lstvwRestoreFileList.FullRowSelect = True
        Me.lstvwRestoreFileList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.hlpProvider.SetHelpKeyword(Me.lstvwRestoreFileList, "400")
        Me.hlpProvider.SetHelpNavigator(Me.lstvwRestoreFileList, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lstvwRestoreFileList.HideSelection = False
        Me.lstvwRestoreFileList.Location = New System.Drawing.Point(7, 19)
        Me.lstvwRestoreFileList.MultiSelect = False
        Me.lstvwRestoreFileList.Name = "lstvwRestoreFileList"
        Me.hlpProvider.SetShowHelp(Me.lstvwRestoreFileList, True)
        Me.lstvwRestoreFileList.Size = New System.Drawing.Size(348, 160)
        Me.lstvwRestoreFileList.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstvwRestoreFileList.TabIndex = 0
        Me.lstvwRestoreFileList.UseCompatibleStateImageBehavior = False
        Me.lstvwRestoreFileList.View = System.Windows.Forms.View.Details
        '
        'colBackupFile
        '
        Me.colBackupFile.Text = "Backup File"
        Me.colBackupFile.Width = 180
        '
        'colBackupDate
        '
        Me.colBackupDate.Text = "Backup Date"
        Me.colBackupDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colBackupDate.Width = 140
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstriplblStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 311)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(611, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'toolstriplblStatus
        '
        Me.toolstriplblStatus.Name = "toolstriplblStatus"
        Me.toolstriplblStatus.Size = New System.Drawing.Size(596, 17)
        Me.toolstriplblStatus.Spring = True
        Me.toolstriplblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoFullSystem
        '
        Me.rdoFullSystem.AutoSize = True
        Me.rdoFullSystem.Checked = True
        Me.hlpProvider.SetHelpKeyword(Me.rdoFullSystem, "400")
        Me.hlpProvider.SetHelpNavigator(Me.rdoFullSystem, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoFullSystem.Location = New System.Drawing.Point(19, 13)
        Me.rdoFullSystem.Name = "rdoFullSystem"
        Me.hlpProvider.SetShowHelp(Me.rdoFullSystem, True)
        Me.rdoFullSystem.Size = New System.Drawing.Size(78, 17)
        Me.rdoFullSystem.TabIndex = 5
        Me.rdoFullSystem.TabStop = True
        Me.rdoFullSystem.Text = "&Full System"
        Me.rdoFullSystem.UseVisualStyleBackColor = True
        '
        'rdoFullAccount
        '
        Me.rdoFullAccount.AutoSize = True
        Me.hlpProvider.SetHelpKeyword(Me.rdoFullAccount, "400")
        Me.hlpProvider.SetHelpNavigator(Me.rdoFullAccount, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoFullAccount.Location = New System.Drawing.Point(103, 13)
        Me.rdoFullAccount.Name = "rdoFullAccount"
        Me.hlpProvider.SetShowHelp(Me.rdoFullAccount, True)
        Me.rdoFullAccount.Size = New System.Drawing.Size(65, 17)
        Me.rdoFullAccount.TabIndex = 6
        Me.rdoFullAccount.Text = "&Account"
        Me.rdoFullAccount.UseVisualStyleBackColor = True
        '
        'frmRestore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(611, 333)
        Me.Controls.Add(Me.rdoFullAccount)
        Me.Controls.Add(Me.rdoFullSystem)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.grpboxRestore)
        Me.Controls.Add(Me.btnClose)
        Me.hlpProvider.SetHelpKeyword(Me, "400")
        Me.hlpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Name = "frmRestore"
        Me.hlpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Restore"
        Me.grpboxRestore.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpboxRestore As System.Windows.Forms.GroupBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents toolstriplblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lstvwRestoreFileList As System.Windows.Forms.ListView
    Friend WithEvents colBackupFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents colBackupDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents rdoFullSystem As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFullAccount As System.Windows.Forms.RadioButton
    Friend WithEvents btnRestoreFullSystem As System.Windows.Forms.Button
    Friend WithEvents lstRestoreAccounts As System.Windows.Forms.ListBox
    Friend WithEvents btnDeleteBackupFile As System.Windows.Forms.Button
    Friend WithEvents btnRestoreAccount As System.Windows.Forms.Button
    Friend WithEvents hlpProvider As System.Windows.Forms.HelpProvider
End Class
