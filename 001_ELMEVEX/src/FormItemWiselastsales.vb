' Declares a designer-built Windows Forms form whose panels, tab pages, filter inputs and spread
' grids are held in WithEvents fields, with a constructor that builds them through
' InitializeComponent. Several blocks of integer constants each number the columns of one grid
' layout from 1: sales register, delivery note, receivable, an item line layout and customer
' statement. Decimal fields hold running totals, and string fields hold form-level settings.
' Dispose releases the designer's component container before the base form cleans up its own
' resources.
Imports System.Data.SqlClient
Imports BL

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormItemWiselastsales
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, any handler bound with a Handles clause
    ''' attaches automatically whenever a control is assigned to its field and detaches when the
    ''' field is replaced.
    ''' </summary>
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents Buttonload As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxDateSelection As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDateType As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Labeldelaydays As System.Windows.Forms.Label
    Friend WithEvents TextBoxdelaydays As System.Windows.Forms.TextBox
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelPayMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCustError As System.Windows.Forms.Label
    Friend WithEvents PnlSD As System.Windows.Forms.Panel
    Friend WithEvents RbtDetail As System.Windows.Forms.RadioButton
    Friend WithEvents RbtSummary As System.Windows.Forms.RadioButton
    Friend WithEvents ChkWithProfit As CheckBox
    Friend WithEvents txtsalesman As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesMan As System.Windows.Forms.Label
    Friend WithEvents PnlSalesRegister As System.Windows.Forms.Panel
    Friend WithEvents GridSalesRegister As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabSalesRegister As System.Windows.Forms.TabPage
    Friend WithEvents TabDN As System.Windows.Forms.TabPage
    Friend WithEvents PnlDeliveryNote As System.Windows.Forms.Panel
    Friend WithEvents GridDN As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TabStamtAccntCus As System.Windows.Forms.TabPage
    Friend WithEvents PnlCusSOA As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblGT As System.Windows.Forms.Label
    Friend WithEvents txtCB As System.Windows.Forms.TextBox
    Friend WithEvents txtDebitT As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditT As System.Windows.Forms.TextBox
    Friend WithEvents TabOSRecievable As System.Windows.Forms.TabPage
    Friend WithEvents PnlOsRecievable As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtPAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtTAmt As System.Windows.Forms.TextBox
    Friend WithEvents TabCusItemD As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GridCusDtls As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Label4 As Label
    Friend WithEvents txtCusTotal As TextBox
    Friend WithEvents lblBranchName As Label
    Friend WithEvents txtBranchName As TextBox
    Friend WithEvents lblBranchMandatory As Label
    Friend WithEvents ChkPDC As CheckBox
    Friend WithEvents TextBoxOpenBal As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents lblcusbranch As System.Windows.Forms.Label
    Friend WithEvents Txtcustomerbranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtboxItemDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblItemdesc As System.Windows.Forms.Label

    ''' <summary>
    ''' These form-level fields start as Nothing for the strings and 0 for the Decimals when the
    ''' form instance is created, and they keep their values for the life of the form.
    ''' </summary>
    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    Dim IncPDC As String
    Dim DCPendingForPIRequired As String
    'Sales register
    Private Const COLCusName As Integer = 1
    Private Const ColTrNo As Integer = 2
    Private Const COLBillNo As Integer = 3
    Private Const COLBillDate As Integer = 4
    Private Const ColGrossAmount As Integer = 5
    Private Const COLSalseMan As Integer = 6
    Private Const COLCommPer As Integer = 7
    Private Const COLCommAmt As Integer = 8
    Private Const COLDisAmt As Integer = 9
    Private Const COLTaxableAmt As Integer = 10
    Private Const COLTaxAmt As Integer = 11
    Private Const COLNonTaxableAmt As Integer = 12
    Private Const COLSalesAmtW0T As Integer = 13
    Private Const COLSalesAmtWT As Integer = 14
    Private Const COLPurAmt As Integer = 15
    ''' <summary>
    ''' Profit amount and profit percent take the last two positions, 16 and 17, after purchase
    ''' amount at 15, so the sales register layout has seventeen data columns in all.
    ''' </summary>
    Private Const COLPftAmt As Integer = 16
    Private Const COLPftPer As Integer = 17

    'DeliveryNote

    Private Const COLCusNameDN As Integer = 1
    Private Const COLDnNo As Integer = 2
    Private Const COLDnDate As Integer = 3
    Private Const COLItemName As Integer = 4
    Private Const COLQty As Integer = 5
    Private Const COLUnit As Integer = 6

    'Recivable
    Private Const COLCusNameR As Integer = 1
    Private Const COLPhone As Integer = 2
    Private Const COLMobileNo As Integer = 3
    Private Const COLEmaild As Integer = 4
    Private Const COLOpeningBalR As Integer = 5
    Private Const COLTAmount As Integer = 6
    Private Const COLPAmount As Integer = 7
    Private Const COLBalnce As Integer = 8

    ''' <summary>
    ''' This unlabeled block is another 1 to 6 numbering, made up of description, number, invoice
    ''' date, quantity, rate and unit of measure.
    ''' </summary>
    Private Const coldesc As Integer = 1
    Private Const COLNO As Integer = 2
    Private Const COLINVOICEDATE As Integer = 3
    Private Const COLQUANTITY As Integer = 4
    Private Const COLRATE As Integer = 5
    Private Const COLUOM As Integer = 6

    'Customer SOA
    Private Const COLVocNo As Integer = 1
    Private Const COLVocDate As Integer = 2
    Private Const COLNarr As Integer = 3
    Private Const COLDebit As Integer = 4
    Private Const COLCredit As Integer = 5
    ''' <summary>
    ''' These totals are Decimal rather than Double, so sums of currency amounts such as 0.10 + 0.20
    ''' come out as exactly 0.30.
    ''' </summary>
    Dim CreditT As Decimal
    Dim DebitT As Decimal
    Dim CBT As Decimal
    Dim ToTtl As Decimal

    ''' <summary>
    ''' In Visual Basic the trailing As Decimal applies to every name in the list, so all three of
    ''' these fields are Decimal and start at 0.
    ''' </summary>
    Dim OSTAmount, OSPAmount, OSBAmount As Decimal

    ''' <summary>
    ''' InitializeComponent must run before any use of the control fields, because until then each
    ''' of them is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso stops the check early, so components.Dispose runs only when disposing is
            ' True and the container exists. A call with disposing False, or a form with no
            ' container, skips it.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Placing the base call in Finally means the form's own resources are still released
            ' when components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
