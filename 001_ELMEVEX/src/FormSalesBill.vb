' Declares part of a sales bill form: the designer-created controls it holds, the form-level
' fields that carry state between its handlers, and the integer constants that name column
' positions in several grids. The imports bring in ADO and OLE DB data access, SQL Server client,
' Crystal Reports, JSON, threading and barcode libraries for the rest of the class. The column
' constants are grouped by grid, and each group restarts its numbering. Any code that reads a grid
' cell should use the constant group that belongs to that grid.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports AxFPUSpreadADO
Imports Newtonsoft.Json
Imports System.Threading
Imports System.ComponentModel
Imports BusinessRefinery.Barcode
Imports BusinessRefinery.Barcode.Win
Imports BarcodeLib.Barcode.WinForms
Imports System.Data.SqlClient

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Label71 through Label110 and the controls below are Friend WithEvents fields. Friend lets
    ''' other code in the same assembly reach them, and WithEvents lets Handles clauses bind to
    ''' their events.
    ''' </summary>
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the list from which a print format is chosen. Its selection is the form's own state
    ''' and is separate from the FormatPrint and NewFormatPrint fields.
    ''' </summary>
    Friend WithEvents CmbPrintFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents DataGridPreviousrate As System.Windows.Forms.DataGridView
    Friend WithEvents PanelForCreditAccess As System.Windows.Forms.Panel
    Friend WithEvents ButtonCreditAccess As System.Windows.Forms.Button
    Friend WithEvents TextBoxUserPsw As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents PanelSaveUserPassword As System.Windows.Forms.Panel
    Friend WithEvents ButtonPanelSaveUserPassword As System.Windows.Forms.Button
    Friend WithEvents TextBoxSaveUserPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents LabSubType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSubType As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents CmbState2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAllDC As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A plain Dim at class level is Private in Visual Basic, so these fields are visible only
    ''' inside this class and its other partial parts.
    ''' </summary>
    Dim Optype As String
    Dim InitialDir As String
    ''' <summary>
    ''' Each name on this line carries its own As clause. Three are Image references that start as
    ''' Nothing, one is a Boolean that starts False, and DirectPrint is a String.
    ''' </summary>
    Dim TempImg As System.Drawing.Image, TempBankImg As System.Drawing.Image, TempBanImg As System.Drawing.Image, BoolCaption As Boolean, DirectPrint As String
    Dim imageSeal As String, Signature As String
    ''' <summary>
    ''' The Public modifier applies to both names on this line. BillNotag and UpdatedInTally are the
    ''' only fields here that code outside the form can read or set.
    ''' </summary>
    Public BillNotag As Integer, UpdatedInTally As String
    Dim Invoice_Signature_Required As String
    Dim LeftHeader As String, CenterHeader As String, RightHeader As String
    Private InvoiceType As String
    Private DueDate As String, ExceedDays As Integer
    ''' <summary>
    ''' The Private modifier covers all three declarations. Until they are assigned, NoOfCopies and
    ''' INV_TYPE start at 0 and WithInv starts as Nothing.
    ''' </summary>
    Private NoOfCopies As Integer, INV_TYPE As Integer, WithInv As String
    Private NewFormatPrint As String
    Dim Allow_PR_Val As String
    Dim Direct_prnt As String
    Dim DCPendingForPIRequired As String
    Dim GenerateDCDirectFromInvoice As String
    Dim OtherDescRequiredForPrint As String
    Dim QuotationQtyNeeded As String
    Dim Cursorfocusdirecttoinvoice As String
    Dim BranchAddressRequiredforPrint As String
    Dim uomhelpreq As String, categorybrandreq As String, ProductCodeRequired As String, Dateandtimereq_Print As String
    Dim SalesBillBasedStockUpdate As String
    Dim ewaybillmandatory As String
    Dim PastDate As String
    Dim Branch_add As String
    Dim WithODC As String
    Dim InvNoManual As String
    Dim SalesReq As String
    Dim Talt As Integer
    Dim TShift As Integer
    ''' <summary>
    ''' These DataTable fields are Nothing until they are assigned. Any code that reads rows from
    ''' them must run after that assignment, or it meets a null reference.
    ''' </summary>
    Dim serialdt As DataTable
    Dim serialdeletedt As DataTable
    Dim StockDt As DataTable
    ''' <summary>
    ''' These Double fields start at 0. A sum built from them before they are set therefore
    ''' contributes nothing rather than failing.
    ''' </summary>
    Dim Valone As Double
    Dim Valtwo As Double
    Dim ValThree As Double
    Dim ValFive As Double
    Dim ValFour As Double
    Dim ValAdv As Double
    Dim Valcal As Double
    Dim GstValue As Double
    Dim IGSTvalue As Double
    ''' <summary>
    ''' A Date field defaults to DateTime.MinValue, so currentDate holds 1 January of year 1 until
    ''' it is set.
    ''' </summary>
    Dim currentDate As Date
    ''' <summary>
    ''' Names in Visual Basic are case-insensitive. An unqualified Month inside this class resolves
    ''' to this Integer field, so the date function has to be written as DateAndTime.Month.
    ''' </summary>
    Dim month As Integer
    Dim DateCal As String
    Dim ExpiryDate As String
    Dim AvailLimit As Double
    Dim CreditLimit As Double
    Dim GetFromQuatation As String
    Dim Allow_SB_Credidlimit As String
    Dim GetDisFromCC As String
    Dim GetRateFromCC As String
    Dim allow_SB_Out As String
    Dim ProcessReqd As String
    Dim AddressReq As String
    Dim BundleOffer_Reqd As String

    Dim FileContent As String
    Dim SplUser As String, VatSepReq As String
    Dim VatLedAuto As String
    Dim AltMsg As Boolean
    Dim ReceiptPayment As Boolean
    Dim FormatPrint As String, complogo As String
    Dim Si_rate As String
    Dim Voc_Id As Long
    Dim DupProduct As String
    Dim RoundOffId As String
    Dim Sales_Disc_Id As Long
    Dim SalesAccLedgerId As Long
    Dim SBType As String

#Region "Variable Decleration for Edit Mode"
    Dim StateDS As DataSet 'Data set for State
    ''' <summary>
    ''' BillNo and LastBillno are Integer, so they can hold bill numbers up to 2,147,483,647.
    ''' </summary>
    Dim BillNo As Integer
    Dim LastBillno As Integer
    Dim AutoRoundOff_Reqd As String
    Dim Prefix As String
    Dim BannerImg As String
    Dim Rateformat As String
    Dim ReverseChargeApplicable As String
    Dim salesBillDate As String
    Dim Cnt As Long
    Dim ReceivedAmt As Double
    Dim ThreedigitsReqinSales As String
    Dim Contact_Not_Req_SI As String 'Send for License
    Dim Stock_Applicable As String
    Dim Contact_Not_Req_DC As String 'Send for License
    Dim BankQrReq As String
    Dim DefaultNewmode As String 'Send for License

