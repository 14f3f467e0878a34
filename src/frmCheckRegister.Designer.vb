<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCheckRegister
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents pnlAccountRegister As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lnklblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button
    Friend WithEvents btnUpdateRegisterView As System.Windows.Forms.Button
    Friend WithEvents tabctrlTransactions As System.Windows.Forms.TabControl
    Friend WithEvents tabPayment As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentRecurring As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaymentSplitTransaction As System.Windows.Forms.Label
    Friend WithEvents lnklblPaymentSplitEntry As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPaymentOriginalAmount As System.Windows.Forms.Label
    Friend WithEvents btnPaymentNew As System.Windows.Forms.Button
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents txtPaymentNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkPaymentTaxItem As System.Windows.Forms.CheckBox
    Friend WithEvents chkPaymentReconciled As System.Windows.Forms.CheckBox
    Friend WithEvents chkPaymentVoid As System.Windows.Forms.CheckBox
    Friend WithEvents btnPaymentDelete As System.Windows.Forms.Button
    Friend WithEvents lblPaymentGUID As System.Windows.Forms.Label
    Friend WithEvents btnPaymentAddUpdate As System.Windows.Forms.Button
    Friend WithEvents txtCheckNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckNumber As System.Windows.Forms.Label
    Friend WithEvents lblPaymentType As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPaymentDescription As System.Windows.Forms.ComboBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtPaymentAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents datepickPayment As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lbltabPayment As System.Windows.Forms.Label
    Friend WithEvents tabDeposit As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbDepositRecurring As System.Windows.Forms.ComboBox
    Friend WithEvents lblDepositSplitTransaction As System.Windows.Forms.Label
    Friend WithEvents lnklblDepositSplitTransaction As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDepositOriginalAmount As System.Windows.Forms.Label
    Friend WithEvents chkDepositTaxItem As System.Windows.Forms.CheckBox
    Friend WithEvents chkDepositReconciled As System.Windows.Forms.CheckBox
    Friend WithEvents btnDepositNew As System.Windows.Forms.Button
    Friend WithEvents lblDepositNotes As System.Windows.Forms.Label
    Friend WithEvents txtDepositNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblDepositGUID As System.Windows.Forms.Label
    Friend WithEvents lblDepositType As System.Windows.Forms.Label
    Friend WithEvents cmbDepositType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDepositDescription As System.Windows.Forms.ComboBox
    Friend WithEvents lblDepositCategory As System.Windows.Forms.Label
    Friend WithEvents cmbDepositCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblDepositAmount As System.Windows.Forms.Label
    Friend WithEvents txtDepositAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblDepositDate As System.Windows.Forms.Label
    Friend WithEvents datepickDeposit As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDepositDescription As System.Windows.Forms.Label
    Friend WithEvents btnDepositDelete As System.Windows.Forms.Button
    Friend WithEvents btnDepositAddUpdate As System.Windows.Forms.Button
    Friend WithEvents lbltabDeposit As System.Windows.Forms.Label
    Friend WithEvents tabTransfer As System.Windows.Forms.TabPage
    Friend WithEvents lblTransferPaymentAcctGUID As System.Windows.Forms.Label
    Friend WithEvents lbltabTransfer As System.Windows.Forms.Label
    Friend WithEvents lblTransferOriginalAmount As System.Windows.Forms.Label
    Friend WithEvents lblTransferCurrentRecordGUID As System.Windows.Forms.Label
    Friend WithEvents lblTransferDepositAcctGUID As System.Windows.Forms.Label
    Friend WithEvents chkTransferTaxItem As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransferReconciled As System.Windows.Forms.CheckBox
    Friend WithEvents lblTransferComments As System.Windows.Forms.Label
    Friend WithEvents txtTransferNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmbTransferToFrom As System.Windows.Forms.ComboBox
    Friend WithEvents lblTransferCurrentAccount As System.Windows.Forms.Label
    Friend WithEvents btnTransferNew As System.Windows.Forms.Button
    Friend WithEvents btnTransferDelete As System.Windows.Forms.Button
    Friend WithEvents btnTransferAddUpdate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTransferAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTransferDate As System.Windows.Forms.Label
    Friend WithEvents datepickTransfer As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbTransferAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblTransferAccount As System.Windows.Forms.Label
    Friend WithEvents chkClearSearch As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnreconciled As System.Windows.Forms.CheckBox
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents datetimeRegisterView As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblRegisterView As System.Windows.Forms.Label
    Friend WithEvents cmbRegisterView As System.Windows.Forms.ComboBox
    Friend WithEvents grdCheckRegister As System.Windows.Forms.DataGridView
    Friend WithEvents printdocCheckRegister As System.Drawing.Printing.PrintDocument

    Friend WithEvents GUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZalledorTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents DebitAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAttachment As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Reconciled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRegisterBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoid As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents tabSearch As System.Windows.Forms.TabPage
    Friend WithEvents tabSeparator As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents datepickSearchEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents datepickSearchStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents rdoSearchCustom As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSearchFullAccount As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbSearchTransType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearchCheckNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbSearchCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSearchTransaction As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbSearchDescription As System.Windows.Forms.ComboBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents chkSearchTaxItem As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchVoid As System.Windows.Forms.CheckBox
End Class
