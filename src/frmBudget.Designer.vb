<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBudget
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
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim DataPoint5 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series
        Dim DataPoint6 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 0.0R)
        Me.splitcontainerBudget = New System.Windows.Forms.SplitContainer
        Me.chrtBudget = New System.Windows.Forms.DataVisualization.Charting.Chart
        Me.lblActualTotal = New System.Windows.Forms.Label
        Me.lblBudgetedTotal = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.grdBudget = New System.Windows.Forms.DataGridView
        Me.colBudgetCategory = New System.Windows.Forms.DataGridViewLinkColumn
        Me.colBudgetGoal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBudgetActual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBudgetDifference = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnShowBudget = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbBudgetYear = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbBudgetMonth = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.splitcontainerBudget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitcontainerBudget.Panel1.SuspendLayout()
        Me.splitcontainerBudget.Panel2.SuspendLayout()
        Me.splitcontainerBudget.SuspendLayout()
        CType(Me.chrtBudget, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBudget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitcontainerBudget
        '
        Me.splitcontainerBudget.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitcontainerBudget.Location = New System.Drawing.Point(3, 49)
        Me.splitcontainerBudget.Name = "splitcontainerBudget"
        '
        'splitcontainerBudget.Panel1
        '
        Me.splitcontainerBudget.Panel1.Controls.Add(Me.chrtBudget)
        '
        'splitcontainerBudget.Panel2
        '
        Me.splitcontainerBudget.Panel2.Controls.Add(Me.lblActualTotal)
        Me.splitcontainerBudget.Panel2.Controls.Add(Me.lblBudgetedTotal)
        Me.splitcontainerBudget.Panel2.Controls.Add(Me.Label19)
        Me.splitcontainerBudget.Panel2.Controls.Add(Me.Label18)
        Me.splitcontainerBudget.Panel2.Controls.Add(Me.grdBudget)
        Me.splitcontainerBudget.Size = New System.Drawing.Size(762, 466)
        Me.splitcontainerBudget.SplitterDistance = 387
        Me.splitcontainerBudget.TabIndex = 19
        '
        'chrtBudget
        '
        Me.chrtBudget.BackImageTransparentColor = System.Drawing.SystemColors.Control
        Me.chrtBudget.BackSecondaryColor = System.Drawing.SystemColors.Control
        Me.chrtBudget.BorderlineColor = System.Drawing.SystemColors.Control
        Me.chrtBudget.BorderSkin.BackColor = System.Drawing.Color.Transparent
        Me.chrtBudget.BorderSkin.BackSecondaryColor = System.Drawing.SystemColors.Control
        Me.chrtBudget.BorderSkin.BorderColor = System.Drawing.SystemColors.Control
        Me.chrtBudget.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.chrtBudget.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea2.AxisX.Interval = 1.0R
        ChartArea2.AxisX.IntervalOffset = 1.0R
        ChartArea2.AxisX.LabelStyle.TruncatedLabels = True
        ChartArea2.AxisX.MajorTickMark.Enabled = False
        ChartArea2.AxisX.MajorTickMark.Interval = 0.0R
        ChartArea2.AxisX.MajorTickMark.IntervalOffset = 0.0R
        ChartArea2.AxisX.MajorTickMark.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea2.AxisX.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea2.AxisX.MinorGrid.LineColor = System.Drawing.Color.Transparent
        ChartArea2.AxisX.ScaleView.Size = 8.0R
        ChartArea2.AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.SmallScroll
        ChartArea2.AxisX2.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisX2.MajorGrid.Interval = 0.0R
        ChartArea2.AxisX2.MajorGrid.IntervalOffset = 0.0R
        ChartArea2.AxisX2.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea2.AxisX2.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.AcrossAxis
        ChartArea2.AxisY.MajorTickMark.Enabled = False
        ChartArea2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea2.BorderColor = System.Drawing.Color.Transparent
        ChartArea2.IsSameFontSizeForAllAxes = True
        ChartArea2.Name = "ChartArea1"
        Me.chrtBudget.ChartAreas.Add(ChartArea2)
        Me.chrtBudget.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpProvider1.SetHelpKeyword(Me.chrtBudget, "370")
        Me.HelpProvider1.SetHelpNavigator(Me.chrtBudget, System.Windows.Forms.HelpNavigator.TopicId)
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend2.ItemColumnSpacing = 10
        Legend2.Name = "Legend1"
        Legend2.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chrtBudget.Legends.Add(Legend2)
        Me.chrtBudget.Location = New System.Drawing.Point(0, 0)
        Me.chrtBudget.Name = "chrtBudget"
        Series3.ChartArea = "ChartArea1"
        Series3.Color = System.Drawing.Color.Lime
        Series3.CustomProperties = "DrawingStyle=Cylinder, PointWidth=0.7"
        Series3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series3.Legend = "Legend1"
        Series3.LegendText = "Actual"
        Series3.Name = "seriesActual"
        DataPoint5.ToolTip = "Sample"
        Series3.Points.Add(DataPoint5)
        Series4.ChartArea = "ChartArea1"
        Series4.Color = System.Drawing.Color.Blue
        Series4.CustomProperties = "DrawingStyle=Cylinder, PointWidth=0.7"
        Series4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series4.Legend = "Legend1"
        Series4.LegendText = "Budget"
        Series4.Name = "seriesGoal"
        DataPoint6.ToolTip = "Sample"
        Series4.Points.Add(DataPoint6)
        Me.chrtBudget.Series.Add(Series3)
        Me.chrtBudget.Series.Add(Series4)
        Me.HelpProvider1.SetShowHelp(Me.chrtBudget, True)
        Me.chrtBudget.Size = New System.Drawing.Size(387, 466)
        Me.chrtBudget.TabIndex = 12
        Me.chrtBudget.Text = "Chart1"
        '
        'lblActualTotal
        '
        Me.lblActualTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActualTotal.Location = New System.Drawing.Point(282, 446)
        Me.lblActualTotal.Name = "lblActualTotal"
        Me.lblActualTotal.Size = New System.Drawing.Size(70, 13)
        Me.lblActualTotal.TabIndex = 10
        Me.lblActualTotal.Text = "$0.00"
        Me.lblActualTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBudgetedTotal
        '
        Me.lblBudgetedTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBudgetedTotal.Location = New System.Drawing.Point(282, 427)
        Me.lblBudgetedTotal.Name = "lblBudgetedTotal"
        Me.lblBudgetedTotal.Size = New System.Drawing.Size(70, 13)
        Me.lblBudgetedTotal.TabIndex = 9
        Me.lblBudgetedTotal.Text = "$0.00"
        Me.lblBudgetedTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(209, 446)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Actual Total:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(205, 427)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 13)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Budget Total:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdBudget
        '
        Me.grdBudget.AllowUserToAddRows = False
        Me.grdBudget.AllowUserToDeleteRows = False
        Me.grdBudget.AllowUserToResizeRows = False
        Me.grdBudget.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBudget.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBudget.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdBudget.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBudget.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBudgetCategory, Me.colBudgetGoal, Me.colBudgetActual, Me.colBudgetDifference})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBudget.DefaultCellStyle = DataGridViewCellStyle3
        Me.HelpProvider1.SetHelpKeyword(Me.grdBudget, "370")
        Me.HelpProvider1.SetHelpNavigator(Me.grdBudget, System.Windows.Forms.HelpNavigator.TopicId)
        Me.grdBudget.Location = New System.Drawing.Point(0, 0)
        Me.grdBudget.Name = "grdBudget"
        Me.grdBudget.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBudget.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdBudget.RowHeadersVisible = False
        Me.grdBudget.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpProvider1.SetShowHelp(Me.grdBudget, True)
        Me.grdBudget.Size = New System.Drawing.Size(368, 414)
        Me.grdBudget.TabIndex = 0
        '
        'colBudgetCategory
        '
        Me.colBudgetCategory.ActiveLinkColor = System.Drawing.Color.Blue
        Me.colBudgetCategory.HeaderText = "Category"
        Me.colBudgetCategory.LinkColor = System.Drawing.Color.Blue
        Me.colBudgetCategory.Name = "colBudgetCategory"
        Me.colBudgetCategory.ReadOnly = True
        Me.colBudgetCategory.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colBudgetCategory.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colBudgetCategory.VisitedLinkColor = System.Drawing.Color.Blue
        Me.colBudgetCategory.Width = 150
        '
        'colBudgetGoal
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colBudgetGoal.DefaultCellStyle = DataGridViewCellStyle4
        Me.colBudgetGoal.HeaderText = "Budget"
        Me.colBudgetGoal.Name = "colBudgetGoal"
        Me.colBudgetGoal.ReadOnly = True
        Me.colBudgetGoal.Width = 75
        '
        'colBudgetActual
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colBudgetActual.DefaultCellStyle = DataGridViewCellStyle5
        Me.colBudgetActual.HeaderText = "Actual"
        Me.colBudgetActual.Name = "colBudgetActual"
        Me.colBudgetActual.ReadOnly = True
        Me.colBudgetActual.Width = 75
        '
        'colBudgetDifference
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "C2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colBudgetDifference.DefaultCellStyle = DataGridViewCellStyle6
        Me.colBudgetDifference.HeaderText = "Difference"
        Me.colBudgetDifference.Name = "colBudgetDifference"
        Me.colBudgetDifference.ReadOnly = True
        Me.colBudgetDifference.Width = 75
        '
        'btnShowBudget
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnShowBudget, "370")
        Me.HelpProvider1.SetHelpNavigator(Me.btnShowBudget, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnShowBudget.Location = New System.Drawing.Point(129, 22)
        Me.btnShowBudget.Name = "btnShowBudget"
        Me.HelpProvider1.SetShowHelp(Me.btnShowBudget, True)
        Me.btnShowBudget.Size = New System.Drawing.Size(64, 21)
        Me.btnShowBudget.TabIndex = 16
        Me.btnShowBudget.Text = "Budget"
        Me.btnShowBudget.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(81, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Year"
        '
        'cmbBudgetYear
        '
        Me.cmbBudgetYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBudgetYear.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbBudgetYear, "370")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbBudgetYear, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbBudgetYear.Location = New System.Drawing.Point(66, 22)
        Me.cmbBudgetYear.Name = "cmbBudgetYear"
        Me.HelpProvider1.SetShowHelp(Me.cmbBudgetYear, True)
        Me.cmbBudgetYear.Size = New System.Drawing.Size(57, 21)
        Me.cmbBudgetYear.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(23, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Month"
        '
        'cmbBudgetMonth
        '
        Me.cmbBudgetMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBudgetMonth.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbBudgetMonth, "370")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbBudgetMonth, System.Windows.Forms.HelpNavigator.TopicId)
        Me.cmbBudgetMonth.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbBudgetMonth.Location = New System.Drawing.Point(23, 22)
        Me.cmbBudgetMonth.Name = "cmbBudgetMonth"
        Me.HelpProvider1.SetShowHelp(Me.cmbBudgetMonth, True)
        Me.cmbBudgetMonth.Size = New System.Drawing.Size(37, 21)
        Me.cmbBudgetMonth.TabIndex = 14
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'frmBudget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 517)
        Me.ControlBox = False
        Me.Controls.Add(Me.splitcontainerBudget)
        Me.Controls.Add(Me.btnShowBudget)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbBudgetYear)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbBudgetMonth)
        Me.HelpProvider1.SetHelpKeyword(Me, "370")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MinimizeBox = False
        Me.Name = "frmBudget"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Budget"
        Me.splitcontainerBudget.Panel1.ResumeLayout(False)
        Me.splitcontainerBudget.Panel2.ResumeLayout(False)
        Me.splitcontainerBudget.Panel2.PerformLayout()
        CType(Me.splitcontainerBudget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitcontainerBudget.ResumeLayout(False)
        CType(Me.chrtBudget, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBudget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents splitcontainerBudget As System.Windows.Forms.SplitContainer
    Friend WithEvents chrtBudget As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents lblActualTotal As System.Windows.Forms.Label
    Friend WithEvents lblBudgetedTotal As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents grdBudget As System.Windows.Forms.DataGridView
    Friend WithEvents colBudgetCategory As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colBudgetGoal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBudgetActual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBudgetDifference As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnShowBudget As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbBudgetYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbBudgetMonth As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
