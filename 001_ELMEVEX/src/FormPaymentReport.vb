' Designer-side half of a Windows Forms form for picking report filters and showing results. The
' filters are customer, company, salesman, branch, cheque number, date range and type, pay mode,
' delay days, detail or summary, and a profit option. Results go on two tabbed spreadsheet grids,
' with text boxes for total, paid, balance and closing balance. The constructor runs
' InitializeComponent before the form is used. Dispose releases the component container. A few
' private fields and column-number constants are kept for the rest of the class to share.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Data.DataTable
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports ELMEVEX.Support
Imports ELMEVEX.Module_Voucher
Imports ELMEVEX.Till_Close
Imports Microsoft.Office.Interop

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPaymentReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the components
        ' throws, so base resources are still released.
        Try
            ' Components are released only when disposing is True, which is the explicit Dispose
            ' path. On the finalizer path other managed objects may already be gone. The Nothing
            ' check covers a form whose designer never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles clauses elsewhere in this partial class bind
    ''' to these controls. Friend gives other code in the same assembly access to them.
    ''' </summary>
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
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
    Friend WithEvents PnlSD As System.Windows.Forms.Panel
    Friend WithEvents RbtDetail As System.Windows.Forms.RadioButton
    Friend WithEvents RbtSummary As System.Windows.Forms.RadioButton
    Friend WithEvents ChkWithProfit As System.Windows.Forms.CheckBox
    Friend WithEvents txtsalesman As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesMan As System.Windows.Forms.Label
    Friend WithEvents BtPrint As System.Windows.Forms.Button
    Friend WithEvents TextBoxalt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBal As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxtotal As System.Windows.Forms.TextBox
    Friend WithEvents lblBranchName As System.Windows.Forms.Label
    Friend WithEvents txtBranchName As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxClsoingBal As System.Windows.Forms.TextBox
    Friend WithEvents LabelCB As System.Windows.Forms.Label
    Friend WithEvents TabControlReport As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePayment As System.Windows.Forms.TabPage
    ''' <summary>
    ''' GridDetails sits on the payment tab and GrdDtl on the receipt tab. Both are ActiveX
    ''' spreadsheet controls reached through interop wrapper classes.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TabPageReceipt As System.Windows.Forms.TabPage
    Friend WithEvents GrdDtl As AxFPSpreadADO.AxfpSpread
    Friend WithEvents LabelChqueNo As System.Windows.Forms.Label
    Friend WithEvents tbChequeno As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustError As System.Windows.Forms.Label

    ''' <summary>
    ''' Nothing in this file assigns these fields. The strings start as Nothing and the decimals as
    ''' zero until other code in the class sets them.
    ''' </summary>
    Private StrCond As String
    Private companyAddress As String
    Private TAX1 As Decimal
    Private TAX2 As Decimal
    Private WithAccounts As String
    ''' <summary>
    ''' Each constant names a grid column position from 1 to 10, so code can write COLVoucherAmt
    ''' rather than 6. Each value must stay unique and match the grid's actual column layout.
    ''' </summary>
    Private Const COLVoucherNo As Integer = 1
    Private Const COLVoucherDate As Integer = 2
    Private Const COLLedger As Integer = 3
    Private Const COLSales_Bill_No As Integer = 4
    Private Const COLBillPaymentAmt As Integer = 5
    Private Const COLVoucherAmt As Integer = 6
    Private Const COLBankName As Integer = 7
    Private Const COLChequeNo As Integer = 8
    Private Const COLChequeDate As Integer = 9
    Private Const COLRemark As Integer = 10

    ''' <summary>
    ''' InitializeComponent must run first so every control field above refers to a live control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
