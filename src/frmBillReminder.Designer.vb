<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBillReminder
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
        Me.OK_Button = New System.Windows.Forms.Button
        Me.grdUpcomingBills = New System.Windows.Forms.DataGridView
        Me.colAcctName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDueDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.grdUpcomingBills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HelpProvider1.SetHelpKeyword(Me.OK_Button, "311")
        Me.HelpProvider1.SetHelpNavigator(Me.OK_Button, System.Windows.Forms.HelpNavigator.TopicId)
        Me.OK_Button.Location = New System.Drawing.Point(252, 280)
        Me.OK_Button.Name = "OK_Button"
        Me.HelpProvider1.SetShowHelp(Me.OK_Button, True)
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'grdUpcomingBills
        '
        Me.grdUpcomingBills.AllowUserToAddRows = False
        Me.grdUpcomingBills.AllowUserToDeleteRows = False
        Me.grdUpcomingBills.AllowUserToOrderColumns = True
        Me.grdUpcomingBills.AllowUserToResizeRows = False
        Me.grdUpcomingBills.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdUpcomingBills.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdUpcomingBills.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdUpcomingBills.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAcctName, Me.colDescription, Me.colDueDate, Me.colAmount})
        Me.grdUpcomingBills.Dock = System.Windows.Forms.DockStyle.Top
        Me.HelpProvider1.SetHelpKeyword(Me.grdUpcomingBills, "311")
        Me.HelpProvider1.SetHelpNavigator(Me.grdUpcomingBills, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdUpcomingBills.Location = New System.Drawing.Point(0, 0)
        Me.grdUpcomingBills.MultiSelect = False
        Me.grdUpcomingBills.Name = "grdUpcomingBills"
        Me.grdUpcomingBills.ReadOnly = True
        Me.grdUpcomingBills.RowHeadersVisible = False
        Me.grdUpcomingBills.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdUpcomingBills.ShowCellErrors = False
        Me.grdUpcomingBills.ShowCellToolTips = False
        Me.grdUpcomingBills.ShowEditingIcon = False
        Me.HelpProvider1.SetShowHelp(Me.grdUpcomingBills, True)
        Me.grdUpcomingBills.ShowRowErrors = False
        Me.grdUpcomingBills.Size = New System.Drawing.Size(570, 274)
        Me.grdUpcomingBills.TabIndex = 1
        '
        'colAcctName
        '
        Me.colAcctName.HeaderText = "Account"
        Me.colAcctName.Name = "colAcctName"
        Me.colAcctName.ReadOnly = True
        Me.colAcctName.Width = 150
        '
        'colDescription
        '
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.MinimumWidth = 100
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.Width = 200
        '
        'colDueDate
        '
        Me.colDueDate.HeaderText = "Due Date"
        Me.colDueDate.Name = "colDueDate"
        Me.colDueDate.ReadOnly = True
        '
        'colAmount
        '
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.ReadOnly = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'frmBillReminder
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 315)
        Me.Controls.Add(Me.grdUpcomingBills)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "311")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBillReminder"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bill Reminder"
        CType(Me.grdUpcomingBills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents grdUpcomingBills As System.Windows.Forms.DataGridView
    Friend WithEvents colAcctName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDueDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
