' Declares the controls and private state of a Windows Forms receipt entry screen. A header holds
' a caption and a toolbar, and the body takes the receipt number, date, customer, ledger, bank,
' branch, post-dated and cheque inputs. A spread grid holds the detail rows, and a footer shows
' bill, already-paid, pay-now and balance totals. Each control is a Friend WithEvents field, so
' handler methods in the class can bind to it through Handles clauses. Class-level strings and
' integers hold mode and settings state, and integer constants fix the grid column positions that
' any code reading or writing cells must share.
Imports System.Math
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Newtonsoft.Json

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPaymentReceipt_Acc
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are declared WithEvents, so assigning a new instance to one of them detaches
    ''' the Handles-bound handlers from the old control and attaches them to the new one. Friend
    ''' scope lets other code in the same assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelReceiptDate As System.Windows.Forms.Label
    Friend WithEvents txtReceiptNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelReceiptNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerCode As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerReceiptDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtLedger As System.Windows.Forms.TextBox
    Friend WithEvents LabelBank As System.Windows.Forms.Label
    Friend WithEvents TextBoxBank As System.Windows.Forms.TextBox
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents TextBoxBalanceAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelBalanceAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTotal As System.Windows.Forms.GroupBox
    Friend WithEvents Label1BillAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayNow As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAlreadyPaidAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1PayNow As System.Windows.Forms.Label
    Friend WithEvents TextBoxBillAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1AlreadyPaidAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAddDelete As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    ''' <summary>
    ''' The detail grid is an ActiveX spread control hosted through its generated Ax wrapper class.
    ''' The COL constants further down name its column positions.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPlus As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents ButtonLoadAll As System.Windows.Forms.Button
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkAgainstBill As System.Windows.Forms.CheckBox
    Friend WithEvents LblBalance As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerPdcDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxPdc As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' From here on the control types are written without the System.Windows.Forms prefix. This
    ''' compiles only because the project imports that namespace, since the file's own Imports list
    ''' does not include it.
    ''' </summary>
    Friend WithEvents txtActualAmt As TextBox
    Friend WithEvents txtLedgerBal As TextBox
    Friend WithEvents TxtCurBal As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtChequeNo As TextBox
    Friend WithEvents lblErrorCheque As Label
    Friend WithEvents lblChequeNo As Label
    Friend WithEvents DTPChequeNo As DateTimePicker
    Friend WithEvents txtChequeBank As TextBox
    Friend WithEvents GrpChequeDtls As GroupBox
    Friend WithEvents Label4 As Label
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive, so if these two sit
    ''' together, checking one clears the other.
    ''' </summary>
    Friend WithEvents rbA4 As RadioButton
    Friend WithEvents rbA5 As RadioButton
    Friend WithEvents CmbBankName As ComboBox
    Friend WithEvents BtnForward As Button
    Friend WithEvents BtnBackward As Button
    Friend WithEvents BtnUpdate As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Cmbpaymentmode As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents LabelOnaccount As Label
    Friend WithEvents LabelOnAccountValue As Label
    Friend WithEvents PanelOnaccount As Panel

    ''' <summary>
    ''' A Dim at class level with no access modifier makes the field Private to this class. Until
    ''' assigned, the String fields hold Nothing and the Integer fields hold 0, so code that reads
    ''' them first must allow for those starting values.
    ''' </summary>
    Dim Optype As String
    Dim ReceiptType As String
    Dim Talt As Integer
    Dim Tshift As Integer
    Dim Invoice_Signature_Required As String
    Dim UpdatedInTally As String
    Dim DefaultNewmode As String
    Dim WithAccounts As String
    Dim Receipt_Load_Previous_year As String
    Dim ReceiptNo_Manual_Required As String
    Dim EditFiscalYear As String
    ''' <summary>
    ''' The detail grid's column positions run from 1 to 11 with no gaps. Because they are Const
    ''' values, they are fixed at compile time and visible only inside this class. Moving a column
    ''' in the grid means changing its constant here and every place that depends on the column
    ''' order.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLType As Integer = 2
    Private Const COLLedger As Integer = 3
    Private Const COLAmtType As Integer = 4
    Private Const COLBillNo As Integer = 5
    Private Const COLBillDate As Integer = 6
    Private Const COLParticular As Integer = 7
    ''' <summary>
    ''' Columns 8 through 11 are the four amount columns: paid, bill, pay-now and balance. A loop
    ''' from COLPaidAmount to COLBalanceAmount therefore visits exactly those four, in that order.
    ''' </summary>
    Private Const COLPaidAmount As Integer = 8
    Private Const COLBillAmount As Integer = 9
    Private Const COLPayNow As Integer = 10
    Private Const COLBalanceAmount As Integer = 11
    ''' <summary>
    ''' This field is declared after the constants but is still a Private class-level field, and it
    ''' starts as Nothing like the other String fields above.
    ''' </summary>
    Dim CheckType As String
End Class
End Namespace
