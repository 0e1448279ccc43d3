' Defines the partial designer class for a purchase bill entry form, declaring its header,
' toolbar, body, tab pages, text boxes and three spread grids as WithEvents fields, plus
' form-level state and three sets of grid column positions. The constructor builds the controls
' through InitializeComponent before anything else can use them. Dispose releases the designer's
' component container and then hands off to the base form, so the order of teardown is fixed here.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPurchaseBill
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True) and only
            ' when the designer created one, since the field stays Nothing if no component needed
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its child controls and window handle, so this call has to run
            ' after the container has been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the rest of the partial class attach to these controls,
    ''' and Friend access lets other code in the same assembly reach them directly.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' The legacy ToolBar reports clicks through a single ButtonClick event for all of its numbered
    ''' buttons, so handlers have to tell the eleven buttons apart by the button passed in.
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
    Friend WithEvents TextBoxSupplierCode As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplierCode As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTotal As System.Windows.Forms.GroupBox
    Friend WithEvents LabelReceiptAmount As System.Windows.Forms.Label
    Friend WithEvents txtNetAct As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxAddDeleteRow As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAddRow As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDiscAct As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtVatAct As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCST As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblCST2 As System.Windows.Forms.Label
    Friend WithEvents lblVat14 As System.Windows.Forms.Label
    Friend WithEvents lblVat5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextboxVoucherNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelVoucherNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerVoucherDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPurNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPPurNo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtOtherChargeAct As System.Windows.Forms.TextBox
    Friend WithEvents lblDefalutCur As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtExRate As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtVAT As System.Windows.Forms.TextBox
    Friend WithEvents txtDisc As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PnlGeneral As Panel
    Friend WithEvents ChkGeneral As CheckBox
    Friend WithEvents TabGeneral As TabControl
    Friend WithEvents tbGenBill As TabPage
    ''' <summary>
    ''' GrdGeneral and GrdOtherCharges come from the AxFPSpreadADO interop namespace, while
    ''' GridDetails comes from AxFPUSpreadADO, so code written for one kind of grid may not compile
    ''' against the other.
    ''' </summary>
    Friend WithEvents GrdGeneral As AxFPSpreadADO.AxfpSpread
    Friend WithEvents tbRegBill As TabPage
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents tbOtherCharges As TabPage
    Friend WithEvents GrdOtherCharges As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TxtOtherCharge As TextBox
    Friend WithEvents LabelPayMode As Label
    Friend WithEvents ComboBoxPayMode As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtNetAmt As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents txtBillDisc As TextBox
    Friend WithEvents lblBillDisc As Label
    Friend WithEvents txtTotalQty As TextBox
    Friend WithEvents Label17 As Label

    Private Optype As String
    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the explicit Private on Optype
    ''' above.
    ''' </summary>
    Dim OtherChargeDS As DataSet
    Dim pid As Long

    ''' <summary>
    ''' Column positions count from 1 in ordinal order, with the first group running from selection
    ''' to converted net amount. For example, COLXAmount is 10 and COLNetAmount is 17, so inserting
    ''' a grid column means shifting every later constant.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLPONO As Integer = 2
    Private Const COLReceiptNo As Integer = 3
    Private Const COLReceiptDate As Integer = 4
    Private Const COLXItemCode As Integer = 5
    Private Const COLXProductDes As Integer = 6
    Private Const COLXUnit As Integer = 7
    Private Const COLXRate As Integer = 8
    Private Const COLXQuanitiy As Integer = 9
    Private Const COLXAmount As Integer = 10
    Private Const COLVAT As Integer = 11
    Private Const COLCST As Integer = 12
    Private Const COLDisc As Integer = 13
    Private Const COLVATAct As Integer = 14
    Private Const COLCSTAct As Integer = 15
    Private Const COLDiscAct As Integer = 16
    Private Const COLNetAmount As Integer = 17
    Private Const COLNetAmountinAED As Integer = 18

    ''' <summary>
    ''' This second group reuses the values 1 to 12, so its constants only line up with a grid built
    ''' in this layout. COLGAmount (12) and COLXAmount (10) must not be swapped between grids.
    ''' </summary>
    Private Const COLGSel As Integer = 1
    Private Const COLCategory As Integer = 2
    Private Const COLItemCode As Integer = 3
    Private Const COLProduct As Integer = 4
    Private Const COLUnit As Integer = 5
    Private Const COLQty As Integer = 6
    Private Const COLRate As Integer = 7
    Private Const COLRateInAED As Integer = 8
    Private Const COLGVATDesc As Integer = 9
    Private Const COLGVATPer As Integer = 10
    Private Const COLGDiscountPer As Integer = 11
    Private Const COLGAmount As Integer = 12

    ''' <summary>
    ''' The third layout has just three columns: selection, ledger and amount. It starts again at 1,
    ''' independently of the other two groups.
    ''' </summary>
    Private Const COLOSel As Integer = 1
    Private Const COLLedger As Integer = 2
    Private Const COLOAmount As Integer = 3

    ''' <summary>
    ''' Starting at 1 means multiplying by ExRate leaves a value unchanged until a different rate is
    ''' assigned, so 250 times 1 stays 250.
    ''' </summary>
    Dim ExRate As Double = 1

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the controls assigned to the
    ''' WithEvents fields, and any code touching them earlier would find Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
