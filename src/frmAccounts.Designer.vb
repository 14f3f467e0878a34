<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccounts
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdSummary = New System.Windows.Forms.DataGridView()
        Me.colGUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAcctName = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.colURL = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.colRecBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBalance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEdit = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.grdSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdSummary
        '
        Me.grdSummary.AllowUserToAddRows = False
        Me.grdSummary.AllowUserToDeleteRows = False
        Me.grdSummary.AllowUserToResizeRows = False
        Me.grdSummary.BackgroundColor = System.Drawing.SystemColors.Control
        Me.grdSummary.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSummary.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGUID, Me.colType, Me.colAcctName, Me.colURL, Me.colRecBalance, Me.colBalance, Me.colEdit})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSummary.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpProvider1.SetHelpKeyword(Me.grdSummary, "430")
        Me.HelpProvider1.SetHelpNavigator(Me.grdSummary, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdSummary.Location = New System.Drawing.Point(0, 0)
        Me.grdSummary.MultiSelect = False
        Me.grdSummary.Name = "grdSummary"
        Me.grdSummary.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSummary.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdSummary.RowHeadersVisible = False
        Me.grdSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSummary.ShowEditingIcon = False
        Me.HelpProvider1.SetShowHelp(Me.grdSummary, True)
        Me.grdSummary.Size = New System.Drawing.Size(664, 499)
        Me.grdSummary.TabIndex = 2
        '
        'colGUID
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Transparent
        Me.colGUID.DefaultCellStyle = DataGridViewCellStyle5
        Me.colGUID.HeaderText = "GUID"
        Me.colGUID.Name = "colGUID"
        Me.colGUID.ReadOnly = True
        Me.colGUID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colGUID.Visible = False
        '
        'colType
        '
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.colType.DefaultCellStyle = DataGridViewCellStyle6
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.ReadOnly = True
        Me.colType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colAcctName
        '
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.colAcctName.DefaultCellStyle = DataGridViewCellStyle7
        Me.colAcctName.HeaderText = "Account"
        Me.colAcctName.LinkColor = System.Drawing.Color.Blue
        Me.colAcctName.Name = "colAcctName"
        Me.colAcctName.ReadOnly = True
        Me.colAcctName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAcctName.TrackVisitedState = False
        Me.colAcctName.VisitedLinkColor = System.Drawing.Color.Blue
        Me.colAcctName.Width = 200
        '
        'colURL
        '
        Me.colURL.HeaderText = "URL"
        Me.colURL.Name = "colURL"
        Me.colURL.ReadOnly = True
        Me.colURL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colURL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colURL.Visible = False
        '
        'colRecBalance
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.colRecBalance.DefaultCellStyle = DataGridViewCellStyle8
        Me.colRecBalance.HeaderText = "Reconciled Balance"
        Me.colRecBalance.Name = "colRecBalance"
        Me.colRecBalance.ReadOnly = True
        Me.colRecBalance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRecBalance.Width = 130
        '
        'colBalance
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "C2"
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.colBalance.DefaultCellStyle = DataGridViewCellStyle9
        Me.colBalance.HeaderText = "Current Balance"
        Me.colBalance.Name = "colBalance"
        Me.colBalance.ReadOnly = True
        Me.colBalance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBalance.Width = 120
        '
        'colEdit
        '
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.colEdit.DefaultCellStyle = DataGridViewCellStyle10
        Me.colEdit.HeaderText = "Edit Account"
        Me.colEdit.Name = "colEdit"
        Me.colEdit.ReadOnly = True
        Me.colEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit.TrackVisitedState = False
        Me.colEdit.Width = 90
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'frmAccounts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 499)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdSummary)
        Me.HelpProvider1.SetHelpKeyword(Me, "430")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MinimizeBox = False
        Me.Name = "frmAccounts"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Account Summary"
        CType(Me.grdSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdSummary As System.Windows.Forms.DataGridView
    Friend WithEvents colGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAcctName As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colURL As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colRecBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEdit As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
