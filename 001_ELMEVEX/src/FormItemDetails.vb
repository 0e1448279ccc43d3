' Declares the controls, running totals and grid column indices of a Windows Forms window, and
' handles its construction and disposal. Controls are declared WithEvents so that event handlers
' can attach to them with Handles clauses. The column constants fall into groups that reuse the
' same small integers, so a constant is only meaningful against the grid layout of its own group.
Namespace ELMEVEX
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormItemDetails
    Inherits System.Windows.Forms.Form
#Region "Declartions"
    ''' <summary>
    ''' Holds non-control components created for the form; Dispose releases it only when it is not
    ''' Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBoxDateSelection As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDateType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents TextBoxItem As System.Windows.Forms.TextBox
    Friend WithEvents LabelItem As System.Windows.Forms.Label
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents lablecompany As System.Windows.Forms.Label
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents LabelItemName As System.Windows.Forms.Label
    Friend WithEvents PnlLedgerItemsDtls As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabLedgerDtls As System.Windows.Forms.TabPage
    Friend WithEvents TabStockDtls As System.Windows.Forms.TabPage
    Friend WithEvents PnlSStockDtls As System.Windows.Forms.Panel
    Friend WithEvents lblBranchName As System.Windows.Forms.Label
    Friend WithEvents txtBranchName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Working state for building results; it lives as long as the form, so totals carry over
    ''' between loads unless they are reset before each run.
    ''' </summary>
    Private StrCond As String
    Private companyAddress As String
    ''' <summary>
    ''' Amounts are Decimal while pQty and sQty are Double, so combining a quantity with an amount
    ''' needs an explicit conversion between the two types.
    ''' </summary>
    Private pAmount As Decimal
    Private pQty As Double
    Private sAmount As Decimal
    Private sQty As Double
    Private strOpeningBal As String
    Private ProductCodeRequired As String
    ''' <summary>
    ''' Stock totals are all Decimal, unlike the Double purchase and sales quantities above.
    ''' </summary>
    Private OpbT As Decimal
    Private PurQtyT As Decimal
    Private SalesQtyT As Decimal
    Private Qty_in_Hand_Pri As Decimal
    Private Qty_in_Hand_Sec As Decimal
    Private ValesT As Decimal
    Friend WithEvents tabFastMoving As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbNegativeStock As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Columns for a ledger-style layout, numbered from 1 through 11 rather than from 0.
    ''' </summary>
    Private Const COLType As Integer = 1
    Private Const COLLedger As Integer = 2
    Private Const COLCuBranch As Integer = 3
    Private Const COLInvNo As Integer = 4
    Private Const COLInvDate As Integer = 5
    Private Const COLPurQty As Integer = 6
    Private Const COLSalesQty As Integer = 7
    Private Const COLUOM As Integer = 8
    Private Const COLRate As Integer = 9
    Private Const COLPurAmt As Integer = 10
    Private Const COLSalesAmt As Integer = 11
    ''' <summary>
    ''' A second layout that restarts at 1, so COLItemCode and COLType share the value 1 and must
    ''' not be used against each other's grids.
    ''' </summary>
    Private Const COLItemCode As Integer = 1
    Private Const COLItemName As Integer = 2
    Private Const COLOpengbalnc As Integer = 3
    Private Const COLUomStock As Integer = 4
    Private Const COLPurQuantity As Integer = 5
    Private Const COLSalesQuantity As Integer = 6
    Private Const COLQtyInhands_Pri As Integer = 7
    Private Const COLQtyInhands_Sec As Integer = 8
    Private Const COLPurRate As Integer = 9
    Private Const COLValues As Integer = 10
    ''' <summary>
    ''' Four columns for the layout that shows total quantity per item.
    ''' </summary>
    Private Const ColFItemCode As Integer = 1
    Private Const colFItemName As Integer = 2
    Private Const colFUOM As Integer = 3
    Private Const ColFTotalQuantity As Integer = 4
    ''' <summary>
    ''' Seven columns for the per-invoice layout, again numbered from 1.
    ''' </summary>
    Private Const colinvoiceno As Integer = 1
    Private Const colinvoicedate As Integer = 2
    Private Const colbranchname As Integer = 3
    Private Const colproductName As Integer = 4
    Private Const colquantity As Integer = 5
    Private Const colunitrate As Integer = 6
    Private Const colamount As Integer = 7
    Friend WithEvents TabBillWiseItemDtls As System.Windows.Forms.TabPage
    Friend WithEvents LabelCustError As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents LabelCusBranch As System.Windows.Forms.Label
    Friend WithEvents TextBoxCusBranch As System.Windows.Forms.TextBox
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so that every WithEvents control exists before any
    ''' handler or other code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures MyBase.Dispose always runs, even if releasing the components
        ' throws.
        Try
            ' AndAlso short-circuits, so components is touched only on an explicit Dispose call
            ' and only when it is not Nothing.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
