' Declares the state of a Windows Forms form: its control fields, a block of settings and working
' values, and three sets of grid column indexes. Nothing here runs by itself. These members hold
' what the form's methods read and set. The controls are Friend WithEvents, so a handler attached
' with a Handles clause follows whichever control the field currently holds. The class is Partial,
' so other declarations of the same class add to these members. The three constant sets overlap in
' value, so each set must be used only with the grid whose columns it describes.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Math
Imports ELMEVEXComponent

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormProformaInvoice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents means every method with a Handles clause on one of these fields is
    ''' attached to the control the field holds. Assigning a different control to the field moves
    ''' those handlers to the new control, and assigning Nothing detaches them. Friend also makes
    ''' the controls reachable from other code in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolBar raises a single ButtonClick event for all of its buttons. Code that tells the
    ''' buttons apart must therefore compare the clicked button with these ToolBarButton fields,
    ''' including ToolBarButton10 and ToolBarButton11, which are declared further down.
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
    Friend WithEvents TextBoxCustomerCode As System.Windows.Forms.TextBox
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
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    ''' <summary>
    ''' ToolBarButton10 belongs with ToolBarButton1 to ToolBarButton9 above. Any test that picks out
    ''' the clicked toolbar button has to include it as well.
    ''' </summary>
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LabelCustomerNameError As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    Friend WithEvents CheckBoxWithVat As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxwithrate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMailFormat As System.Windows.Forms.CheckBox
    Friend WithEvents chkmailformatwithrate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxMailFormat As System.Windows.Forms.GroupBox
    Friend WithEvents chkmailformatwithvat As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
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
    ''' Despite its TextBox-style name, this field is declared as a ComboBox. Code using it gets
    ''' ComboBox members such as Items and SelectedIndex. TextBox-only members such as Multiline or
    ''' ReadOnly are not available on it.
    ''' </summary>
    Friend WithEvents TextBoxPayment As System.Windows.Forms.ComboBox
    Friend WithEvents PnlGridDetails As System.Windows.Forms.Panel
    Friend WithEvents TabBill As System.Windows.Forms.TabControl
    Friend WithEvents Tabpg1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPg2 As System.Windows.Forms.TabPage
    Friend WithEvents TxtOtherChargeAct As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents GrpQuoType As System.Windows.Forms.GroupBox
    Friend WithEvents RbtExport As System.Windows.Forms.RadioButton
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CBFromQuotation As System.Windows.Forms.CheckBox
    Friend WithEvents txtLPONo As System.Windows.Forms.TextBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents DtpLpo As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelRefDate As System.Windows.Forms.Label
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtRegType As System.Windows.Forms.TextBox
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtOtherCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabelPlus1 As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents txtDutyAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtIGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelVATAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LblDepart As System.Windows.Forms.Label
    Friend WithEvents cmbRoundOff As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LblPaydetails As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CmbPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents Lbpaymentdetails As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblSalesLedger As System.Windows.Forms.Label
    Friend WithEvents txtSalesLedger As System.Windows.Forms.TextBox
    Friend WithEvents txtSalesLedgerPer As System.Windows.Forms.TextBox
    Friend WithEvents ChckboxIgstapplicable As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRoundoff As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ToolBarButton11 is declared apart from ToolBarButton1 to ToolBarButton10. It is still a
    ''' ToolBarButton on the form, so a ButtonClick check that lists the toolbar buttons must cover
    ''' it too.
    ''' </summary>
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblBillDisc As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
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
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGridView1 is the only DataGridView field declared in this class. Its column positions
    ''' are addressed by number, which makes the order of its columns part of the contract with the
    ''' index constants below.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PanelForCreditAccess As System.Windows.Forms.Panel
    Friend WithEvents ButtonCreditAccess As System.Windows.Forms.Button
    Friend WithEvents TextBoxUserPsw As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label

