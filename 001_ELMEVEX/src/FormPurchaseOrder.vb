' Declares the control fields, form-level settings and grid column numbers of a Windows Forms form
' class. It is one Partial piece that the compiler merges with any other Partial declaration of
' FormPurchaseOrder in the same namespace. The controls are Friend WithEvents fields, so code
' elsewhere in the assembly can reach them and event handlers can be bound to them. The settings
' are plain String and Integer fields that the form's own methods read and share. Three sets of
' Integer constants give 1-based column positions for three separate grids. Nothing here runs by
' itself; every member is shared data for the form's code.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class FormPurchaseOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause for these controls follow the field, so assigning a new
    ''' control instance moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    ''' <summary>
    ''' Friend access makes these controls reachable from any code in the same assembly, not only
    ''' from this form, so renaming one can break references outside the class.
    ''' </summary>
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    ''' <summary>
    ''' The digit in each ToolBarButton name has no effect on where the button appears, because a
    ''' ToolBar shows buttons in the order of its Buttons collection. ToolBarButton10 is declared
    ''' apart from the other nine, further down the list.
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
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents LabelPoDate As System.Windows.Forms.Label
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so a new field named TextBoxPoNo would collide with
    ''' TextboxPoNo.
    ''' </summary>
    Friend WithEvents TextboxPoNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemark As System.Windows.Forms.Label
    Friend WithEvents LabelPoNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemark As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSupplierCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplierCode As System.Windows.Forms.Label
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
    Friend WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxDiscount As System.Windows.Forms.TextBox
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    ''' <summary>
    ''' Prefixes vary between txt and TextBox, and the label declared right after txtCGSTAmt is
    ''' LabelVatAmount, so declaration order does not show which label captions which box.
    ''' </summary>
    Friend WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelVatAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxCstAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelCstAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' An ImageList holds images by index, so any control that takes its picture from imgIcon
    ''' through an index depends on the order the images were added.
    ''' </summary>
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update these controls
    ''' directly without Invoke, but a slow handler stalls the whole form.
    ''' </summary>
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents LabelSupplierName As System.Windows.Forms.Label
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtExRate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAmountAED As System.Windows.Forms.TextBox
    Friend WithEvents lblAED As System.Windows.Forms.Label
    Friend WithEvents PnlPurchaseRate As System.Windows.Forms.Panel
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtRemarks3 As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks2 As System.Windows.Forms.TextBox
    Friend WithEvents cbPaymentTerms As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTPDelivery As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons exclude each other only among siblings in the same parent container, so
    ''' whether RadioButton1 affects RbtImport and RbtLocal depends on which container each is
    ''' placed in.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtRemarks4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PnlStockDtls As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtExcise As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GrpInvoiceType As System.Windows.Forms.GroupBox
    Friend WithEvents RbtImport As System.Windows.Forms.RadioButton
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtShipTo As System.Windows.Forms.TextBox
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtRegType As System.Windows.Forms.TextBox
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents txtIGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtSGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' CmbRoundoff, txtRoundAmt and CheckBoxRoundoff are separate controls with no link in their
    ''' declarations, so any agreement between them, and with AutoRoundOff_Reqd, has to be kept by
    ''' the form's code.
    ''' </summary>
    Friend WithEvents CmbRoundoff As System.Windows.Forms.ComboBox
    Friend WithEvents txtRoundAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ChckApproval As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DateTimePicker's Value is a DateTime and is never Nothing, so ApprovedDate and DTPDelivery
    ''' always return a date, even when nothing has been chosen.
    ''' </summary>
    Friend WithEvents ApprovedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelApporvebyDate As System.Windows.Forms.Label
    Friend WithEvents txtApprovdUser As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxRoundoff As System.Windows.Forms.CheckBox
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
    Friend WithEvents Label20 As System.Windows.Forms.Label

    'declaring variables
    Private Optype As String
    ''' <summary>
    ''' Talt and TShift start at 0, and Optype starts as Nothing. Code that reads them before they
    ''' are assigned gets these defaults rather than an error.
    ''' </summary>
    Private Talt As Integer
    Private TShift As Integer
    ''' <summary>
    ''' These settings are held as String, not Boolean, so any test on them depends on the exact
    ''' text stored, including case.
    ''' </summary>
    Private VatLedAuto As String
    ''' <summary>
    ''' Each String setting here starts as Nothing. A check made before the form assigns a setting
    ''' therefore sees no value at all rather than a default text.
    ''' </summary>
    Private VatSepReq As String
    Private RateReq As String
    ''' <summary>
    ''' Image implements IDisposable, and assigning a new image to TempImg does not dispose the one
    ''' it held before. An image it drops keeps its resources until Dispose is called on it or it is
    ''' collected.
    ''' </summary>
    Private TempImg As System.Drawing.Image
    ''' <summary>
    ''' At class level Dim declares a Private field, so DupProduct has the same access as its
    ''' neighbours despite the different keyword.
    ''' </summary>
    Dim DupProduct As String
    Private AutoRoundOff_Reqd As String
    Private threedigit_req_in_PI_rate As String
    Private ProductCodeRequired As String
    Private Cursorfocusdirecttoinvoice As String
    ''' <summary>
    ''' StateDS stays Nothing until a DataSet is assigned, so reading its Tables before then throws
    ''' a NullReferenceException.
    ''' </summary>
    Private StateDS As DataSet
    Private DefaultNewmode As String
    Private Item_Code_Not_Required As String
    Private OtherDescRequiredForPrint As String
    Private Prd_First_Row_Focus As String
    Private PONo_Manual_Required As String
    Private PO_Load_Previous_year As String

    'Column Constants for SpdPurchase
    Private Const COLSel As Integer = 1
    ''' <summary>
    ''' Grid column positions run 1 to 24 without gaps, and the code addresses cells by these
    ''' numbers. Inserting or removing a column means renumbering every constant after it.
    ''' </summary>
    Private Const COLCategory As Integer = 2
    Private Const COLItemCode As Integer = 3
    Private Const COLProduct As Integer = 4
    Private Const COLBrand As Integer = 5
    Private Const COLHSNCode As Integer = 6
    Private Const COLOtherDesc As Integer = 7
    Private Const COLUnit As Integer = 8
    ''' <summary>
    ''' Quantity at 9 and Rate at 10 are adjacent, and COLRateInAED follows at 11.
    ''' </summary>
    Private Const COLQuantity As Integer = 9
    Private Const COLRate As Integer = 10
    Private Const COLRateInAED As Integer = 11
    Private Const COLCSTPer As Integer = 12
    ''' <summary>
    ''' Discount percent at 13 and discount amount at 14 are adjacent, so the column one step right
    ''' of COLDiscountPer is COLDiscAmt.
    ''' </summary>
    Private Const COLDiscountPer As Integer = 13
    Private Const COLDiscAmt As Integer = 14
    ''' <summary>
    ''' Excise is split: its ledger is at 15, COLGSTPer comes in between at 16, and the excise
    ''' percent is at 17. The excise pair is therefore not adjacent the way the three GST pairs
    ''' below are.
    ''' </summary>
    Private Const COLExciseLedger As Integer = 15
    Private Const COLGSTPer As Integer = 16
    Private Const COLExcisePer As Integer = 17
    ''' <summary>
    ''' CGST, SGST and IGST each have a ledger column at an even number and the matching percent at
    ''' the next odd number: 18 and 19, 20 and 21, 22 and 23. For each of them the percent column is
    ''' the ledger column plus 1, and each pair starts 2 after the previous one.
    ''' </summary>
    Private Const COLCGSTLedger As Integer = 18
    Private Const COLCGSTPer As Integer = 19
    Private Const COLSGSTLedger As Integer = 20
    Private Const COLSGSTPer As Integer = 21
    Private Const COLIGSTLedger As Integer = 22
    Private Const COLIGSTPer As Integer = 23
    ''' <summary>
    ''' Amount is the highest position in this grid, so a new column added after it starts at 25.
    ''' </summary>
    Private Const COLAmount As Integer = 24
    'Column Constants for spdpurchaseinvoice
    Private Const COLPInvNo As Integer = 1
    ''' <summary>
    ''' These positions restart at 1 because they index a separate grid. They share values with the
    ''' constants above, such as COLPInvDate and COLCategory both being 2, so using a constant on
    ''' the wrong grid raises no error and reads the wrong cell.
    ''' </summary>
    Private Const COLPInvDate As Integer = 2
    ''' <summary>
    ''' This grid uses positions 1 to 6 only. COLPRate is 6 here, while the rate in the first grid
    ''' is COLRate at 10, so the two cannot be swapped.
    ''' </summary>
    Private Const COLPSupplier As Integer = 3
    Private Const ColPIUOM As Integer = 4
    Private Const COLPQty As Integer = 5
    Private Const COLPRate As Integer = 6
    'Column Constants for spdDeliveryStock
    Private Const COLWareHouse As Integer = 1
    ''' <summary>
    ''' This third grid also numbers its columns from 1 and shares values with the other two sets.
    ''' </summary>
    Private Const COLPriStock As Integer = 2
    ''' <summary>
    ''' This grid has three columns, numbered 1 to 3, with COLStock last. A loop over its columns
    ''' ends at 3, while one over the first grid ends at COLAmount, 24.
    ''' </summary>
    Private Const COLStock As Integer = 3

    ''' <summary>
    ''' CheckType starts as Nothing like the other String fields. Being Private, it can be changed
    ''' only by code inside FormPurchaseOrder, including any other Partial part of the class.
    ''' </summary>
    Private CheckType As String
End Class
End Namespace
