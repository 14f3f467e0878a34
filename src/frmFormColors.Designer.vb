<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormColors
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Gas Bill", "$96.35"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Phone Bill", "$21.68"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Electric Bill", "$159.27"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormColors))
        Me.panelForm = New System.Windows.Forms.Panel
        Me.lnklblAccountRegister = New System.Windows.Forms.LinkLabel
        Me.lnklblAccountSummary = New System.Windows.Forms.LinkLabel
        Me.lnklblRecurring = New System.Windows.Forms.LinkLabel
        Me.lstvwSetColor = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.rdoFormColor = New System.Windows.Forms.RadioButton
        Me.rdoList = New System.Windows.Forms.RadioButton
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnChooseColor = New System.Windows.Forms.Button
        Me.colorDialog = New System.Windows.Forms.ColorDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.panelForm.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelForm
        '
        Me.panelForm.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.panelForm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelForm.Controls.Add(Me.lnklblAccountRegister)
        Me.panelForm.Controls.Add(Me.lnklblAccountSummary)
        Me.panelForm.Controls.Add(Me.lnklblRecurring)
        Me.panelForm.Controls.Add(Me.lstvwSetColor)
        Me.HelpProvider1.SetHelpKeyword(Me.panelForm, "280")
        Me.HelpProvider1.SetHelpNavigator(Me.panelForm, System.Windows.Forms.HelpNavigator.TopicId)
        Me.panelForm.Location = New System.Drawing.Point(16, 60)
        Me.panelForm.Name = "panelForm"
        Me.HelpProvider1.SetShowHelp(Me.panelForm, True)
        Me.panelForm.Size = New System.Drawing.Size(537, 269)
        Me.panelForm.TabIndex = 2
        '
        'lnklblAccountRegister
        '
        Me.lnklblAccountRegister.AutoSize = True
        Me.lnklblAccountRegister.Location = New System.Drawing.Point(272, 10)
        Me.lnklblAccountRegister.Name = "lnklblAccountRegister"
        Me.lnklblAccountRegister.Size = New System.Drawing.Size(89, 13)
        Me.lnklblAccountRegister.TabIndex = 39
        Me.lnklblAccountRegister.TabStop = True
        Me.lnklblAccountRegister.Text = "Account Register"
        '
        'lnklblAccountSummary
        '
        Me.lnklblAccountSummary.AutoSize = True
        Me.lnklblAccountSummary.Location = New System.Drawing.Point(173, 10)
        Me.lnklblAccountSummary.Name = "lnklblAccountSummary"
        Me.lnklblAccountSummary.Size = New System.Drawing.Size(93, 13)
        Me.lnklblAccountSummary.TabIndex = 38
        Me.lnklblAccountSummary.TabStop = True
        Me.lnklblAccountSummary.Text = "Account Summary"
        '
        'lnklblRecurring
        '
        Me.lnklblRecurring.AutoSize = True
        Me.lnklblRecurring.Location = New System.Drawing.Point(376, 10)
        Me.lnklblRecurring.Name = "lnklblRecurring"
        Me.lnklblRecurring.Size = New System.Drawing.Size(117, 13)
        Me.lnklblRecurring.TabIndex = 37
        Me.lnklblRecurring.TabStop = True
        Me.lnklblRecurring.Text = "Recurring Transactions"
        '
        'lstvwSetColor
        '
        Me.lstvwSetColor.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstvwSetColor.FullRowSelect = True
        Me.lstvwSetColor.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpKeyword(Me.lstvwSetColor, "280")
        Me.HelpProvider1.SetHelpNavigator(Me.lstvwSetColor, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lstvwSetColor.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.lstvwSetColor.Location = New System.Drawing.Point(3, 56)
        Me.lstvwSetColor.MultiSelect = False
        Me.lstvwSetColor.Name = "lstvwSetColor"
        Me.HelpProvider1.SetShowHelp(Me.lstvwSetColor, True)
        Me.lstvwSetColor.Size = New System.Drawing.Size(159, 121)
        Me.lstvwSetColor.TabIndex = 0
        Me.lstvwSetColor.UseCompatibleStateImageBehavior = False
        Me.lstvwSetColor.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Description"
        Me.ColumnHeader1.Width = 75
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Amount"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(553, 347)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'rdoFormColor
        '
        Me.rdoFormColor.AutoSize = True
        Me.rdoFormColor.Checked = True
        Me.HelpProvider1.SetHelpKeyword(Me.rdoFormColor, "280")
        Me.HelpProvider1.SetHelpNavigator(Me.rdoFormColor, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoFormColor.Location = New System.Drawing.Point(573, 247)
        Me.rdoFormColor.Name = "rdoFormColor"
        Me.HelpProvider1.SetShowHelp(Me.rdoFormColor, True)
        Me.rdoFormColor.Size = New System.Drawing.Size(48, 17)
        Me.rdoFormColor.TabIndex = 4
        Me.rdoFormColor.TabStop = True
        Me.rdoFormColor.Text = "Form"
        Me.rdoFormColor.UseVisualStyleBackColor = True
        '
        'rdoList
        '
        Me.rdoList.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.rdoList, "280")
        Me.HelpProvider1.SetHelpNavigator(Me.rdoList, System.Windows.Forms.HelpNavigator.TopicId)
        Me.rdoList.Location = New System.Drawing.Point(573, 279)
        Me.rdoList.Name = "rdoList"
        Me.HelpProvider1.SetShowHelp(Me.rdoList, True)
        Me.rdoList.Size = New System.Drawing.Size(41, 17)
        Me.rdoList.TabIndex = 5
        Me.rdoList.Text = "List"
        Me.rdoList.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnSave, "280")
        Me.HelpProvider1.SetHelpNavigator(Me.btnSave, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnSave.Location = New System.Drawing.Point(464, 367)
        Me.btnSave.Name = "btnSave"
        Me.HelpProvider1.SetShowHelp(Me.btnSave, True)
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnCancel, "280")
        Me.HelpProvider1.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCancel.Location = New System.Drawing.Point(573, 367)
        Me.btnCancel.Name = "btnCancel"
        Me.HelpProvider1.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(93, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnChooseColor
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnChooseColor, "280")
        Me.HelpProvider1.SetHelpNavigator(Me.btnChooseColor, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnChooseColor.Location = New System.Drawing.Point(573, 328)
        Me.btnChooseColor.Name = "btnChooseColor"
        Me.HelpProvider1.SetShowHelp(Me.btnChooseColor, True)
        Me.btnChooseColor.Size = New System.Drawing.Size(93, 23)
        Me.btnChooseColor.TabIndex = 7
        Me.btnChooseColor.Text = "Choose Color"
        Me.btnChooseColor.UseVisualStyleBackColor = True
        '
        'colorDialog
        '
        Me.colorDialog.Color = System.Drawing.Color.Transparent
        Me.colorDialog.FullOpen = True
        '
        'frmFormColors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 395)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnChooseColor)
        Me.Controls.Add(Me.rdoList)
        Me.Controls.Add(Me.rdoFormColor)
        Me.Controls.Add(Me.panelForm)
        Me.Controls.Add(Me.PictureBox1)
        Me.HelpProvider1.SetHelpKeyword(Me, "280")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Name = "frmFormColors"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Form Colors"
        Me.panelForm.ResumeLayout(False)
        Me.panelForm.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelForm As System.Windows.Forms.Panel
    Friend WithEvents lstvwSetColor As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rdoFormColor As System.Windows.Forms.RadioButton
    Friend WithEvents rdoList As System.Windows.Forms.RadioButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnChooseColor As System.Windows.Forms.Button
    Friend WithEvents colorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents lnklblAccountRegister As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblAccountSummary As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblRecurring As System.Windows.Forms.LinkLabel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