#Region "Variables"

    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so every field in this region is visible only
    ''' inside this class. Each field keeps its value across calls for as long as the form instance
    ''' lives. Until a method assigns them, String fields start as Nothing, numeric fields as 0 and
    ''' the DataSet as Nothing.
    ''' </summary>
    Dim Optype As String
    Dim Talt As Integer
    Dim TShift As Integer
    Dim InvoiceType As String
    Dim CrystalFile As String
    Dim SalesManTrack As String
    Dim SalesBillRateDetails As String
    Dim User_Active As String
    Dim Special_User As String
    Dim SalesMan As String
    ''' <summary>
    ''' These settings are declared as String, not Boolean. Any test on one of them is a text
    ''' comparison. Under the default Option Compare Binary, that comparison must match the stored
    ''' value's exact spelling and case.
    ''' </summary>
    Dim ApprovalReqd As String
    Dim AddressReq As String
    Dim Pro_Rate As String
    Dim PI_Format As String
    Dim VatLedAuto As String
    Dim VatSepReq As String
    Dim DupProduct As String
    ''' <summary>
    ''' ExceedDays is an Integer that starts at 0. Any method that reads it before it is assigned
    ''' sees 0, not an empty or missing value.
    ''' </summary>
    Dim ExceedDays As Integer
    ''' <summary>
    ''' Valone and Valtwo are Double, so decimal fractions such as 0.1 are held approximately. An
    ''' equality test between two computed values can fail even when the printed figures match.
    ''' </summary>
    Dim Valone As Double
    Dim Valtwo As Double
    Dim Allow_SB_Credidlimit As String
    Dim allow_SB_Out As String
    Dim InvNoManual As String
    Dim OtherDescRequiredForPrint As String
    Dim UomHelpReq As String
    Dim categorybrandreq As String
    Dim ProductCodeRequired As String
    Dim ThreedigitsReqinSales As String
    Dim QuotationQtyNeeded As String
    ''' <summary>
    ''' LastBillno is an Integer, so it can hold at most 2,147,483,647. It starts at 0 until a
    ''' method assigns it.
    ''' </summary>
    Dim LastBillno As Integer
    Dim WithODC As String
    ''' <summary>
    ''' SalesAccLedgerId is a Long, unlike the other whole-number fields here, which are Integer.
    ''' Copying it into an Integer variable needs an explicit conversion. That conversion throws an
    ''' OverflowException for values above 2,147,483,647.
    ''' </summary>
    Dim SalesAccLedgerId As Long
    ''' <summary>
    ''' StateDS starts as Nothing. Code that reads its Tables collection before a method assigns a
    ''' DataSet fails with a NullReferenceException.
    ''' </summary>
    Dim StateDS As DataSet
    Dim InvoiceNo As String
    Dim DefaultNewmode As String
    Dim AutoRoundOff_Reqd As String
    Dim Cursorfocusdirecttoinvoice As String
    ''' <summary>
    ''' CurrentRow starts at 0. If it is used as a DataGridView row index, 0 is already a valid
    ''' first row. Its default alone therefore cannot signal that no row has been chosen.
    ''' </summary>
    Dim CurrentRow As Integer
    Dim Item_Code_Not_Required As String
    Dim Prd_First_Row_Focus As String
    Dim MrpFromProduct As String
    Dim Unfreeze_Header As String
    Dim Prof_Inv_Load_Previous_year As String
    Dim Prof_InvNo_Manual_Required As String
    Dim DCPendingForPIRequired As String

    ''' <summary>
    ''' These constants give fixed column positions 1 to 25 with no gaps, and none of them uses 0. A
    ''' grid addressed through them needs at least 26 columns, since positions 0 through 25 make 26.
    ''' Inserting a column partway through the grid shifts every later position. For example, a new
    ''' column at 11 pushes COLAMOUNT from 25 to 26, so every constant from that point on must be
    ''' updated together.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLCategory As Integer = 2
    Private Const COLDCNo As Integer = 3
    Private Const COLItemCode As Integer = 4
    Private Const COLProduct As Integer = 5
    Private Const COLBrand As Integer = 6
    Private Const COLHSNCode As Integer = 7
    Private Const COLOtherDesc As Integer = 8
    Private Const COLUnit As Integer = 9
    Private Const COLMRP As Integer = 10
    Private Const COLQUANTITY As Integer = 11
    Private Const COLRate As Integer = 12
    Private Const COLRateinAED As Integer = 13
    Private Const COLDisper As Integer = 14
    Private Const COLDisAmt As Integer = 15
    Private Const COLDutyLedger As Integer = 16
    Private Const COLGSTPer As Integer = 17
    Private Const COLDutyPer As Integer = 18
    Private Const COLCGSTDesc As Integer = 19
    Private Const COLCGSTPer As Integer = 20
    Private Const COLSGSTDesc As Integer = 21
    Private Const COLSGSTPer As Integer = 22
    Private Const COLIGSTDesc As Integer = 23
    Private Const COLIGSTPer As Integer = 24
    Private Const COLAMOUNT As Integer = 25

    ''' <summary>
    ''' This second set reuses the values 1 to 9, which are already taken by the first set. For
    ''' example, COLPRate and COLDCNo... are not equal, but COLPRate and COLProduct... are also not
    ''' equal; what matters is that COLPInvNo and COLSel are both 1. Applying one of these constants
    ''' to the grid laid out for the first set therefore reads a different column without any error.
    ''' It must only be used with the grid whose columns run invoice number, date, supplier and
    ''' onward in this order.
    ''' </summary>
    Private Const COLPInvNo As Integer = 1
    Private Const COLPInvDate As Integer = 2
    Private Const COLPSupplier As Integer = 3
    Private Const ColPIUOM As Integer = 4
    Private Const COLPQty As Integer = 5
    Private Const COLPMrp As Integer = 6
    Private Const COLPDisc As Integer = 7
    Private Const COLPRate As Integer = 8
    Private Const COLPFreightCharge As Integer = 9

    ''' <summary>
    ''' This third set, 1 to 3, overlaps both sets above. COLOSel, COLSel and COLPInvNo are all 1.
    ''' Each constant is only meaningful for the grid whose selection, ledger and amount columns sit
    ''' at these positions.
    ''' </summary>
    Private Const COLOSel As Integer = 1
    Private Const COLLedger As Integer = 2
    Private Const COLOAmount As Integer = 3

    ''' <summary>
    ''' CheckType and imageSeal are String fields that start as Nothing. Any method reading them
    ''' must expect that value until one of the form's methods has set them.
    ''' </summary>
    Dim CheckType As String
    Dim imageSeal As String
    ''' <summary>
    ''' The worksheet reference is held at form level, so it outlives any single method call. It
    ''' starts as Nothing and stays that way until a method assigns a worksheet to it.
    ''' </summary>
    Private ws As Excel.Worksheet

#End Region

End Class
End Namespace
