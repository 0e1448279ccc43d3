' Declares the controls and per-form state of the FormDeliveryChellan window: one WithEvents field
' per WinForms control, a block of String, Integer, Double and DataSet fields that other parts of
' the class read and assign, and three independent sets of integer constants naming column
' positions in grids. Because the class is Partial, every field and constant here is shared with
' all other parts of FormDeliveryChellan. The control fields are Friend, so any code in the same
' assembly can reach them, while the plain Dim fields are private to the class. Every field starts
' at its type's default value, Nothing, 0 or False, until other code assigns it.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDeliveryChellan
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handles clauses attach through these WithEvents fields. Renaming a field or removing
    ''' WithEvents detaches every handler that names it, and there is no compile error while the
    ''' event simply stops firing.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' The ToolBar raises a single ButtonClick event for all of its buttons, and the handler learns
    ''' which ToolBarButton was pressed from e.Button, so code must compare that reference with the
    ''' ToolBarButton fields below.
    ''' </summary>
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    ''' <summary>
    ''' ToolBarButton1 through ToolBarButton9, and ToolBarButton10 further down, are told apart only
    ''' by reference; nothing in these declarations ties the digits in their names to their position
    ''' in tbrGeneral.Buttons.
    ''' </summary>
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDCDate As System.Windows.Forms.Label
    Friend WithEvents TextboxDCNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents LabelDCNo As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is a full DateTime with a time part, so compare Value.Date when only
    ''' the day matters; for example 10:30 on a given day is greater than midnight of that same day.
    ''' </summary>
    Friend WithEvents DateTimePickerDCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TextBoxLastDCNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelLastDCNo As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged just as a click does, so handlers on these
    ''' check boxes also run when other code loads or resets the form.
    ''' </summary>
    Friend WithEvents CheckBoxWithRate As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSignRequired As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' A ToolBar or button that uses this ImageList picks its picture by index into it, so removing
    ''' or reordering images shifts which picture each one shows.
    ''' </summary>
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelBranchName As System.Windows.Forms.Label
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may update labels
    ''' directly, and it raises nothing until Enabled is set True or Start is called.
    ''' </summary>
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Friend WithEvents CheckBoxDirectPrint As System.Windows.Forms.CheckBox
    Friend WithEvents LabelStockQty As System.Windows.Forms.Label
    Friend WithEvents TextBoxStockQty As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxAmount As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Text is a String, so a copy count typed here must go through a conversion, implicit or
    ''' explicit, before it can be stored in the Integer field NoOfCopys, and text that is not a
    ''' whole number fails to convert.
    ''' </summary>
    Friend WithEvents TextBoxNoOfCopies As System.Windows.Forms.TextBox
    Friend WithEvents LabelNoOfCopies As System.Windows.Forms.Label
    Friend WithEvents LabelPreviousPriceDetails As System.Windows.Forms.Label
    Friend WithEvents Lbldepartment As System.Windows.Forms.Label
    Friend WithEvents TextBoxReptDCNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelReptDCNo As System.Windows.Forms.Label
    Friend WithEvents LabelDeliveryToCode As System.Windows.Forms.Label
    Friend WithEvents LabelDeliveryToName As System.Windows.Forms.Label
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents ChkItemFromQuotation As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkA5 As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSpread As System.Windows.Forms.Panel
    Friend WithEvents Buttonexit As System.Windows.Forms.Button
    Friend WithEvents Buttonupdate As System.Windows.Forms.Button
    Friend WithEvents Btnclear As System.Windows.Forms.Button
    Friend WithEvents CloseButton1 As CloseButton.CloseButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtProduct As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelCurrency As System.Windows.Forms.Label
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents PoDateDatetimepicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelPODate As System.Windows.Forms.Label
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LblWarehouse As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PnlStockDtls As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' When no item is selected, SelectedIndex is -1 and SelectedItem is Nothing, so code reading
    ''' the chosen invoice must test for that before using it.
    ''' </summary>
    Friend WithEvents ComboBoxInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GrpInvoiceType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons with AutoCheck set that share a parent container clear each other, and
    ''' CheckedChanged fires on both the button being cleared and the one being set, so a handler
    ''' attached to both RbtExport and RbtLocal runs twice per switch.
    ''' </summary>
    Friend WithEvents RbtExport As System.Windows.Forms.RadioButton
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' This picker is separate from PoDateDatetimepicker; the two hold independent values, and
    ''' changing one leaves the other as it was unless handler code copies it.
    ''' </summary>
    Friend WithEvents DC_PO_Date As System.Windows.Forms.DateTimePicker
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
    ''' <summary>
    ''' With the default DropDown style a user can type text that matches no item, leaving
    ''' SelectedIndex at -1 while Text holds the typed value.
    ''' </summary>
    Friend WithEvents cmbRoundOff As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblDispatchedBy As System.Windows.Forms.Label
    Friend WithEvents lblOrderedBy As System.Windows.Forms.Label
    ''' <summary>
    ''' RbtWithOutRate and RbtWithRate follow the same AutoCheck rule as RbtExport and RbtLocal;
    ''' CheckBoxWithRate is a CheckBox and is not unchecked by either of them.
    ''' </summary>
    Friend WithEvents RbtWithOutRate As System.Windows.Forms.RadioButton
    Friend WithEvents RbtWithRate As System.Windows.Forms.RadioButton
    Friend WithEvents ChkItemFromPI As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRoundoff As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The numbered Label fields follow no screen order: Label26, Label28 and Label57 are declared
    ''' before Label44, so a label's digits say nothing about where it sits on the form.
    ''' </summary>
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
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
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabBill is declared here, while the TabPage TbDetaiils is declared at the end of the list; a
    ''' TabPage shows inside a TabControl only after it is added to that control's TabPages
    ''' collection.
    ''' </summary>
    Friend WithEvents TabBill As System.Windows.Forms.TabControl
    Friend WithEvents TbEwayBillDetails As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblv As System.Windows.Forms.Label
    Friend WithEvents lbltdate As System.Windows.Forms.Label
    Friend WithEvents lbltn As System.Windows.Forms.Label
    Friend WithEvents lblvehi As System.Windows.Forms.Label
    Friend WithEvents lbltdno As System.Windows.Forms.Label
    Friend WithEvents lbltm As System.Windows.Forms.Label
    Friend WithEvents Lbltid As System.Windows.Forms.Label
    Friend WithEvents Lbltype As System.Windows.Forms.Label
    Friend WithEvents lbldis As System.Windows.Forms.Label
    Friend WithEvents chkactivetrans As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblvehicletype As System.Windows.Forms.Label
    Friend WithEvents lblvehicleno As System.Windows.Forms.Label
    Friend WithEvents txtboxvehicleno As System.Windows.Forms.TextBox
    Friend WithEvents Dtptrans As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents lbldocumentno As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lbldistsnce As System.Windows.Forms.Label
    Friend WithEvents lbltransmode As System.Windows.Forms.Label
    Friend WithEvents lbliransid As System.Windows.Forms.Label
    Friend WithEvents txtboxtransname As System.Windows.Forms.TextBox
    Friend WithEvents txtboxdocno As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite its txtbox prefix this field is a ComboBox, as is txtboxvehicletype, so it has
    ''' Items, SelectedIndex and SelectedItem as well as Text.
    ''' </summary>
    Friend WithEvents txtboxtransmode As System.Windows.Forms.ComboBox
    Friend WithEvents CmbsupplyType As System.Windows.Forms.ComboBox
    Friend WithEvents txtboxvehicletype As System.Windows.Forms.ComboBox
    Friend WithEvents txtboxtransid As System.Windows.Forms.TextBox
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelEWayBill As System.Windows.Forms.Label
    Friend WithEvents chckEway As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' With AllowUserToAddRows on, which is the DataGridView default, Rows.Count includes the empty
    ''' new row at the bottom, so a loop to Rows.Count - 1 visits one row that holds no data;
    ''' IsNewRow tells it apart.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PanelForCreditAccess As System.Windows.Forms.Panel
    Friend WithEvents ButtonCreditAccess As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox displays its text as typed unless PasswordChar or UseSystemPasswordChar is set on
    ''' it.
    ''' </summary>
    Friend WithEvents TextBoxUserPsw As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LabSubType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSubType As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' CmbState2 and txtStateCode2 are distinct from txtStateCode declared above, so filling one
    ''' state code box leaves the other unchanged.
    ''' </summary>
    Friend WithEvents CmbState2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtStateCode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtEbPincode As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TbDetaiils As System.Windows.Forms.TabPage

    '=====DECLARATION======'
    Dim Optype As String
    ''' <summary>
    ''' Each String field from here on is Nothing until assigned, and calling an instance method
    ''' such as Trim or ToUpper on one that was never set throws NullReferenceException.
    ''' </summary>
    Dim WithDcRate As String
    Dim DirectPrint As String
    Dim imageseal As String
    Dim imageseal_DC As String
    Dim complogo As String
    Dim Signature As String
    Dim DCType As String
    ''' <summary>
    ''' Integer fields such as this start at 0, so a limit read before it is loaded behaves as zero.
    ''' </summary>
    Dim ExceedDays As Integer
    Dim Amended As String
    Dim WithInv As String
    Dim Talt As Integer
    Dim TShift As Integer
    Dim grdAlt As Integer
    ''' <summary>
    ''' NoOfCopys is 0 until assigned, so a loop from 1 to NoOfCopys runs no times before it is set.
    ''' </summary>
    Dim NoOfCopys As Integer
    Dim SalesBillRateDetails As String
    Dim WithODC As String
    Dim PastDate As String
    Dim SalesReq As String
    ''' <summary>
    ''' These Double fields start at 0. Double is binary floating point, so 0.1 + 0.2 does not equal
    ''' 0.3 exactly. Round values before comparing totals or testing for equality.
    ''' </summary>
    Dim Valone As Double
    Dim Valtwo As Double
    Dim GetFromCC As String
    Dim allow_DN_Out As String
    ''' <summary>
    ''' An unassigned DateTime field holds DateTime.MinValue (1 January of year 1), not the current
    ''' date. It must be set before it is used in any date calculation.
    ''' </summary>
    Dim currentDate As DateTime
    Dim DupProduct As String
    Dim Rateformat As String
    Dim DNFormat As String
    Dim OtherDescRequiredForPrint As String
    Dim UomhelpReq As String
    Dim categorybrandreq As String
    Dim SalesBillBasedStockUpdate As String
    Dim ProductCodeRequired As String
    Dim DNType As String
    ''' <summary>
    ''' With VB's default integer overflow checking, adding 1 to LastBillno at 2,147,483,647, the
    ''' Integer maximum, throws OverflowException rather than wrapping.
    ''' </summary>
    Dim LastBillno As Integer
    Dim DCNoManual As String
    Dim AutoRoundOff_Reqd As String
    Dim ThreedigitsReqinSales As String
    Dim QuotationQtyNeeded As String
    Dim Contact_Not_Req_DC As String
    Dim DefaultNewmode As String
    Dim CheckType As String
    Dim ewaybillmandatory As String
    ''' <summary>
    ''' GstValue and IGSTvalue start at 0.0, so a tax worked out from them before they are loaded
    ''' comes to zero, for example 1000 times 0 gives 0.
    ''' </summary>
    Dim GstValue As Double
    Dim IGSTvalue As Double
    Dim DC_Rate_Mandatory As String
    Dim Dateandtimereq_Print As String
    Dim Stock_Applicable As String
    Dim Cursorfocusdirecttoinvoice As String
    ''' <summary>
    ''' CurrentRow starts at 0, which is also the index of the first grid row, so 0 by itself cannot
    ''' mean that no row is current.
    ''' </summary>
    Dim CurrentRow As Integer
    ''' <summary>
    ''' StateDS is Nothing until a DataSet is assigned, so reading StateDS.Tables before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim StateDS As DataSet
    Dim Item_Code_Not_Required As String
    Dim Prd_First_Row_Focus As String
    Dim MrpFromProduct As String
    Dim Unfreeze_Header As String
    Dim DC_Load_Previous_year As String
    Dim DCNo_Manual_Required As String
    Dim DCPendingForPIRequired As String
    ''' <summary>
    ''' Grid column indices. Each value is a fixed position, so inserting a column means renumbering
    ''' every constant after it in one step. Two constants that share a number would read and write
    ''' the same cell.
    ''' </summary>
    Const ROW_HEADER_1 As Integer = 0
    ''' <summary>
    ''' Indices start at 1 because index 0 is taken by ROW_HEADER_1.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLSalesInv As Integer = 2
    Private Const COLSalesOrder As Integer = 3
    Private Const COLCategory As Integer = 4
    Private Const COLItemCode As Integer = 5
    Private Const COLProduct As Integer = 6
    Private Const COLBrand As Integer = 7
    Private Const COLHSNCode As Integer = 8
    Private Const COLOtherDesc As Integer = 9
    Private Const COLAct_Unit As Integer = 10
    ''' <summary>
    ''' COLMRP sits between the unit columns, so COLAct_Unit + 1 is 11, the MRP column, and the
    ''' primary and secondary units are at COLAct_Unit + 2 and + 3.
    ''' </summary>
    Private Const COLMRP As Integer = 11
    Private Const COLPri_Unit As Integer = 12
    Private Const COLSec_Unit As Integer = 13
    ''' <summary>
    ''' Sales order quantities use three consecutive indices, actual 14, primary 15 and secondary
    ''' 16, so COLAct_SOQty + 1 and + 2 reach the other two.
    ''' </summary>
    Private Const COLAct_SOQty As Integer = 14
    Private Const COLPri_SOQty As Integer = 15
    Private Const COLSec_SOQty As Integer = 16
    Private Const COLAct_DelQty As Integer = 17
    ''' <summary>
    ''' COLBalanceQty at 18 splits the delivered set: COLAct_DelQty + 1 is the balance column, and
    ''' the primary and secondary delivered quantities are at 19 and 20, two and three past the
    ''' actual.
    ''' </summary>
    Private Const COLBalanceQty As Integer = 18
    Private Const COLPri_DelQty As Integer = 19
    Private Const COLSec_DelQty As Integer = 20
    Private Const COLAct_Qty As Integer = 21
    ''' <summary>
    ''' COLDiscper sits at 22, between COLAct_Qty and COLPri_Qty, rather than next to the rate and
    ''' amount columns. Loops that step through the quantity columns by index will pass through the
    ''' discount column.
    ''' </summary>
    Private Const COLDiscper As Integer = 22
    Private Const COLPri_Qty As Integer = 23
    Private Const COLSec_Qty As Integer = 24
    ''' <summary>
    ''' The three rate columns are consecutive, 25, 26 and 27, and COLAmount at 28 follows directly
    ''' after COLSec_Rate.
    ''' </summary>
    Private Const COLAct_Rate As Integer = 25
    Private Const COLPri_Rate As Integer = 26
    Private Const COLSec_Rate As Integer = 27
    Private Const COLAmount As Integer = 28
    ''' <summary>
    ''' COLSerial is the highest index in this set. A grid sized from these constants needs at least
    ''' 30 columns, counting index 0, or this column falls outside it.
    ''' </summary>
    Private Const COLSerial As Integer = 29

    ''' <summary>
    ''' Column indices for a different grid. ColSel_S and COLSel are both 1, so each set is only
    ''' valid for its own sheet, and mixing them reads the wrong column without any error.
    ''' </summary>
    Private Const ColSel_S As Integer = 1
    ''' <summary>
    ''' With the largest index here at 4, ColExpDt_S, a grid using this set needs at least five
    ''' columns counting index 0.
    ''' </summary>
    Private Const ColSLNo_S As Integer = 2
    Private Const ColSLDt_S As Integer = 3
    Private Const ColExpDt_S As Integer = 4

    ''' <summary>
    ''' A third set of indices that also starts at 1, for the warehouse stock grid. COLWareHouse
    ''' shares a number with COLSel and ColSel_S, so code working on stock rows must use only these
    ''' three constants.
    ''' </summary>
    Private Const COLWareHouse As Integer = 1
    ''' <summary>
    ''' COLStock at 3 is the largest index here, so a stock grid using these constants needs at
    ''' least four columns counting index 0, and COLPriStock at 2 matches ColSLNo_S and COLSalesInv
    ''' by number only.
    ''' </summary>
    Private Const COLPriStock As Integer = 2
    Private Const COLStock As Integer = 3

    ''' <summary>
    ''' Starts as False. Because it is Private, it is changed only by code inside this class.
    ''' </summary>
    Private _checkDeliveryNote As Boolean

End Class
End Namespace