#End Region
#Region "Dimension "
    Dim InvoiceNo As String

#End Region
    ''' <summary>
    ''' CurrentRow starts at 0, the same index that ROW_HEADER_1 names, until code sets it to
    ''' another row.
    ''' </summary>
    Dim CurrentRow As Integer
    Dim RepeatProduct As Boolean

#Region "Common Grid Column Declaration"
    'Constant Grid Columns
    Dim Item_Code_Not_Required As String
    ''' <summary>
    ''' These String fields hold per-form options and numbering choices. Their values come from code
    ''' outside this declaration block.
    ''' </summary>
    Dim Prd_First_Row_Focus As String
    Dim MrpFromProduct As String
    Dim Unfreeze_Header As String
    Dim PI_No_Required As String
    Dim SI_Load_Previous_year As String
    Dim SINo_Manual_Required As String
    Dim PrefixRequired As String
    Dim AllowSalesQtyAgainstDC As String
    Dim PrintCustomerDtlForMultiRecords As String
    ''' <summary>
    ''' The SO-suffixed fields and the DC-suffixed fields below form two parallel sets of the same
    ''' shape. Each set has a branch string, a first-branch string, a first-row id, a Boolean and a
    ''' comma-related Boolean. Change both sets together when one changes.
    ''' </summary>
    Dim branchArraySO As String
    Dim FstbranchSO As String
    Dim FstRowOrderId As String
    Dim B1 As Boolean
    Dim AvoidCamma As Boolean
    Dim branchArrayDC As String
    Dim FstbranchDC As String
    Dim FstRowDCId As String
    Dim B2 As Boolean
    Dim AvoidCammaDC As Boolean
    ''' <summary>
    ''' Index 0 is kept for the header row, so data columns in the main grid start at COLSno = 1 and
    ''' run consecutively to 46. Inserting a column means renumbering every constant after it. For
    ''' example, adding one at 12 would shift COLSec_Unit from 13 to 14.
    ''' </summary>
    Private Const ROW_HEADER_1 As Integer = 0 'ROW HEADER1  
    Private Const COLSno As Integer = 1
    Private Const COLPINo As Integer = 2
    Private Const COLOrderNo As Integer = 3
    Private Const COLCustDCNo As Integer = 4
    Private Const COLCategory As Integer = 5
    Private Const COLItemCode As Integer = 6
    Private Const COLDesc As Integer = 7
    Private Const COLBrand As Integer = 8
    Private Const COLHSNCode As Integer = 9
    Private Const COLOtherDesc As Integer = 10

    'pricing Columns
    Private Const COLAct_Unit As Integer = 11
    ''' <summary>
    ''' Actual, primary and secondary triples repeat for unit (11–13), quantity (21–23) and rate
    ''' (25–27), so a cell's unit basis follows from its offset within the triple.
    ''' </summary>
    Private Const COLPri_Unit As Integer = 12
    Private Const COLSec_Unit As Integer = 13

    Private Const COLMRP As Integer = 14
    Private Const COLAct_PurchaseRate As Integer = 15
    Private Const COLPurRate As Integer = 16
    Private Const COLSec_PurchaseRate As Integer = 17
    ''' <summary>
    ''' The ordered, already-billed and balance quantities sit at 18, 19 and 20, directly before the
    ''' quantity triple they relate to.
    ''' </summary>
    Private Const COLOrderedQty As Integer = 18
    Private Const COLAlreadyBilledQty As Integer = 19
    Private Const COLBalQty As Integer = 20
    Private Const COLAct_Qty As Integer = 21
    Private Const COLPri_Qty As Integer = 22
    Private Const COLSec_Qty As Integer = 23
    Private Const COLNetrate As Integer = 24

    Private Const COLAct_Rate As Integer = 25
    Private Const COLPri_Rate As Integer = 26
    Private Const COLSec_Rate As Integer = 27
    Private Const COLRateinAED As Integer = 28
    Private Const COLProcessRate As Integer = 29
    Private Const COLProcessRateinAED As Integer = 30
    ''' <summary>
    ''' The tax columns span 31 to 42. CGST, SGST and IGST each take a description column followed
    ''' by a percent column: 37/38, 39/40 and 41/42.
    ''' </summary>
    Private Const COLCSTPer As Integer = 31
    Private Const COLDiscountPer As Integer = 32
    Private Const COLDiscAmt As Integer = 33
    Private Const COLExciseLedger As Integer = 34
    Private Const COLGSTPer As Integer = 35
    Private Const COLExcisePer As Integer = 36
    Private Const COLCGSTDesc As Integer = 37
    Private Const COLCGSTPer As Integer = 38
    Private Const COLSGSTDesc As Integer = 39
    Private Const COLSGSTPer As Integer = 40
    Private Const COLIGSTDesc As Integer = 41
    Private Const COLIGSTPer As Integer = 42
    'unused columns
    Private Const COLAmount As Integer = 43
    ''' <summary>
    ''' COLVouRef at 44 keeps its slot so that the numbering of COLSerial and ColProductSalesRate
    ''' stays fixed.
    ''' </summary>
    Private Const COLVouRef As Integer = 44
    'Other Columns To write in DB
    Private Const COLSerial As Integer = 45
    ''' <summary>
    ''' At 46, ColProductSalesRate is the highest main-grid index, so that grid needs at least 47
    ''' columns counting the header column.
    ''' </summary>
    Private Const ColProductSalesRate As Integer = 46
    'serial split            
    Private Const ColSel_S As Integer = 1
    ''' <summary>
    ''' The serial split constants index their own grid. They reuse numbers from the main grid:
    ''' ColSel_S and COLSno are both 1. A constant from one set used on the other grid reaches a
    ''' different column.
    ''' </summary>
    Private Const ColSLNo_S As Integer = 2
    ''' <summary>
    ''' The serial split columns run from 1 to 4: select, serial number, serial date and expiry
    ''' date.
    ''' </summary>
    Private Const ColSLDt_S As Integer = 3
    Private Const ColExpDt_S As Integer = 4
    'Stock Split
    Private Const COLWareHouse As Integer = 1
    Private Const COLPriStock As Integer = 2
    Private Const COLStock As Integer = 3
    'previous purchase
    'PI no, PI dt, Box, pcs, rack, sec  rate, 
    Private Const COLPInvNo As Integer = 1
    Private Const COLPInvDate As Integer = 2
    Private Const COLPSupplier As Integer = 3
    Private Const ColPIUOM As Integer = 4
    Private Const COLPQty As Integer = 5
    Private Const COLPMrp As Integer = 6
    Private Const COLPDisc As Integer = 7
    Private Const COLPRate As Integer = 8
    Private Const COLPFreightCharge As Integer = 9

    'Order Selection
    Private Const COLOSel As Integer = 1
    ''' <summary>
    ''' Order selection and tax selection share the same first three positions: select at 1, ledger
    ''' at 2 and amount at 3.
    ''' </summary>
    Private Const COLLedger As Integer = 2
    Private Const COLOAmount As Integer = 3

    'Tax Selection
    Private Const COLTSel As Integer = 1
    Private Const COLTLedger As Integer = 2
    Private Const COLTAmount As Integer = 3
    ''' <summary>
    ''' Only the tax selection grid goes past 3, adding the tax type at 4 and the tax percent at 5.
    ''' </summary>
    Private Const COLTTaxType As Integer = 4
    Private Const COLTTaxPer As Integer = 5
#End Region
#Region "Month List"
    Dim CheckType As String
    ''' <summary>
    ''' CreditPass starts False and stays False until code in the class sets it.
    ''' </summary>
    Dim CreditPass As Boolean
    ''' <summary>
    ''' EX is a private Boolean that defaults to False.
    ''' </summary>
    Private EX As Boolean


#End Region
    Dim getId As String
    ''' <summary>
    ''' The worksheet reference is Nothing until it is assigned, so any call through ws has to come
    ''' after that assignment.
    ''' </summary>
    Private ws As Excel.Worksheet

End Class
End Namespace
