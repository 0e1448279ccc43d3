' Declares the controls and form-level state of a quotation entry form. Its controls include a
' toolbar header, customer, date and reference fields, terms boxes, tax and amount totals,
' approval controls, mail-format check boxes, a two-page tab control and panels showing earlier
' invoice rates. Every control is declared WithEvents, so handler methods in other parts of this
' partial class can attach to them with Handles clauses. Option flags are held as strings. Integer
' constants give grid column positions in three separate sets that each restart at 1. Imports in
' Visual Basic apply only to the file that declares them, so other parts of the class need their
' own.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend visibility lets any code in the same assembly reach these controls. Because they are
    ''' WithEvents, assigning a new instance to one detaches its Handles-bound handlers from the old
    ''' control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ToolBar raises one ButtonClick event for all of its buttons. The numbered ToolBarButton
    ''' fields carry no meaning in their names, so a click handler must tell them apart by instance.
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
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelQuotationNo As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerQuotationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents LabelContactPerson As System.Windows.Forms.Label
    Friend WithEvents LabelRefNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxRefNo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents PanelSeparator As System.Windows.Forms.Panel
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxTermsConditions As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDelivery As System.Windows.Forms.Label
    Friend WithEvents TextBoxDelivery As System.Windows.Forms.TextBox
    Friend WithEvents LabelPayment As System.Windows.Forms.Label
    Friend WithEvents TextBoxTax As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxAddDelete As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
    Friend WithEvents ButtonAddRow As System.Windows.Forms.Button
    ''' <summary>
    ''' An ImageList supplies images by index or key, so reordering its images changes what any
    ''' control that refers to them by index shows.
    ''' </summary>
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LabelCustomerNameError As System.Windows.Forms.Label
    Friend WithEvents LabelPlus1 As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    Friend WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelVATAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents CheckBoxWithVat As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxwithrate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMailFormat As System.Windows.Forms.CheckBox
    Friend WithEvents chkmailformatwithrate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxMailFormat As System.Windows.Forms.GroupBox
    Friend WithEvents chkmailformatwithvat As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents LabelSalesMan As System.Windows.Forms.Label
    Friend WithEvents LblCompSalesman As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtExRate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxApproveBy As System.Windows.Forms.TextBox
    Friend WithEvents LabelApproveBy As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerApproveDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxApporve As System.Windows.Forms.CheckBox
    Friend WithEvents LabelBank As System.Windows.Forms.Label
    Friend WithEvents TxtBank As System.Windows.Forms.TextBox
    Friend WithEvents PnlPurchaseRate As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents label17 As System.Windows.Forms.Label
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
    Friend WithEvents Labelinvoice13 As System.Windows.Forms.Label
    Friend WithEvents Labelinvoice11 As System.Windows.Forms.Label
    Friend WithEvents LabelPreviousPriceDetails As System.Windows.Forms.Label
    ''' <summary>
    ''' Although named like a text box, this field is a ComboBox, so code using it works through
    ''' combo members such as Text, Items and SelectedIndex.
    ''' </summary>
    Friend WithEvents TextBoxPayment As System.Windows.Forms.ComboBox
    Friend WithEvents PnlGridDetails As System.Windows.Forms.Panel
    ''' <summary>
    ''' The two TabPage fields that follow are the pages this tab control is expected to hold. Code
    ''' that switches tabs by index relies on their order.
    ''' </summary>
    Friend WithEvents TabBill As System.Windows.Forms.TabControl
    Friend WithEvents Tabpg1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPg2 As System.Windows.Forms.TabPage
    Friend WithEvents TxtOtherChargeAct As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtOtherCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents GrpQuoType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons that share a parent container clear each other automatically, so at most one
    ''' of these two is checked at a time when both sit in GrpQuoType.
    ''' </summary>
    Friend WithEvents RbtExport As System.Windows.Forms.RadioButton
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDutyAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtRegType As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtIGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCusBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblCusBranch As System.Windows.Forms.Label
    Friend WithEvents TextBoxDepart As System.Windows.Forms.TextBox
    Friend WithEvents LblDepart As System.Windows.Forms.Label

    ''' <summary>
    ''' Form-level String fields start as Nothing, not an empty string, until code assigns them.
    ''' Comparisons must allow for that.
    ''' </summary>
    Dim Optype As String
    ''' <summary>
    ''' Public, so another form can set this path before this one uses it.
    ''' </summary>
    Public CryXmlPath As String
    Dim DirectPrint As String
    Dim imageseal As String
    Dim Talt As Integer
    Dim TShift As Integer
    Dim FileContent As String
    Dim CrystalFile As String
    ''' <summary>
    ''' In a Dim list with a single trailing As clause, every name takes that type, so all eight
    ''' names here are Strings.
    ''' </summary>
    Dim SalesManTrack, SalesBillRateDetails, User_Active, Special_User, DateCal, ExpiryDate, SalesMan, ApprovalReqd As String
    ''' <summary>
    ''' Both names here are Strings for the same reason.
    ''' </summary>
    Dim Quo_Format, AddressReq As String
    ''' <summary>
    ''' All four names here are Strings.
    ''' </summary>
    Dim Q_Rate, VatLedAuto, VatSepReq, DupProd As String
    ''' <summary>
    ''' Long holds identifiers beyond the Integer range. It starts at 0 until assigned.
    ''' </summary>
    Dim Voc_Id As Long
    ''' <summary>
    ''' Remains Nothing until a DataSet is assigned, so it must be filled before any of its tables
    ''' are read.
    ''' </summary>
    Dim StateDS As DataSet
    Dim AppReqd As String
    Dim OtherDescRequiredForPrint As String
    Dim Cursorfocusdirecttoinvoice As String
    Dim UomHelpReq As String
    Dim categorybrandreq As String
    Dim ProductCodeRequired As String
    Dim ThreedigitsReqinSales As String
    Dim QuotationQtyNeeded As String
    Dim AutoRoundOff_Reqd As String
    Dim InvoiceNo As String
    Dim DefaultNewmode As String
    Dim CheckType As String
    ''' <summary>
    ''' Defaults to 0, which is also a valid row index, so "no row chosen yet" cannot be told apart
    ''' from the first row by this value alone.
    ''' </summary>
    Dim CurrentRow As Integer
    Dim Item_Code_Not_Required As String
    Dim Prd_First_Row_Focus As String
    Dim Quotation_Load_Previous_year As String
    Dim QuotationNo_Manual_Required As String
    ''' <summary>
    ''' Public and defaulting to 0, so a caller can hand the form an identifier before it loads. A
    ''' value of 0 is what the field holds when nobody sets it.
    ''' </summary>
    Public QutId As Integer
    ''' <summary>
    ''' Column positions for the first grid run from 1 to 26 without gaps, and none of the three
    ''' sets uses position 0. Constants are substituted at each use when compiled, so inserting a
    ''' column means renumbering every later constant here and matching the grid's real column
    ''' order.
    ''' </summary>
    Const COLSel As Integer = 1
    Const COLCategory As Integer = 2
    Const COLItemCode As Integer = 3
    Const COLProduct As Integer = 4
    Const COLBrand As Integer = 5
    Const COLHSNCode As Integer = 6
    Const COLOtherDesc As Integer = 7
    Const COLUnit As Integer = 8
    Const COLMRP As Integer = 9
    Const COLQUANTITY As Integer = 10
    Const COLRate As Integer = 11
    Const COLRateinAED As Integer = 12
    Const COLDisper As Integer = 13
    Const COLDisAmt As Integer = 14
    Const COLDutyLedger As Integer = 15
    Const COLGSTPer As Integer = 16
    Const COLDutyPer As Integer = 17
    Const COLCGSTDesc As Integer = 18
    Const COLCGSTPer As Integer = 19
    Const COLSGSTDesc As Integer = 20
    Const COLSGSTPer As Integer = 21
    Const COLIGSTDesc As Integer = 22
    Const COLIGSTPer As Integer = 23
    ''' <summary>
    ''' COLAMOUNT sits after all the rate, discount and tax columns. Any column inserted before it
    ''' shifts its position along with the two that follow.
    ''' </summary>
    Const COLAMOUNT As Integer = 24
    Const ColProductSalesRate As Integer = 25
    Const ColWithimg As Integer = 26

    ''' <summary>
    ''' This second set restarts at 1, so each value here names a different column than the same
    ''' number in the first set. The two sets must not be mixed when indexing a grid.
    ''' </summary>
    Const COLPInvNo As Integer = 1
    Const COLPInvDate As Integer = 2
    Const COLPSupplier As Integer = 3
    Const ColPIUOM As Integer = 4
    Const COLPQty As Integer = 5
    Const COlPmrp As Integer = 6
    Const ColPDIsc As Integer = 7
    Const COLPRate As Integer = 8
    ''' <summary>
    ''' The last column in this set is 9. A grid read with these constants needs at least ten
    ''' columns, counting position 0.
    ''' </summary>
    Const COLPFreightCharge As Integer = 9

    ''' <summary>
    ''' A third independent set, again starting at 1. Position 3 here is a different column from
    ''' position 3 in either set above.
    ''' </summary>
    Const COLOSel As Integer = 1
    Const COLLedger As Integer = 2
    Const COLOAmount As Integer = 3
    ''' <summary>
    ''' Stays Nothing until a worksheet object is assigned, so any access before that fails.
    ''' </summary>
    Dim ws As Excel.Worksheet
End Class
End Namespace
