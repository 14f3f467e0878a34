<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetZalledorDataLocation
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
        Me.fldrbrowserZalledorDataLocation = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnSaveLocation = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDataDirectory = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'btnBrowse
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnBrowse, "301")
        Me.HelpProvider1.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnBrowse.Location = New System.Drawing.Point(404, 13)
        Me.btnBrowse.Name = "btnBrowse"
        Me.HelpProvider1.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 0
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnSaveLocation
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnSaveLocation, "301")
        Me.HelpProvider1.SetHelpNavigator(Me.btnSaveLocation, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnSaveLocation.Location = New System.Drawing.Point(86, 41)
        Me.btnSaveLocation.Name = "btnSaveLocation"
        Me.HelpProvider1.SetShowHelp(Me.btnSaveLocation, True)
        Me.btnSaveLocation.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveLocation.TabIndex = 1
        Me.btnSaveLocation.Text = "&Save"
        Me.btnSaveLocation.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider1.SetHelpKeyword(Me.btnCancel, "301")
        Me.HelpProvider1.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCancel.Location = New System.Drawing.Point(323, 41)
        Me.btnCancel.Name = "btnCancel"
        Me.HelpProvider1.SetShowHelp(Me.btnCancel, True)
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Data Folder"
        '
        'txtDataDirectory
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtDataDirectory, "301")
        Me.HelpProvider1.SetHelpNavigator(Me.txtDataDirectory, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtDataDirectory.Location = New System.Drawing.Point(86, 15)
        Me.txtDataDirectory.Name = "txtDataDirectory"
        Me.txtDataDirectory.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtDataDirectory, True)
        Me.txtDataDirectory.Size = New System.Drawing.Size(312, 20)
        Me.txtDataDirectory.TabIndex = 4
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'frmSetZalledorDataLocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 74)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtDataDirectory)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveLocation)
        Me.Controls.Add(Me.btnBrowse)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "301")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetZalledorDataLocation"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set SyreTec Data Folder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fldrbrowserZalledorDataLocation As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnSaveLocation As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDataDirectory As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
