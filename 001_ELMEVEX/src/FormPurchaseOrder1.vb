' Declares the controls and per-instance state of a Windows Forms purchase-order screen. It has a
' header panel with a toolbar, a body group of supplier, date, reference and approval inputs, a
' DataGridView for line items, and a footer of amount boxes for totals, discount, tax amounts,
' round-off and net amount. The class is partial and marked DesignerGenerated, so the Windows Form
' Designer owns the Friend WithEvents control fields and the components container. Beside the
' controls sit String flags, counters, dates and a DataSet that each open form keeps separately.
' Two sets of Integer constants give column positions, and any code that reads a grid cell by one
' of them depends on the grid's columns being in that order.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPurchaseOrder1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls declared WithEvents can be wired to methods with a Handles clause. Assigning a new
    ''' instance to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolBar is the older Windows Forms toolbar, and its ToolBarButton items are components held
    ''' in its Buttons collection rather than child controls. Its ButtonClick event passes the
    ''' pressed button in the event arguments, so a handler tells the buttons apart by reference or
    ''' by position in that collection.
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
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents LabelPoNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemark As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSupplierCode As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePickerPoDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxAddDelete As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPluse As System.Windows.Forms.Label
    Friend WithEvents LabelPluse2 As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    ''' <summary>
    ''' Amounts are held in TextBoxes as text, so every calculation must convert them first. Val on
    ''' an empty box gives 0 and stops at the first character it cannot read, while CDbl on the same
    ''' box raises InvalidCastException, so the conversion chosen decides what a blank or half-typed
    ''' amount does.
    ''' </summary>
    Friend WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxDiscount As System.Windows.Forms.TextBox
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Friend WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelVatAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxCstAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelCstAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' ToolBar buttons pick their icons by ImageIndex from an ImageList. If tbrGeneral takes its
    ''' icons from imgIcon, then adding, removing or reordering images here shifts which picture
    ''' each button shows.
    ''' </summary>
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, and only while Enabled is True. A Tick
    ''' handler can therefore update the caption labels directly, and it stops firing as soon as the
    ''' timer is disabled.
    ''' </summary>
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents LabelSupplierName As System.Windows.Forms.Label
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDeliveryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXTBranch As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Datecustporef As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblcustPorefid As System.Windows.Forms.Label
    Friend WithEvents TextBoxcustporef As System.Windows.Forms.TextBox
    Friend WithEvents LabelPreviousPriceDetails As System.Windows.Forms.Label
    Friend WithEvents ChkWithValue As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDirectPrint As System.Windows.Forms.CheckBox
    Friend WithEvents LabelNoOfCopies As System.Windows.Forms.Label
    ''' <summary>
    ''' The copy count arrives as free text, so anything that prints that many copies has to convert
    ''' it first and decide what a blank, zero or non-numeric entry means.
    ''' </summary>
    Friend WithEvents TextBoxNoOfCopies As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxamt As System.Windows.Forms.CheckBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChkItemFromQuotation As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxCBranch As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSalesMan As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesman As System.Windows.Forms.Label
    Friend WithEvents TextBoxApproveBy As System.Windows.Forms.TextBox
    Friend WithEvents LabelApproveBy As System.Windows.Forms.Label
    Friend WithEvents LabelApporveDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerApproveDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxApporve As System.Windows.Forms.CheckBox
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents PnlPurchaseRate As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelFromInvoice As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 while nothing is chosen, and SelectedItem is then Nothing, so
    ''' code reading the chosen invoice has to handle that case.
    ''' </summary>
    Friend WithEvents ComboBoxInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents GrpSOType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons with AutoCheck set that share one container clear each other when one is
    ''' checked. If RbtExport and RbtLocal both sit in GrpSOType, at most one of them is checked at
    ''' a time.
    ''' </summary>
    Friend WithEvents RbtExport As System.Windows.Forms.RadioButton
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDutyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerRefDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelRefDate As System.Windows.Forms.Label
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtRegType As System.Windows.Forms.TextBox
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtIGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PanelinvoiceRate As System.Windows.Forms.Panel
    Friend WithEvents PanelInvoice4 As System.Windows.Forms.Panel
    Friend WithEvents Labelinvoice41 As System.Windows.Forms.Label
    Friend WithEvents Labelinvoice43 As System.Windows.Forms.Label
    Friend WithEvents PanelInvoice3 As System.Windows.Forms.Panel
    Friend WithEvents Labelinvoice31 As System.Windows.Forms.Label
    Friend WithEvents Labelinvoice33 As System.Windows.Forms.Label
    Friend WithEvents PanelInvoice2 As System.Windows.Forms.Panel
    Friend WithEvents Labelinvoice21 As System.Windows.Forms.Label
    Friend WithEvents Labelinvoice23 As System.Windows.Forms.Label
    Friend WithEvents PanelInvoice1 As System.Windows.Forms.Panel
    Friend WithEvents Labelinvoice11 As System.Windows.Forms.Label
    Friend WithEvents Labelinvoice13 As System.Windows.Forms.Label
    Friend WithEvents cmbRoundOff As System.Windows.Forms.ComboBox
    Friend WithEvents txtRoundOff As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ChckboxIgstapplicable As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRoundoff As System.Windows.Forms.CheckBox
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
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
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' The column constants below index DataGridView1.Columns or a row's Cells, which start at 0.
    ''' Position 0 has no constant, and an index past the last column raises
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PanelForCreditAccess As System.Windows.Forms.Panel
    Friend WithEvents ButtonCreditAccess As System.Windows.Forms.Button
    Friend WithEvents TextBoxUserPsw As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelDepart As System.Windows.Forms.Label
    Friend WithEvents TextBoxDepart As System.Windows.Forms.TextBox
    Friend WithEvents txtBillDisc As System.Windows.Forms.TextBox
    Friend WithEvents lblBillDisc As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label

    ''' <summary>
    ''' Each open copy of the form keeps its own values in the fields below. Until assigned, the
    ''' Strings are Nothing, numbers are 0 and Booleans are False. A flag read before it is set is
    ''' therefore Nothing, not an empty string.
    ''' </summary>
    Dim Optype As String
    Dim Talt As Integer
    Dim TShift As Integer

    Dim InvoiceType As String
    Dim custporef As String
    Dim SalesManTrack As String
    Dim SalesBillRateDetails As String
    Dim VatLedAuto As String
    Dim VatSepReq As String
    Dim SO_Rate As String
    Dim User_Active As String
    Dim Special_User As String
    Dim SalesMan As String
    ''' <summary>
    ''' IsDCorSalesMade starts False and ExceedDays starts 0 on every new form. A check made before
    ''' they are set sees those defaults, never a value left over from another open form.
    ''' </summary>
    Dim IsDCorSalesMade As Boolean
    Dim ExceedDays As Integer
    Dim Valone As Double
    Dim Valtwo As Double
    ''' <summary>
    ''' A Date field holds Date.MinValue until something assigns it.
    ''' </summary>
    Dim currentDate As Date
    ''' <summary>
    ''' These String flags start as Nothing. VB's = operator treats Nothing as equal to an empty
    ''' string, so comparing an unloaded flag with a non-empty literal is simply False. Calling a
    ''' method on it, such as Trim or ToUpper, raises NullReferenceException until it is assigned.
    ''' </summary>
    Dim GetFromCC As String
    Dim allow_SO_invOut As String
    Dim ApprovalReqd As String
    Dim Cursorfocusdirecttoinvoice As String
    Dim QuotationQtyNeeded As String
    Dim categorybrandreq As String
    Dim uomhelpreq As String
    Dim DupProduct As String
    ''' <summary>
    ''' StateDS stays Nothing until assigned, so reading StateDS.Tables before then raises
    ''' NullReferenceException.
    ''' </summary>
    Dim StateDS As DataSet
    Dim AutoRoundOff_Reqd As String
    Dim ProductCodeRequired As String
    Dim ThreedigitsReqinSales As String
    Dim OtherDescRequiredForPrint As String
    Dim InvoiceNo As String
    Dim DefaultNewmode As String
    ''' <summary>
    ''' CurrentRow starts at 0, which is also the index of the first DataGridView row. The default
    ''' value therefore cannot be told apart from a real selection of the first row.
    ''' </summary>
    Dim CurrentRow As Integer
    Dim Item_Code_Not_Required As String
    Dim Prd_First_Row_Focus As String
    Dim Unfreeze_Header As String
    Dim SO_Load_Previous_year As String
    Dim SONo_Manual_Required As String
    Dim Sales_Disc_Id As Long

    ''' <summary>
    ''' Column positions for the line-item layout, numbered 1 to 31 with no gaps and no name for
    ''' position 0. Inserting or removing a column means renumbering every constant after it.
    ''' Otherwise reads and writes land in the neighbouring column.
    ''' </summary>
    Const COLSel As Integer = 1
    Const COLCategory As Integer = 2
    Const COLPINo As Integer = 3
    Const COLItemCode As Integer = 4
    Const COLProduct As Integer = 5
    Const COLBrand As Integer = 6
    Const COLHSNCode As Integer = 7
    ''' <summary>
    ''' GRDColDescription and GRDColUOM belong to the same numbering as the COL constants, despite
    ''' their different prefix.
    ''' </summary>
    Const GRDColDescription As Integer = 8
    ''' <summary>
    ''' The three units sit at 9, 11 and 12, with MRP between them at 10. Their quantities follow at
    ''' 13 to 15 and their rates at 16 to 18, always in the order Act, Pri, Sec.
    ''' </summary>
    Const GRDColUOM As Integer = 9
    Const COLMRP As Integer = 10
    Const COLPri_Unit As Integer = 11
    Const COLSec_Unit As Integer = 12
    ''' <summary>
    ''' COLAct_Rate minus COLAct_Qty is 16 − 13 = 3, the number of unit columns. The rate for a
    ''' given unit therefore sits three columns after its quantity.
    ''' </summary>
    Const COLAct_Qty As Integer = 13
    Const COLAct_Rate As Integer = 16
    ''' <summary>
    ''' Position 20 has no constant, so COLCSTPer at 19 and COLDiscAmt at 21 are not adjacent. Code
    ''' that steps from one to the next by 1 lands on the unnamed column.
    ''' </summary>
    Const COLCSTPer As Integer = 19
    Const COLDiscAmt As Integer = 21
    Const COLExciseLedger As Integer = 22
    Const COLGSTPer As Integer = 23
    Const COLExcisePer As Integer = 24
    ''' <summary>
    ''' SGST and IGST each have a description column followed directly by a percent column: 27 then
    ''' 28, and 29 then 30.
    ''' </summary>
    Const COLSGSTDesc As Integer = 27
    Const COLSGSTPer As Integer = 28
    Const COLIGSTDesc As Integer = 29
    Const COLIGSTPer As Integer = 30
    ''' <summary>
    ''' COLAmount is the highest position, 31, so a grid for this layout needs at least 32 columns
    ''' (0 to 31) before any code reads or writes the amount cell.
    ''' </summary>
    Const COLAmount As Integer = 31


    ''' <summary>
    ''' A second, separate set of positions, numbered 1 to 5. Its values overlap the set above:
    ''' COLPInvNo and COLSel are both 1, and COLPRate and COLAct_Qty differ from their neighbours
    ''' only by set. A constant from one set used on the other layout still compiles but reads the
    ''' wrong column.
    ''' </summary>
    Const COLPInvNo As Integer = 1
    ''' <summary>
    ''' This set runs from invoice number at 1 to rate at 5, so it only fits a grid whose columns
    ''' follow that order from position 1.
    ''' </summary>
    Const COLPInvDate As Integer = 2
    Const COLPSupplier As Integer = 3
    Const COLPQty As Integer = 4
    ''' <summary>
    ''' COLPRate is 5, so the grid this set addresses needs at least 6 columns, and position 0 again
    ''' has no constant.
    ''' </summary>
    Const COLPRate As Integer = 5

    ''' <summary>
    ''' CheckType starts as Nothing, like the flags above, with the same comparison and method-call
    ''' behaviour.
    ''' </summary>
    Dim CheckType As String

    ''' <summary>
    ''' Form-level Excel interop reference. The COM worksheet it points to stays referenced for as
    ''' long as this field holds it.
    ''' </summary>
    Dim ws As Excel.Worksheet

End Class
End Namespace
