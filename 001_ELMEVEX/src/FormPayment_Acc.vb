' Declares the controls and private state of a Windows Forms payment screen: panels, a toolbar,
' text boxes, date pickers, combo boxes, radio buttons, a grid hosted as an ActiveX control, and
' integer constants that number that grid's columns. The class is Partial and marked as designer
' generated, so these fields belong to every part of FormPayment_Acc. Each control field is Friend
' WithEvents and stays Nothing until something assigns it, and the String and Integer state fields
' likewise start as Nothing and 0.
Imports ADODB
Imports System.Data.SqlClient

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPayment_Acc
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls directly; WithEvents means
    ''' that assigning a new object to a field moves every Handles-bound handler onto that object,
    ''' and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolBarButton raises no Click event of its own; the ToolBar raises ButtonClick with the
    ''' pressed button in its event arguments, so the numbered buttons here are told apart by
    ''' reference or by their properties.
    ''' </summary>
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
    Friend WithEvents txtPaymentNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelReceiptNo As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is always a full DateTime including a time of day, so two pickers
    ''' showing the same date can still compare unequal unless their .Date parts are compared.
    ''' </summary>
    Friend WithEvents DateTimePickerVoucherDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelBank As System.Windows.Forms.Label
    Friend WithEvents TextBoxBank As System.Windows.Forms.TextBox
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents TextBoxBalanceAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelBalanceAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTotal As System.Windows.Forms.GroupBox
    Friend WithEvents Label1BillAmount As System.Windows.Forms.Label
    Friend WithEvents txtNetAmt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAlreadyPaidAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1PayNow As System.Windows.Forms.Label
    Friend WithEvents TextBoxBillAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1AlreadyPaidAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAddDelete As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPlus As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerPdcDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxPdc As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAgainstBill As System.Windows.Forms.CheckBox
    Friend WithEvents txtLedger As System.Windows.Forms.TextBox
    Friend WithEvents lblLedgerError As System.Windows.Forms.Label
    Friend WithEvents lblLedger As System.Windows.Forms.Label
    Friend WithEvents txtLedgerBal As System.Windows.Forms.TextBox
    Friend WithEvents txtActualAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtCurBal As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These amounts exist only as Text, so any arithmetic needs an explicit conversion; for an
    ''' empty box Val returns 0 while Decimal.Parse throws a FormatException.
    ''' </summary>
    Friend WithEvents TextBoxAmount As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPaidAmount As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxReceiptAmount As System.Windows.Forms.TextBox
    Friend WithEvents LblPayDate As System.Windows.Forms.Label
    Friend WithEvents DTPPayDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtPayReqNo As System.Windows.Forms.TextBox
    Friend WithEvents LblPayReqNo As System.Windows.Forms.Label
    Friend WithEvents lblPayError As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranchName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GrpChequeDtls As System.Windows.Forms.GroupBox
    Friend WithEvents lblErrorCheque As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtChequeBank As System.Windows.Forms.TextBox
    Friend WithEvents DTPChequeNo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblChequeNo As System.Windows.Forms.Label
    ''' <summary>
    ''' GridDetails is an AxHost-derived wrapper around an ActiveX control, so using its properties
    ''' before the underlying control has been created fails with InvalidActiveXStateException; its
    ''' columns are addressed through the COL constants at the end of the class.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lblLedgerBal As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons that share one parent container and keep AutoCheck on clear each other
    ''' automatically, so choosing among them needs no extra code only while they stay in the same
    ''' container.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbA4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbA5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbChq As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents CmbBankName As System.Windows.Forms.ComboBox
    Friend WithEvents Cmbpaymentmode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents PanelOnaccount As System.Windows.Forms.Panel
    Friend WithEvents LabelOnAccountValue As System.Windows.Forms.Label
    Friend WithEvents LabelOnaccount As System.Windows.Forms.Label

    Private Optype As String

    Private ReceiptType As String
    ''' <summary>
    ''' RwCount, Talt and TShift are instance fields, not Shared, so every open copy of this form
    ''' keeps its own values, each starting at 0.
    ''' </summary>
    Private RwCount As Integer
    Private PType As String
    Private Talt As Integer
    Private TShift As Integer

    ''' <summary>
    ''' These settings are held as Strings rather than Booleans, so any test on them is a text
    ''' comparison; under VB's default Option Compare Binary that comparison is case-sensitive, and
    ''' a value stored in a different case would not match.
    ''' </summary>
    Private UpdatedInTally As String
    Private DefaultNewmode As String
    Private WithAccounts As String
    Private Payment_Load_Previous_year As String
    Private PaymentNo_Manual_Required As String

    Private EditFiscalYear As String

    '  START---PAYMENT VARIABLE DECLARATION

    Private Const COLSel As Integer = 1
    ''' <summary>
    ''' The grid column numbers run consecutively from COLSel = 1 to COLBalanceAmount = 11.
    ''' Inserting a new column between COLPaidAmount (9) and COLPayNow (10) means giving the new
    ''' column 10 and renumbering COLPayNow to 11 and COLBalanceAmount to 12; code that names
    ''' columns through these constants then follows the new layout without further edits.
    ''' </summary>
    Private Const COLLedger As Integer = 2
    Private Const COLType As Integer = 3
    Private Const COLAmtType As Integer = 4
    Private Const COLBillRef As Integer = 5
    Private Const COLReceiptDate As Integer = 6
    Private Const COLPerticular As Integer = 7
    ''' <summary>
    ''' Four columns in a row, numbered 8 through 11, are reserved for amounts; keeping them
    ''' adjacent means a loop from COLReceiptAmount to COLBalanceAmount covers exactly those four
    ''' cells in a row.
    ''' </summary>
    Private Const COLReceiptAmount As Integer = 8
    Private Const COLPaidAmount As Integer = 9
    Private Const COLPayNow As Integer = 10
    Private Const COLBalanceAmount As Integer = 11
    ''' <summary>
    ''' CheckType sits after the column constants but is ordinary per-instance state, not a column
    ''' number, and it reads as Nothing until it is assigned.
    ''' </summary>
    Private CheckType As String

End Class
End Namespace
