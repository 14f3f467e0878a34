<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCategories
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCategories))
        Me.lstvwCategories = New System.Windows.Forms.ListView()
        Me.colCategoriesCategory = New System.Windows.Forms.ColumnHeader()
        Me.colCategoriesBudget = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblBudgetedDifference = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblBudgetedDepositTotal = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblBudgetedPaymentsTotal = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkCategoryInBudget = New System.Windows.Forms.CheckBox()
        Me.txtCategoryGoal = New System.Windows.Forms.TextBox()
        Me.lblCategoryGoal = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblCategoryDescription = New System.Windows.Forms.Label()
        Me.btnCategoryClear = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnCategoryDelete = New System.Windows.Forms.Button()
        Me.btnCategoryAddUpdate = New System.Windows.Forms.Button()
        Me.chkCategoryTaxItem = New System.Windows.Forms.CheckBox()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.pnlCategories = New System.Windows.Forms.Panel()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox2.SuspendLayout()
        Me.pnlCategories.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstvwCategories
        '
        Me.lstvwCategories.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstvwCategories.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCategoriesCategory, Me.colCategoriesBudget})
        Me.lstvwCategories.FullRowSelect = True
        Me.lstvwCategories.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.HelpProvider1.SetHelpKeyword(Me.lstvwCategories, "160")
        Me.HelpProvider1.SetHelpNavigator(Me.lstvwCategories, System.Windows.Forms.HelpNavigator.TopicId)
        Me.lstvwCategories.HideSelection = False
        Me.lstvwCategories.LabelWrap = False
        Me.lstvwCategories.Location = New System.Drawing.Point(3, 19)
        Me.lstvwCategories.MultiSelect = False
        Me.lstvwCategories.Name = "lstvwCategories"
        Me.HelpProvider1.SetShowHelp(Me.lstvwCategories, True)
        Me.lstvwCategories.ShowItemToolTips = True
        Me.lstvwCategories.Size = New System.Drawing.Size(254, 353)
        Me.lstvwCategories.TabIndex = 29
        Me.lstvwCategories.UseCompatibleStateImageBehavior = False
        Me.lstvwCategories.View = System.Windows.Forms.View.Details
        '
        'colCategoriesCategory
        '
        Me.colCategoriesCategory.Text = "Category"
        Me.colCategoriesCategory.Width = 170
        '
        'colCategoriesBudget
        '
        Me.colCategoriesBudget.Text = "Budget"
        Me.colCategoriesBudget.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblBudgetedDifference)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.lblBudgetedDepositTotal)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.lblBudgetedPaymentsTotal)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.chkCategoryInBudget)
        Me.GroupBox2.Controls.Add(Me.txtCategoryGoal)
        Me.GroupBox2.Controls.Add(Me.lblCategoryGoal)
        Me.GroupBox2.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox2.Location = New System.Drawing.Point(329, 173)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(225, 136)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Budget Information"
        '
        'lblBudgetedDifference
        '
        Me.lblBudgetedDifference.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBudgetedDifference.Location = New System.Drawing.Point(132, 113)
        Me.lblBudgetedDifference.Name = "lblBudgetedDifference"
        Me.lblBudgetedDifference.Size = New System.Drawing.Size(81, 13)
        Me.lblBudgetedDifference.TabIndex = 38
        Me.lblBudgetedDifference.Text = "$0.00"
        Me.lblBudgetedDifference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(76, 112)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 13)
        Me.Label24.TabIndex = 37
        Me.Label24.Text = "Difference:"
        '
        'lblBudgetedDepositTotal
        '
        Me.lblBudgetedDepositTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBudgetedDepositTotal.Location = New System.Drawing.Point(132, 78)
        Me.lblBudgetedDepositTotal.Name = "lblBudgetedDepositTotal"
        Me.lblBudgetedDepositTotal.Size = New System.Drawing.Size(81, 13)
        Me.lblBudgetedDepositTotal.TabIndex = 36
        Me.lblBudgetedDepositTotal.Text = "$0.00"
        Me.lblBudgetedDepositTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(57, 78)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 13)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Total Deposits:"
        '
        'lblBudgetedPaymentsTotal
        '
        Me.lblBudgetedPaymentsTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBudgetedPaymentsTotal.Location = New System.Drawing.Point(132, 95)
        Me.lblBudgetedPaymentsTotal.Name = "lblBudgetedPaymentsTotal"
        Me.lblBudgetedPaymentsTotal.Size = New System.Drawing.Size(81, 13)
        Me.lblBudgetedPaymentsTotal.TabIndex = 34
        Me.lblBudgetedPaymentsTotal.Text = "$0.00"
        Me.lblBudgetedPaymentsTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(2, 95)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(132, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Total Budgeted Payments:"
        '
        'chkCategoryInBudget
        '
        Me.chkCategoryInBudget.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkCategoryInBudget, "160")
        Me.HelpProvider1.SetHelpNavigator(Me.chkCategoryInBudget, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkCategoryInBudget.Location = New System.Drawing.Point(22, 24)
        Me.chkCategoryInBudget.Name = "chkCategoryInBudget"
        Me.HelpProvider1.SetShowHelp(Me.chkCategoryInBudget, True)
        Me.chkCategoryInBudget.Size = New System.Drawing.Size(109, 17)
        Me.chkCategoryInBudget.TabIndex = 0
        Me.chkCategoryInBudget.Text = "Include in Budget"
        Me.chkCategoryInBudget.UseVisualStyleBackColor = True
        '
        'txtCategoryGoal
        '
        Me.txtCategoryGoal.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.txtCategoryGoal, "160")
        Me.HelpProvider1.SetHelpNavigator(Me.txtCategoryGoal, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtCategoryGoal.Location = New System.Drawing.Point(143, 45)
        Me.txtCategoryGoal.Name = "txtCategoryGoal"
        Me.HelpProvider1.SetShowHelp(Me.txtCategoryGoal, True)
        Me.txtCategoryGoal.Size = New System.Drawing.Size(70, 20)
        Me.txtCategoryGoal.TabIndex = 1
        Me.txtCategoryGoal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCategoryGoal
        '
        Me.lblCategoryGoal.AutoSize = True
        Me.lblCategoryGoal.BackColor = System.Drawing.Color.Transparent
        Me.lblCategoryGoal.Enabled = False
        Me.lblCategoryGoal.Location = New System.Drawing.Point(41, 48)
        Me.lblCategoryGoal.Name = "lblCategoryGoal"
        Me.lblCategoryGoal.Size = New System.Drawing.Size(94, 13)
        Me.lblCategoryGoal.TabIndex = 16
        Me.lblCategoryGoal.Text = "Budgeted amount:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(219, 117)
        Me.ShapeContainer1.TabIndex = 39
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 143
        Me.LineShape1.X2 = 207
        Me.LineShape1.Y1 = 95
        Me.LineShape1.Y2 = 95
        '
        'lblCategoryDescription
        '
        Me.lblCategoryDescription.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblCategoryDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCategoryDescription.Location = New System.Drawing.Point(285, 19)
        Me.lblCategoryDescription.Name = "lblCategoryDescription"
        Me.lblCategoryDescription.Size = New System.Drawing.Size(336, 101)
        Me.lblCategoryDescription.TabIndex = 36
        Me.lblCategoryDescription.Text = resources.GetString("lblCategoryDescription.Text")
        '
        'btnCategoryClear
        '
        Me.HelpProvider1.SetHelpKeyword(Me.btnCategoryClear, "160")
        Me.HelpProvider1.SetHelpNavigator(Me.btnCategoryClear, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCategoryClear.Location = New System.Drawing.Point(386, 315)
        Me.btnCategoryClear.Name = "btnCategoryClear"
        Me.HelpProvider1.SetShowHelp(Me.btnCategoryClear, True)
        Me.btnCategoryClear.Size = New System.Drawing.Size(70, 21)
        Me.btnCategoryClear.TabIndex = 32
        Me.btnCategoryClear.Text = "&New"
        Me.btnCategoryClear.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(272, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Category Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Categories:"
        '
        'btnCategoryDelete
        '
        Me.btnCategoryDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnCategoryDelete.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnCategoryDelete, "160")
        Me.HelpProvider1.SetHelpNavigator(Me.btnCategoryDelete, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCategoryDelete.Location = New System.Drawing.Point(484, 315)
        Me.btnCategoryDelete.Name = "btnCategoryDelete"
        Me.HelpProvider1.SetShowHelp(Me.btnCategoryDelete, True)
        Me.btnCategoryDelete.Size = New System.Drawing.Size(70, 21)
        Me.btnCategoryDelete.TabIndex = 33
        Me.btnCategoryDelete.Text = "&Delete"
        Me.btnCategoryDelete.UseVisualStyleBackColor = False
        '
        'btnCategoryAddUpdate
        '
        Me.btnCategoryAddUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnCategoryAddUpdate.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnCategoryAddUpdate, "160")
        Me.HelpProvider1.SetHelpNavigator(Me.btnCategoryAddUpdate, System.Windows.Forms.HelpNavigator.TopicId)
        Me.btnCategoryAddUpdate.Location = New System.Drawing.Point(288, 315)
        Me.btnCategoryAddUpdate.Name = "btnCategoryAddUpdate"
        Me.HelpProvider1.SetShowHelp(Me.btnCategoryAddUpdate, True)
        Me.btnCategoryAddUpdate.Size = New System.Drawing.Size(70, 21)
        Me.btnCategoryAddUpdate.TabIndex = 31
        Me.btnCategoryAddUpdate.Text = "&Add"
        Me.btnCategoryAddUpdate.UseVisualStyleBackColor = False
        '
        'chkCategoryTaxItem
        '
        Me.chkCategoryTaxItem.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.chkCategoryTaxItem, "160")
        Me.HelpProvider1.SetHelpNavigator(Me.chkCategoryTaxItem, System.Windows.Forms.HelpNavigator.TopicId)
        Me.chkCategoryTaxItem.Location = New System.Drawing.Point(539, 140)
        Me.chkCategoryTaxItem.Name = "chkCategoryTaxItem"
        Me.HelpProvider1.SetShowHelp(Me.chkCategoryTaxItem, True)
        Me.chkCategoryTaxItem.Size = New System.Drawing.Size(67, 17)
        Me.chkCategoryTaxItem.TabIndex = 30
        Me.chkCategoryTaxItem.Text = "Tax Item"
        Me.chkCategoryTaxItem.UseVisualStyleBackColor = True
        '
        'txtCategory
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtCategory, "160")
        Me.HelpProvider1.SetHelpNavigator(Me.txtCategory, System.Windows.Forms.HelpNavigator.TopicId)
        Me.txtCategory.Location = New System.Drawing.Point(355, 138)
        Me.txtCategory.Name = "txtCategory"
        Me.HelpProvider1.SetShowHelp(Me.txtCategory, True)
        Me.txtCategory.Size = New System.Drawing.Size(178, 20)
        Me.txtCategory.TabIndex = 28
        '
        'pnlCategories
        '
        Me.pnlCategories.AutoScroll = True
        Me.pnlCategories.AutoScrollMinSize = New System.Drawing.Size(651, 375)
        Me.pnlCategories.BackColor = System.Drawing.Color.Transparent
        Me.pnlCategories.Controls.Add(Me.lblCategoryDescription)
        Me.pnlCategories.Controls.Add(Me.lstvwCategories)
        Me.pnlCategories.Controls.Add(Me.Label3)
        Me.pnlCategories.Controls.Add(Me.txtCategory)
        Me.pnlCategories.Controls.Add(Me.GroupBox2)
        Me.pnlCategories.Controls.Add(Me.chkCategoryTaxItem)
        Me.pnlCategories.Controls.Add(Me.btnCategoryAddUpdate)
        Me.pnlCategories.Controls.Add(Me.btnCategoryClear)
        Me.pnlCategories.Controls.Add(Me.btnCategoryDelete)
        Me.pnlCategories.Controls.Add(Me.Label4)
        Me.pnlCategories.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCategories.Location = New System.Drawing.Point(0, 0)
        Me.pnlCategories.Name = "pnlCategories"
        Me.pnlCategories.Size = New System.Drawing.Size(651, 375)
        Me.pnlCategories.TabIndex = 38
        '
        'frmCategories
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 375)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlCategories)
        Me.HelpProvider1.SetHelpKeyword(Me, "160")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Name = "frmCategories"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Categories"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlCategories.ResumeLayout(False)
        Me.pnlCategories.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstvwCategories As System.Windows.Forms.ListView
    Friend WithEvents colCategoriesCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCategoriesBudget As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBudgetedDifference As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblBudgetedDepositTotal As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblBudgetedPaymentsTotal As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkCategoryInBudget As System.Windows.Forms.CheckBox
    Friend WithEvents txtCategoryGoal As System.Windows.Forms.TextBox
    Friend WithEvents lblCategoryGoal As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblCategoryDescription As System.Windows.Forms.Label
    Friend WithEvents btnCategoryClear As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCategoryDelete As System.Windows.Forms.Button
    Friend WithEvents btnCategoryAddUpdate As System.Windows.Forms.Button
    Friend WithEvents chkCategoryTaxItem As System.Windows.Forms.CheckBox
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents pnlCategories As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
