' Declares, inside a partial declaration of clsGblSearch, a long set of public structures. Each
' one is a fixed bundle of fields for one record: IDs, numbers, dates, names and text flags, and
' in most of them a Ret Boolean. The types carry no methods, so filling, checking and reading them
' happens wherever they are used. The structures whose names end in Multi replace scalars with
' arrays, one per field, and the elements at the same index across those arrays make up one
' record. Because structures are value types, assigning one or passing it ByVal copies its fields,
' but array fields in the copy still refer to the same arrays. Under Option Strict Off, assigning
' differently typed values to these fields compiles with implicit conversions that can fail only
' at run time.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' RetVal and RetValID are parallel arrays, so element i of one pairs with element i of the
    ''' other. VB does not allow structure array members to be declared with a size, so both start
    ''' as Nothing. Each must be ReDim'd before any element is read or written, or the access throws
    ''' NullReferenceException.
    ''' </summary>
    Public Structure GeneralDistinctHlpMulti
        ''' <summary>
        ''' In every structure here, a Boolean field starts as False in a freshly declared instance,
        ''' so a caller that tests Ret sees False until something assigns True.
        ''' </summary>
        Dim Ret As Boolean
        Dim RetVal() As String
        Dim RetValID() As Long
    End Structure
    ''' <summary>
    ''' This structure has no Ret field, so a caller cannot tell a filled instance from an empty one
    ''' by a flag. YarnReq starts False, and the three String codes start as Nothing, so calling an
    ''' instance method such as Trim on an unassigned one throws NullReferenceException.
    ''' </summary>
    Public Structure GeneralStruc
        Dim YarnReq As Boolean
        Dim TrimCode As String
        Dim FabCode As String
        Dim YarnCode As String
    End Structure
    ''' <summary>
    ''' An unassigned Date field holds Date.MinValue (1 January 0001). That is below the SQL Server
    ''' datetime lower bound of 1 January 1753, so sending an unset date here as a datetime
    ''' SqlParameter fails.
    ''' </summary>
    Public Structure GrNoType
        Dim Ret As Boolean
        ''' <summary>
        ''' The Id and the No are separate Long fields, so a record can carry both the key and the
        ''' displayed number without one being derived from the other.
        ''' </summary>
        Dim FinFabric_Gr_Id As Long
        Dim FinFabric_Gr_No As Long
        Dim FinFabric_Gr_Date As Date
        Dim FinFabric_Dc_No As String
        Dim FinFabric_Dc_Date As Date
        Dim FinFabric_Pono As String
        Dim FinFabric_PoDate As Date
        Dim AccName As String

    End Structure
    ''' <summary>
    ''' CompanyId is Integer while the other ids are Long. Under Option Strict Off, assigning a Long
    ''' of 2147483648 or more compiles but throws OverflowException at run time.
    ''' </summary>
    Public Structure GreyFabricAllocation_Type
        Dim Ret As Boolean
        Dim GreyFabric_Allocation_Id As Long
        Dim GreyFabric_Allocation_No As Long
        Dim GreyFabric_Allocation_Date As Date
        Dim DP_WorkOrder_Id As Long
        Dim DP_WorkOrder_No As Long
        Dim DP_WorkOrder_Date As Date
        Dim RefNo As String
        Dim CompanyId As Integer
        Dim Company As String

    End Structure
    ''' <summary>
    ''' This structure carries three Date fields, each defaulting to Date.MinValue, alongside String
    ''' document numbers. AccId is Integer while the document ids are Long.
    ''' </summary>
    Public Structure GreyFabricReturnReceipt_Type
        Dim Ret As Boolean
        Dim Fabric_ReturnReceipt_Id As Long
        Dim Fabric_ReturnReceipt_No As Long
        Dim Fabric_ReturnReceipt_Date As Date
        Dim Fabric_ReturnReceipt_Dc_No As String
        Dim Fabric_ReturnReceipt_Dc_Date As Date
        Dim Gate_Pass_No As String
        Dim AccId As Integer
        Dim AccName As String
        Dim DP_WorkOrder_No As Long
        Dim DP_WorkOrder_Date As Date
        Dim DP_WorkOrder_DelDate As Date
        Dim RefNo As String
    End Structure
    ''' <summary>
    ''' IpoNo and BuyerId are Integer, while the work-order and supplier ids are Long. A value
    ''' copied between these fields and Long fields elsewhere is narrowed implicitly.
    ''' </summary>
    Public Structure GreyFabric_TYPE
        Dim Ret As Boolean
        Dim GreyFabric_Issue_Id As Long
        Dim GreyFabric_IssueNo As Long
        Dim GreyFabric_Issue_Date As Date
        Dim KP_WorkOrder_Id As Long
        Dim KP_WorkOrder_No As Long
        Dim KP_WorkOrder_Date As Date
        Dim Supplier_Id As Long
        Dim AccName As String
        Dim JWPNo As String
        Dim IpoNo As Integer
        Dim StyleNo As String
        Dim BuyerId As Integer
        Dim Buyer As String
    End Structure
    ''' <summary>
    ''' Tax_Percentage is a String, so arithmetic on it relies on implicit conversion under Option
    ''' Strict Off. For example, "18" * 2 yields the Double 36, while text that is not numeric
    ''' throws InvalidCastException only when the expression runs.
    ''' </summary>
    Public Structure GstType
        Dim Tax_Id As Long
        Dim Tax_Percentage As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' This structure is a smaller record than IPONO below. Both hold the same kinds of ids as
    ''' Integer, and assigning one structure to the other type does not compile, so fields must be
    ''' copied one by one.
    ''' </summary>
    Public Structure IPO
        Dim Ret As Boolean
        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim BuyerID As Integer
        Dim Buyer As String
        Dim Style As String
        Dim Qty As Double
        Dim Garment As String
        Dim Company As String
        Dim CompanyId As Integer
    End Structure
    ''' <summary>
    ''' Most dates in this structure (OrderDt, IPODt, FLockDt, TLockDt, ShipDt) are Strings, so no
    ''' date check happens on assignment. Converting one with CDate parses it using the current
    ''' thread culture.
    ''' </summary>
    Public Structure IPONO
        Dim Ret As Boolean
        Dim Company As String
        Dim Buyer As String
        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Article As String
        Dim Garment As String
        Dim GarmentId As Integer
        Dim Season As String
        Dim SeasonID As Integer
        Dim CompanyID As Integer
        Dim BuyerID As Integer
        Dim country As String
        Dim CountryID As Integer
        Dim OrderDt As String
        ''' <summary>
        ''' WoQty, Qty and DocQty are three independent Doubles. Nothing in this structure keeps any
        ''' one of them in step with the others.
        ''' </summary>
        Dim WoQty As Double
        Dim FabSpec As String
        Dim TrimSpec As String
        Dim Qty As Double
        Dim GarmentType As String
        Dim IPODt As String
        Dim DocQty As Double
        Dim FLockDt As String
        Dim TLockDt As String
        Dim ShipDt As String
        Dim PropSpec As String
        Dim Curr As String
        Dim ExRate As Double
        ''' <summary>
        ''' CostNo is a Double here but an Integer in IPOsOnly. Copying 12.5 from here into that
        ''' field rounds to the nearest even integer, giving 12.
        ''' </summary>
        Dim CostNo As Double
        Dim ModelNo As String
        Dim JWPNo As String
        Dim OurRefNo As String
        ''' <summary>
        ''' Bhouse_OrderId has no counterpart array in IPONOMulti.
        ''' </summary>
        Dim Bhouse_OrderId As Integer
    End Structure
    ''' <summary>
    ''' Each array is resized on its own. A ReDim on Ipono does not resize Style or Buyer, so code
    ''' that fills this structure must ReDim every array to the same upper bound. Without Preserve,
    ''' ReDim also clears existing elements. For example, ReDim Preserve Ipono(4) on a three-element
    ''' array keeps indexes 0 to 2 and adds 3 and 4 as 0.
    ''' </summary>
    Public Structure IPONOMulti
        Dim Ret As Boolean
        Dim Company() As String
        Dim Buyer() As String
        Dim Ipono() As Integer
        Dim Orderid() As Integer
        Dim OrderNo() As String
        Dim Style() As String
        Dim Article() As String
        Dim Garment() As String
        Dim GarmentId() As Integer
        Dim Season() As String
        Dim SeasonID() As Integer
        Dim CompanyID() As Integer
        Dim BuyerID() As Integer
        Dim country() As String
        Dim CountryID() As Integer
        Dim OrderDt() As String
        Dim WoQty() As Double
        Dim FabSpec() As String
        Dim TrimSpec() As String
        Dim Qty() As Double
        Dim GarmentType() As String
        Dim IPODt() As String
        Dim DocQty() As Double
        Dim FLockDt() As String
        Dim TLockDt() As String
        Dim ShipDt() As String
        Dim PropSpec() As String
        Dim Curr() As String
        Dim ExRate() As Double
        Dim CostNo() As Double
        ''' <summary>
        ''' VB identifiers are case-insensitive, so Jwpno here and JWPNo in IPONO are the same name.
        ''' Code written against either spelling reads the matching field.
        ''' </summary>
        Dim Jwpno() As String
        Dim OurRefNo() As String
    End Structure
    ''' <summary>
    ''' This structure carries several distinct purchase-order id and number pairs as Integer
    ''' fields, plus supplier, company, buyer and merchandiser id-name pairs. Each pair is set
    ''' independently.
    ''' </summary>
    Public Structure IPONoType
        Dim Ret As Boolean
        Dim IpoNo As Integer
        Dim Style As String
        Dim VendorId As Integer
        Dim Supplier As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim TrimPoId As Integer
        Dim TrimPoNo As Integer
        Dim ItemDesc As String
        Dim FinFabricPoId As Integer
        Dim FinFabricPoNo As Integer
        Dim YarnPoId As Integer
        Dim YarnPoNo As Integer
        Dim MerchandId As Integer
        Dim Merchand As String
    End Structure
    ''' <summary>
    ''' IPODate is a typed Date here, while IPONO keeps IPODt as a String. Moving a value between
    ''' them requires a conversion that can fail on text that does not parse.
    ''' </summary>
    Public Structure IPOs
        Dim IPONO As Integer
        Dim IPODate As Date
        Dim OrderNo As String
        Dim OrderId As Integer
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' TotalQty is a Long, so a fractional quantity assigned from a Double is rounded to the
    ''' nearest even integer when the fraction is exactly .5. For example, 12.5 becomes 12 and 13.5
    ''' becomes 14.
    ''' </summary>
    Public Structure IPOsOnly
        Dim CompanyID As Integer
        Dim Company As String
        Dim IPONO As Integer
        Dim IPODate As Date
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim TotalQty As Long
        Dim StyleNo As String
        Dim Fabric As String
        Dim SeasonID As Integer
        Dim Season As String
        Dim GarmentID As Integer
        Dim Garment As String
        Dim OrderId As Integer
        Dim Ret As Boolean
        ''' <summary>
        ''' CostNo, CostSno, SampleNo and SamplesNo are separate Integers. Any relation between them
        ''' comes from whoever fills the structure.
        ''' </summary>
        Dim CostNo As Integer
        Dim CostSno As Integer
        Dim SampleNo As Integer
        Dim SamplesNo As Integer
        Dim JWPNo As String
        Dim OrderNos As String
        Dim OrderType As String
        Dim Department As String
        Dim DeptId As Integer
        Dim OurRefNo As String
    End Structure
    ''' <summary>
    ''' The field ret in lower case is the same identifier as Ret in the other structures, because
    ''' VB ignores case. Code written as x.Ret compiles against this type too.
    ''' </summary>
    Public Structure Instruction
        Dim ret As Boolean
        Dim Inst As String
    End Structure
    Public Structure IssueNoType
        Dim Ret As Boolean
        Dim FinFabric_Issue_Id As Long
        Dim FinFabric_IssueNo As Long
        Dim FinFabric_Issue_Date As Date
        Dim Wono As String
        Dim Receiver_Name As String
    End Structure
    ''' <summary>
    ''' Rate has its own unit pair (RateUOMId and RateUOMCode), separate from the quantity unit pair
    ''' (UOMID and UOMCode). A converted value needs both pairs.
    ''' </summary>
    Public Structure ItemCodeType
        Dim FabId As Integer
        Dim Fabric As String
        Dim TypeId As Integer
        Dim Contentid As Integer
        Dim Composition As String
        Dim ItemCode As String
        Dim GSM As Double
        Dim Rate As Double
        ''' <summary>
        ''' OpStock, Cons and Allow are Doubles with no relation computed here. Binary floating
        ''' point cannot represent values such as 0.1 exactly.
        ''' </summary>
        Dim OpStock As Double
        Dim RateUOMId As Integer
        Dim RateUOMCode As String
        Dim UOMID As Integer
        Dim UOMCode As String
        Dim Ret As Boolean
        Dim Cons As Double
        Dim Allow As Double
        Dim Position As String
        Dim source As String
        Dim Remarks As String
        Dim Currency As String
        Dim DIA As String
    End Structure
    ''' <summary>
    ''' TypeId and Type form an id and name pair that is filled together by whoever populates the
    ''' structure.
    ''' </summary>
    Public Structure ItemType
        Dim ah As String
        Dim TypeId As Integer
        Dim Type As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' IpoNo and OrderId are Strings here, though other structures hold them as Integer. A
    ''' comparison with a number under Option Strict Off converts the text, which throws
    ''' InvalidCastException on text that is not numeric.
    ''' </summary>
    Public Structure JobFabGrType
        Dim ret As Boolean
        Dim RecSno As Integer
        Dim RecNo As Integer
        Dim RecDt As String
        Dim DcDt As String
        Dim DcNo As String
        Dim Remarks As String
        Dim IpoNo As String
        Dim OrderNo As String
        Dim Buyer As String
        Dim BuyerId As Integer
        Dim OrderId As String
        Dim Company As String
        Dim CompanyId As Integer
        Dim RecType As String
        Dim GateNo As String
    End Structure
    ''' <summary>
    ''' Ipono and CompanyId are Long here, while IPO holds them as Integer. Copying from here to
    ''' there overflows above 2147483647.
    ''' </summary>
    Public Structure KPNO_TYPE
        Dim Ret As Boolean
        Dim KP_Id As Long
        Dim KP_No As Long
        Dim KP_Date As Date
        Dim Ipono As Long
        Dim CompanyId As Long
        Dim Company As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim StyleNo As String
        Dim JWPNo As String
        Dim Fabric As String
        Dim BuyerOrderNos As String
    End Structure
    ''' <summary>
    ''' invDt and entryDt are Strings, while CompanyId and BuyerId are Long. Date checks happen only
    ''' where the text is converted.
    ''' </summary>
    Public Structure KShipType
        Dim Ret As Boolean
        Dim ShipNo As Long
        Dim invDt As String
        Dim entryDt As String
        Dim InvNo As String
        Dim Remarks As String
        Dim company As String
        Dim CompanyId As Long
        Dim Buyer As String
        Dim BuyerId As Long
    End Structure
    ''' <summary>
    ''' The four quantity Doubles are stored independently. No relation such as available equals
    ''' total minus out is kept by the structure itself.
    ''' </summary>
    Public Structure KnittLot_Type
        Dim Ret As Boolean
        Dim Knit_Lot_Id As Long
        Dim Knit_Lot_No As String
        Dim Knit_Lot_Type As String
        Dim Knit_Lot_In_Qty As Double
        Dim Knit_Lot_Out_Qty As Double
        Dim Knit_Lot_Total_Qty As Double
        Dim Knit_Lot_Available_Qty As Double
        Dim COMPANY_ID As Long
        Dim COMPANY_NAME As String
    End Structure
    ''' <summary>
    ''' InvNO is text and InvId is a Long. A lookup by invoice must use the one the data source keys
    ''' on.
    ''' </summary>
    Public Structure LCType
        Dim Ret As Boolean
        Dim InvNO As String
        Dim InvId As Long
        Dim InvDt As String
        Dim LcNo As String
        Dim LcId As Long
        Dim LcDt As String
        Dim company As String
        Dim CompanyId As Long
        Dim Buyer As String
        Dim BuyerId As Long
        Dim Agent As String
        Dim AgentId As Long
        Dim Cons As String
        Dim ConsID As Long
    End Structure
    Public Structure MDCINType
        ''' <summary>
        ''' REt is the same identifier as Ret, since VB ignores case.
        ''' </summary>
        Dim REt As Boolean
        Dim DcInNo As Integer
        Dim DcInDt As String
        Dim DcoutNo As Integer
        Dim DcoutDt As String
        Dim Unit As String
        Dim UnitId As Integer
        Dim Remarks As String
        Dim UserId As Integer
        Dim User As String
    End Structure
    ''' <summary>
    ''' This structure carries from-unit and to-unit id-name pairs as separate fields, so a transfer
    ''' record holds both ends at once.
    ''' </summary>
    Public Structure MDCOUTTYPE
        Dim Ret As Boolean
        Dim DcOutNo As Integer
        Dim DcOutDt As String
        Dim FromUnit As String
        Dim FromID As Integer
        Dim ToUnit As String
        Dim ToId As Integer
        Dim CarriedBy As String
        Dim Transport As String
        Dim Remarks As String
    End Structure
    Public Structure MachType
        Dim Ret As Boolean
        Dim Type As String
        Dim TypeId As Integer
    End Structure
    ''' <summary>
    ''' memANo and memNo are two separate Integers, and MemDt is kept as text.
    ''' </summary>
    Public Structure MemoType
        Dim ret As Boolean
        Dim memANo As Integer
        Dim memNo As Integer
        Dim MemDt As String
        Dim FromId As Integer
        Dim FromUser As String
        Dim ToId As Integer
        Dim ToUser As String
        Dim FromSec As String
        Dim ToSec As String
        Dim Message As String
        Dim Reference As String
        Dim Detail As String
        Dim company As String
        Dim companyId As Integer
    End Structure
    Public Structure OrderProcessType
        Dim Ret As Boolean
        Dim OrderID As Integer
        Dim ProcessId As Integer
        Dim Process As String
        Dim ProcessType As String
    End Structure
    ''' <summary>
    ''' Recsno, RecNo and PONO are Long, while Tounit is Integer and PurNo is text. Each field
    ''' converts on its own when assigned from other types.
    ''' </summary>
    Public Structure OthGRType
        Dim Ret As Boolean
        Dim Recsno As Long
        Dim RecNo As Long
        Dim PONO As Long
        Dim Vendor As String
        Dim VendorId As Long
        Dim RecDt As String
        Dim DcNo As String
        Dim DcDt As String
        Dim PurNo As String
        Dim Remarks As String
        Dim Tounit As Integer
        Dim Company As String
    End Structure
    Public Structure OverAllType
        Dim Ret As Boolean
        Dim Style As String
        Dim VendorId As Integer
        Dim Supplier As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim GarmentId As Integer
        Dim Garment As String
        Dim MerchandId As Integer
        Dim Merchand As String
        Dim Season As String
        Dim Fabric As String
    End Structure
    Public Structure PPMType
        Dim Ret As Boolean
        Dim PPId As Integer
        Dim PPDesc As String
        Dim Type As String
    End Structure
    ''' <summary>
    ''' Check is a String alongside the Ret flag. This structure has no other field.
    ''' </summary>
    Public Structure PWD
        Dim Check As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Every id here is Integer, paired with its name String. A Long id copied in overflows above
    ''' 2147483647.
    ''' </summary>
    Public Structure PatType
        Dim PatNo As Integer
        Dim PatDt As String
        Dim Company As String
        Dim CompanyID As Integer
        Dim Buyer As String
        Dim BuyerID As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Garment As String
        Dim GarmentId As Integer
        Dim Country As String
        Dim CountryId As Integer
        Dim Ret As Boolean
    End Structure
    Public Structure PosType
        Dim Ret As Boolean
        Dim Position As String
    End Structure
    ''' <summary>
    ''' Position_Id is Long here, while PosType carries only the position text. The two types cannot
    ''' be assigned to each other.
    ''' </summary>
    Public Structure Position_Type
        Dim Ret As Boolean
        Dim Position_Id As Long
        Dim Position_Description As String
    End Structure
    ''' <summary>
    ''' PIamt, BillAmt and amtdiff are independent Doubles. Nothing here keeps amtdiff equal to the
    ''' difference of the other two, so code that changes one amount must update amtdiff itself.
    ''' </summary>
    Public Structure ProcBillType
        Dim ret As Boolean
        Dim sBillNo As Long
        Dim BillNo As Long
        Dim BillDt As String
        Dim PINO As String
        Dim PIDt As String
        Dim PIamt As Double
        Dim PaymentTerms As String
        Dim BillAmt As Double
        Dim amtdiff As Double
        Dim EnteredBy As String
        Dim userId As Long
        Dim checkedBy As String
        Dim vendor As String
        Dim VendorId As Long
        Dim Company As String
        Dim companyID As Long
        Dim PassedBy As String
        Dim remarks As String
        Dim Type As String
        Dim Process As String
        Dim ProcessId As Long
        Dim Unit As String
        Dim UnitId As Long
        Dim Unittype As String
    End Structure
    ''' <summary>
    ''' RefNo is a Long, so a text reference assigned under Option Strict Off loses leading zeros
    ''' ("0045" becomes 45). A value with letters throws InvalidCastException.
    ''' </summary>
    Public Structure ProcPoType
        Dim Ret As Boolean
        Dim PurNo As Long
        Dim PoNo As Long
        Dim PoDt As String
        Dim DelDt As String
        Dim vendor As String
        Dim vendorId As Long
        Dim Remarks As String
        Dim Company As String
        Dim CompanyId As Long
        Dim Process As String
        Dim ProcessId As Long
        Dim RefNo As Long
        Dim Deliverto As String
        Dim Amount As Double
        Dim ProcessDesc As String
        Dim Approved As String
    End Structure
    ''' <summary>
    ''' POAllow, RecAllow and IssueAllow are Decimals, which store base-10 values exactly. For
    ''' example, 2.5 stays 2.5 with no binary rounding, unlike the Double allowances elsewhere.
    ''' </summary>
    Public Structure ProcessMstType
        Dim ProcessId As Integer
        Dim Process As String
        Dim ShCode As String
        Dim Type As String
        Dim JobWork As String
        Dim POAllow As Decimal
        Dim RecAllow As Decimal
        Dim IssueAllow As Decimal
        Dim SpecName As String
        Dim POName As String
        Dim RecName As String
        Dim RetName As String
        Dim QcName As String
        Dim IssName As String
        Dim PoApp As String
        Dim GarmentType As String
        Dim Ret As Boolean
    End Structure
    Public Structure ProcessType
        Dim Process As String
        Dim ProcessID As Integer
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' ProdProcessTypeMulti below mirrors these three fields as arrays.
    ''' </summary>
    Public Structure ProdProcessType
        Dim Ret As Boolean
        Dim ProdProcessId As Integer
        Dim ProdName As String
        Dim ProdPurchase As String
    End Structure
    ''' <summary>
    ''' The three arrays are parallel and start as Nothing. ProdProcessId(i), ProdName(i) and
    ''' ProdPurchase(i) describe one entry once all three are ReDim'd to the same bound.
    ''' </summary>
    Public Structure ProdProcessTypeMulti
        Dim Ret As Boolean
        Dim ProdProcessId() As Integer
        Dim ProdName() As String
        Dim ProdPurchase() As String
    End Structure
    ''' <summary>
    ''' This structure holds three Long id and number pairs plus a supplier. The two dates default
    ''' to Date.MinValue until set.
    ''' </summary>
    Public Structure QCNO_TYPE
        Dim Ret As Boolean
        Dim KP_QC_Id As Long
        Dim KP_QC_No As Long
        Dim KP_QC_Date As Date
        Dim KP_Receipt_Id As Long
        Dim KP_Receipt_No As Long
        Dim KP_WorkOrder_Id As Long
        Dim KP_WorkOrder_No As Long
        Dim KP_Receipt_Dc_No As String
        Dim KP_Receipt_Dc_Date As Date
        Dim Supplier_Id As Long
        Dim AccName As String
    End Structure
    ''' <summary>
    ''' This structure pairs a QC id and number with the receipt id, number, DC number and dates it
    ''' refers to.
    ''' </summary>
    Public Structure QCPassType
        Dim Ret As Boolean
        Dim FinFabric_QC_Id As Long
        Dim FinFabric_QC_No As Long
        Dim FinFabric_Gr_Id As Long
        Dim FinFabric_Gr_No As Long
        Dim FinFabric_Gr_Date As Date
        Dim FinFabric_Dc_No As String
        Dim FinFabric_Dc_Date As Date
    End Structure
    ''' <summary>
    ''' This structure has the same shape as GreyFabric_TYPE, with reprocess and work-order fields
    ''' in place of issue fields. The two types are still distinct and cannot be assigned to each
    ''' other.
    ''' </summary>
    Public Structure ReProc_TYPE
        Dim Ret As Boolean
        Dim DP_ReProcess_Id As Long
        Dim DP_ReProcess_No As Long
        Dim DP_ReProcess_Date As Date
        Dim DP_WorkOrder_Id As Long
        Dim DP_WorkOrder_No As Long
        Dim DP_WorkOrder_Date As Date
        Dim Supplier_Id As Long
        Dim AccName As String
        Dim JWPNo As String
        Dim IpoNo As Integer
        Dim StyleNo As String
        Dim BuyerId As Integer
        Dim Buyer As String
    End Structure
    ''' <summary>
    ''' Ret is a String here, unlike the Boolean Ret elsewhere. A caller that writes If x.Ret Then
    ''' relies on implicit conversion: "True" and "False" convert, and other text throws
    ''' InvalidCastException at run time.
    ''' </summary>
    Public Structure RefType
        Dim Ref As String
        Dim Ret As String
    End Structure
    ''' <summary>
    ''' STypeId is Long while SampNo is Integer.
    ''' </summary>
    Public Structure SType
        Dim Ret As Boolean
        Dim SampleType As String
        Dim STypeId As Long
        Dim SampNo As Integer
    End Structure
    ''' <summary>
    ''' ProgNo, SampsNo, SampNo and JobNo are Long numbers, and their dates are kept as text.
    ''' </summary>
    Public Structure SampSizeType
        Dim Ret As Boolean
        Dim ProgNo As Long
        Dim EntryDt As String
        Dim SampsNo As Long
        Dim SampNo As Long
        Dim SampDt As String
        Dim JobNo As Long
        Dim jobDt As String
        Dim Buyer As String
        Dim BuyerId As Long
        Dim OrderNo As String
        Dim Style As String
    End Structure
    ''' <summary>
    ''' SampTye is a field name distinct from SampleType. Code must use it exactly as declared.
    ''' </summary>
    Public Structure SampleType
        Dim SampSNo As Integer
        Dim SampNo As Integer
        Dim SampDt As String
        Dim Company As String
        Dim CompanyID As Integer
        Dim Buyer As String
        Dim BuyerID As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Garment As String
        Dim GarmentId As Integer
        Dim Country As String
        Dim CountryId As Integer
        Dim ArtNo As String
        Dim JobNo As Long
        Dim jobDt As String
        Dim Ret As Boolean
        Dim SampTye As String
    End Structure
    ''' <summary>
    ''' This structure is an id and name pair with a Ret flag.
    ''' </summary>
    Public Structure SeasonType
        Dim Season As String
        Dim SeasonId As Integer
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Several quantity fields here are independent Doubles, and nothing keeps BalQty equal to
    ''' OrdQTy minus AlShipQty. CancelQty is a Long, so a fractional 12.5 assigned to it becomes 12.
    ''' </summary>
    Public Structure ShipIpoNoType
        Dim Ret As Boolean
        Dim OrderNo As String
        Dim IpoNo As Long
        Dim OrderId As Long
        Dim Style As String
        Dim Country As String
        Dim countryId As Long
        Dim colorId As Long
        Dim color As String
        Dim Dest As String
        Dim Mode As String
        Dim curr As String
        Dim OrdQTy As Double
        Dim AlShipQty As Double
        Dim BalQty As Double
        Dim ShipQty As Double
        Dim Unit As String
        ''' <summary>
        ''' Amount is stored on its own and is not derived from Rate times ShipQty by this type.
        ''' </summary>
        Dim Rate As Double
        Dim Amount As Double
        Dim Shiptype As String
        Dim Remarks As String
        Dim slno As Long
        Dim ID As Long
        Dim CancelQty As Long
        Dim OrderDate As String
        Dim ShipDate As String
    End Structure
    ''' <summary>
    ''' SizeType keeps an Integer id plus an ordering number, SizeSlno. Size_Type below keeps a Long
    ''' id and a code, so the two cannot be used in place of each other.
    ''' </summary>
    Public Structure SizeType
        Dim SizeId As Integer
        Dim Sizes As String
        Dim SizeSlno As Integer
        Dim Ret As Boolean
    End Structure
    Public Structure Size_Type
        Dim SizeId As Long
        Dim SizeCode As String
        Dim Ret As Boolean
    End Structure
    Public Structure StyleType
        Dim ret As Boolean
        Dim style As String
    End Structure
    Public Structure StylishType
        Dim StylishDesc As String
        Dim StylishId As Integer
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' ConfimCost, AvgCost and SuppCost are separate Doubles. ConfimBy is an Integer user id stored
    ''' next to UserName, and the two are not linked by the type.
    ''' </summary>
    Public Structure SupplierCostNo
        Dim Ret As Boolean
        Dim SuppCostNo As Integer
        Dim CostDt As String
        Dim Style As String
        Dim Ipono As Integer
        Dim Orderno As String
        Dim DelDt As String
        Dim OrderId As Integer
        Dim ConfimCost As Double
        Dim ConfimBy As Integer
        Dim UserName As String
        Dim ConfirmDt As String
        Dim AvgCost As Double
        Dim SuppCost As Double
        Dim Gender As String
        Dim Unit As String
        Dim SupplierId As Integer
        Dim AccName As String
        Dim Company As String
        Dim CompanyId As Integer
        Dim Garment As String
        Dim Qty As Integer
        Dim BuyerId As Integer
        Dim Buyer As String
    End Structure
    ''' <summary>
    ''' These are parallel arrays, like IPONOMulti, but with OrderQty as a Double array. Every array
    ''' must be ReDim'd to the same bound before element i can be read across them.
    ''' </summary>
    Public Structure TAIPONOMulti
        Dim Ret As Boolean
        Dim Buyer() As String
        Dim OrderQty() As Double
        Dim Ipono() As Integer
        Dim Style() As String
        Dim ShipDt() As String
        Dim BuyerID() As Integer
        Dim JwpNo() As String
        Dim OurRefNo() As String
    End Structure
    ''' <summary>
    ''' JsonReq and JsonRes are plain Strings, so the structure holds the request and response text
    ''' without parsing it. status_code is a Long number.
    ''' </summary>
    Public Structure TBSEInvoice_Log_INVNo_helpType
        Dim INVID As Long
        Dim INVNO As Long
        Dim INVDATE As String
        Dim TR_Type As String
        Dim VTYPE As String
        Dim ReqId As Long
        Dim Company_id As Long
        Dim RequestDate As String
        Dim RequestUrl As String
        Dim JsonReq As String
        Dim JsonRes As String
        Dim EType As String
        Dim ErrorMessage As String
        Dim SuccessMessage As String
        Dim status_code As Long
        Dim RequestBy As String
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Updatedintally is a text flag rather than a Boolean, so its meaning depends on the values
    ''' its users compare against.
    ''' </summary>
    Public Structure ELMEVEXTallyBillHeaderType
        Dim Bill_Id As Long
        Dim Bill_No As Long
        Dim Bill_Date As String
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Vtype As String
        Dim Comp_Id As Long
        Dim Net_Amount As Double
        Dim Updatedintally As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Group_Id and Under_Group_Id let one group point at a parent group by id, with the parent
    ''' name held beside it.
    ''' </summary>
    Public Structure ELMEVEX_AccGroupType
        Dim Group_Id As Long
        Dim Group As String
        Dim Under_Group_Id As Long
        Dim Under_GrpName As String
        Dim Nature_Of_Group As String
        Dim Group_Behave As String
        Dim Nett_Debit As String
        Dim Used_Calculation As String
        Dim Method_Allocate As String
        Dim Active As String
        Dim Type As String
        Dim UU_GrpName As String
        Dim DefaultGrp As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' NetAmt and AlreadyPaid are separate Doubles, so the amount still owed is not held in this
    ''' structure.
    ''' </summary>
    Public Structure ELMEVEX_AccountPayment
        Dim Ledger_Id As Long
        Dim Customer_Name As String
        Dim PaymentReq_NO As Long
        Dim Remarks As String
        Dim TotalPay As Double
        Dim PurNo As Long
        Dim BillNo As Long
        Dim PurDate As String
        Dim NetAmt As Double
        Dim AlreadyPaid As Double
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' This Multi form adds PurId, Balance, PINo and Group_Id arrays that the single-record
    ''' structure lacks. It has no scalar Customer fields, so every column is per row.
    ''' </summary>
    Public Structure ELMEVEX_AccountPaymentMulti
        Dim Ledger_Id() As Long
        Dim PurId() As Long
        Dim Customer_Name() As String
        Dim PaymentReq_NO() As Long
        Dim Remarks() As String
        Dim TotalPay() As Double
        Dim PurNo() As Long
        Dim BillNo() As Long
        Dim PurDate() As String
        Dim NetAmt() As Double
        Dim AlreadyPaid() As Double
        ''' <summary>
        ''' Balance is its own array, with no counterpart in ELMEVEX_AccountPayment, and nothing
        ''' here computes it from NetAmt and AlreadyPaid.
        ''' </summary>
        Dim Balance() As Double
        Dim PINo() As String
        Dim Group_Id() As Long
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' URL, APIId, APISecret, USERName and Password are ordinary String fields. Copying this
    ''' structure copies the references to the same string values.
    ''' </summary>
    Public Structure ELMEVEX_ApiConfigType
        Dim AId As Long
        Dim CompanyID As Long
        Dim BranchID As Long
        Dim Productiontype As String
        Dim BillType As String
        Dim URL As String
        Dim CustomerCode As String
        Dim APIId As String
        Dim APISecret As String
        Dim Company_Name As String
        Dim Branch_Name As String
        Dim USERName As String
        Dim Password As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Bank_Code is a Long, so a code with leading zeros is stored without them. For example, "007"
    ''' becomes 7.
    ''' </summary>
    Public Structure ELMEVEX_BankType
        Dim Bank_Id As Long
        Dim Bank_Name As String
        Dim Bank_Code As Long
        Dim Opening_Balance As Double
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim Zip_Code As String
        Dim State As String
        Dim Country As String
        Dim Phone As String
        Dim Fax As String
        Dim EmailId As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' All sixteen columns are parallel arrays with no scalar counterpart here. CreditAmt(i) and
    ''' DebitAmt(i) belong to the same voucher row i.
    ''' </summary>
    Public Structure ELMEVEX_BillAllocationTypeMulti
        Dim VoucherDtlId() As Long
        Dim VoucherNo() As String
        Dim VoucherId() As Long
        Dim VoucherDate() As String
        Dim VoucherTypeId() As Long
        Dim VoucherType() As String
        Dim CompanyId() As Long
        Dim ComBranchId() As Long
        Dim Ledgername() As String
        Dim LedgerId() As Long
        Dim CreditAmt() As Double
        Dim DebitAmt() As Double
        Dim RefBillNo() As String
        Dim Fiscal_Year() As String
        Dim TotalAmount() As Double
        Dim RecievedAmount() As Double
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' AgainstBill is a real Boolean, while PDC and Updated_In_Tally are text flags. Each is tested
    ''' in its own way.
    ''' </summary>
    Public Structure ELMEVEX_BillPaymentType
        Dim Bill_Payment_Id As Long
        Dim Bill_Payment_No As String
        Dim Bill_Payment_Date As String
        Dim Supplier_Id As Long
        Dim Supplier_Code As String
        Dim Supplier_Name As String
        Dim Mode_Of_Payment As String
        Dim Bill_Payment_Amount As Double
        Dim Mode_Of_Payment_No As String
        Dim Mode_Of_Payment_Date As String
        Dim Bank_Name As String
        Dim Remarks As String
        Dim AgainstBill As Boolean
        Dim Branch_Id As Long
        Dim Branch_Name As String
        Dim BankId As Long
        Dim PDC As String
        Dim PdcDate As String
        Dim PaymentReq_Date As String
        Dim Paymode As String
        Dim PaymentReq_Id As Long
        Dim PaymentReq_NO As Long
        Dim Updated_In_Tally As String
        Dim OnAccount As Double
        Dim Fiscal_Year As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' ToBranch_Id and Branch_Id are both present, so a transfer record carries both branch ids.
    ''' WareHouse and ToWareHouse_Name are kept separately.
    ''' </summary>
    Public Structure ELMEVEX_BranchTransfer
        Dim Return_Id As Long
        Dim Mtr_No As Long
        Dim Mtr_Date As String
        Dim ToBranch_Id As Long
        Dim Branch_Name As String
        Dim Remarks As String
        Dim Ret As Boolean
        Dim WareHouse As String
        Dim WareHouse_Id As Long
        Dim ToWareHouse_Name As String
        Dim Branch_Id As Long
    End Structure
    ''' <summary>
    ''' Distance is a Double, and StateCode text is held beside the numeric StateId.
    ''' </summary>
    Public Structure ELMEVEX_BranchType
        Dim Branch_Id As Long
        Dim Branch_Name As String
        Dim Branch_Code As Long
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Contact_Person As String
        Dim Address1 As String
        Dim Address2 As String
        Dim Area_Code As String
        Dim City As String
        Dim Zip_Code As String
        Dim State As String
        Dim Country As String
        Dim Phone As String
        Dim Fax As String
        Dim EmailId As String
        Dim TIN_No As String
        Dim StateCode As String
        Dim StateId As Long
        Dim PANNo As String
        Dim Distance As Double
        Dim Ret As Boolean
    End Structure
    Public Structure ELMEVEX_Brand
        Dim Brand_Id As Long
        Dim Brand As String
        Dim Active As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' AmountinAED and EXCHANGE_RATE are stored separately from Net_Amount. The type does not
    ''' compute one from the others.
    ''' </summary>
    Public Structure ELMEVEX_BundleType
        Dim Bundle_Id As Long
        Dim Bundle_No As Long
        Dim Bundle_Date As String
        Dim BundleName As String
        Dim Remarks As String
        Dim Total_Amount As Double
        Dim Discount_Amount As Double
        Dim VAT_Amount As Double
        Dim CST_Amount As Double
        Dim Net_Amount As Double
        Dim CurrencyId As Long
        Dim Currency As String
        Dim Branch_Id As Long
        Dim Branch_Name As String
        Dim AmountinAED As Double
        Dim EXCHANGE_RATE As Double
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' sTATE_cODE is a Long here, so "07" assigned from text becomes 7 and reads back as "7".
    ''' ELMEVEX_ColdCallType keeps the same kind of code as text.
    ''' </summary>
    Public Structure ELMEVEX_CRMQuotation
        Dim CRMQuotation_Id As Long
        Dim CRMQuotation_No As String
        Dim DateQuotation As String
        Dim Enqno As Long
        Dim Enqid As Long
        Dim Customer_Name As String
        Dim Conectperson As String
        Dim Add1 As String
        Dim Add2 As String
        Dim Phno As String
        Dim MobNo As String
        Dim City As String
        Dim sTATEID As Long
        Dim sTATE_cODE As Long
        Dim sTATE_NAME As String
        Dim pincode As String
        Dim Country As String
        Dim Emaild As String
        Dim DELIVERY_TERMS As String
        Dim PAYMENT_TERMS As String
        Dim Remarks As String
        Dim Total_Amount As Double
        Dim Discount_Amount As Double
        Dim GSt_Amount As Double
        Dim Cess_Amount As Double
        Dim QUOTATION_STATUS As String
        Dim Net_Amount As Double
        Dim fileName As String
        Dim fileType As String
        Dim Subjects As String
        Dim CustomerId As Long
        Dim Branch_Id As Long
        Dim COMPANY_ID As Long
        Dim CBranch_Name As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' VAT_Amount, SGSTAmt and IGSTAmt are independent Doubles. Net_Amount is not computed from
    ''' them by the structure.
    ''' </summary>
    Public Structure ELMEVEX_CUS_Order_Type
        Dim Order_Id As Long
        Dim Order_No As String
        Dim Delivery_Date As String
        Dim Order_Date As String
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Branch As String
        Dim Remarks As String
        Dim Total_Amount As Double
        Dim Discount_Amount As Double
        Dim VAT_Amount As Double
        Dim SGSTAmt As Double
        Dim IGSTAmt As Double
        Dim Net_Amount As Double
        Dim Branch_Id As Long
        Dim Ret As Boolean
    End Structure
    Public Structure ELMEVEX_CategoryHel
        Dim Category_Id As Long
        Dim Category_Description As String
        Dim Active As String
        Dim Ret As Boolean
    End Structure
    Public Structure ELMEVEX_City
        Dim City_Id As Long
        Dim City_Code As Long
        Dim City_Name As String
        Dim Active As String
        Dim IsSecondary As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' STATE_CODE is a String here, so leading zeros such as "07" are kept as written.
    ''' </summary>
    Public Structure ELMEVEX_ColdCallType
        Dim CALL_ID As Long
        Dim CALL_DATE As String
        Dim COMPANY_ID As Long
        Dim BRANCH_ID As Long
        Dim CUSTOMER_NAME As String
        Dim CONTACT_PERSON As String
        Dim ADDRESS1 As String
        Dim ADDRESS2 As String
        Dim PINCODE As String
        Dim CITY As String
        Dim STATE_ID As Long
        Dim STATE_CODE As String
        Dim STATE_NAME As String
        Dim COUNTRY As String
        Dim EMAIL_ID As String
        Dim CUSTOMER_STATUS As String
        Dim CALL_DESC As String
        Dim GSTIN As String
        Dim PHONE As String
        Dim MOBILE As String
        Dim FAX As String
        Dim Ret As Boolean
        Dim RegType As String
    End Structure
    ''' <summary>
    ''' The three allow_ fields are text flags, and Active and Head_Office are text as well.
    ''' </summary>
    Public Structure ELMEVEX_CompanyBranchType
        Dim Branch_Id As Long
        Dim Branch_Name As String
        Dim Head_Office As String
        Dim Company_Id As Long
        Dim Contact_Person As String
        Dim Address1 As String
        Dim Address2 As String
        Dim Area_Code As String
        Dim City As String
        Dim Zip_Code As String
        Dim State As String
        Dim Country As String
        Dim Phone As String
        Dim Fax As String
        Dim EmailId As String
        Dim VAT_No As String
        Dim Active As String
        Dim Company_Name As String
        Dim Ret As Boolean
        Dim banner As String
        Dim website As String
        Dim prefix As String
        Dim remark As String
        Dim rfax As String
        Dim mobileno As String
        Dim issuedate As String
        Dim expirydate As String
        Dim StateCode As String
        Dim StateId As Long
        Dim allow_SO_invoiceOutstading As String
        Dim allow_DN_invoiceOutstading As String
        Dim allow_SB_invoiceOutstading As String
    End Structure
    ''' <summary>
    ''' This structure bundles company identity, mail settings, bank details and many String option
    ''' flags. Each flag is text, so its meaning rests on the values callers compare against.
    ''' </summary>
    Public Structure ELMEVEX_CompanyType
        Dim Company_Id As Long
        Dim Company_Name As String
        Dim Company_Code As Long
        Dim Contact_Person As String
        Dim Address1 As String
        Dim Address2 As String
        Dim Area_Code As String
        Dim City As String
        Dim Zip_Code As String
        Dim State As String
        Dim Country As String
        Dim Phone As String
        Dim Fax As String
        Dim EmailId As String
        Dim TNGST As String
        Dim CST As String
        Dim TIN_No As String
        Dim WebSit As String
        Dim Remarks As String
        Dim Banner As String
        Dim Active As String
        ''' <summary>
        ''' mailpassword and E_invoice_password are plain String fields held in the same value as
        ''' the rest of the company record.
        ''' </summary>
        Dim mailpassword As String
        Dim SMTPServer As String
        Dim SMTPPort As String
        Dim SSLRequired As String
        Dim CCRequired As String
        Dim CCEmailId As String
        Dim IssueDate As String
        Dim ExpiryDate As String
        Dim Bank As String
        Dim IFSC As String
        Dim AccNo As String
        Dim PanNo As String
        Dim Branch_ID As Long
        Dim Branch_Name As String
        Dim Allow_SO_CreditLimit As String
        Dim Allow_SalesMan_Track As String
        Dim Allow_DC_CreditLimit As String
        Dim Fetch_SalesRate_Quotation_Product As String
        Dim Fetch_SalesRate_Quotation As String
        Dim Allow_SalesBill_CreditLimit As String
        Dim Allow_SalesBill_Discount As String
        Dim Allow_SalesBill_Rate As String
        Dim Quotation_Approval_Reqd As String
        Dim SalesOrder_Approval_Reqd As String
        Dim PaymentRequest_Approval_Reqd As String
        Dim CreditNote_Approval_Reqd As String
        Dim DebitNote_Approval_Reqd As String
        Dim Fetch_Items_Quotation_Product As String
        Dim Fetch_Items_Quotation As String
        Dim Bank_ID As Long
        Dim Bank_Name As String
        Dim MICRCode As String
        Dim AccBranch As String
        Dim SwiftCode As String
        Dim StateId As Long
        Dim StateCode As String
        Dim Prefix As String
        Dim DrugLicense As String
        Dim E_invoice_username As String
        Dim E_invoice_password As String
        Dim UdhayamRegNo As String
        Dim Suffix As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' This structure carries only the id, user name, password and company name, without the URL
    ''' fields that ELMEVEX_ApiConfigType holds.
    ''' </summary>
    Public Structure ELMEVEX_Company_ApiConfigHelpType
        Dim CompanyID As Long
        Dim USERName As String
        Dim Password As String
        Dim Company_Name As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' The consignee's own id and code sit next to the Customer_Id and Customer_Code it belongs to.
    ''' </summary>
    Public Structure ELMEVEX_ConsigneeType
        Dim Consignee_Id As Long
        Dim Consignee_Name As String
        Dim Consignee_Code As Long
        Dim Customer_Id As Long
        Dim Contact_Person As String
        Dim Address1 As String
        Dim Address2 As String
        Dim Area_Code As String
        Dim City As String
        Dim Zip_Code As String
        Dim State As String
        Dim Country As String
        Dim Phone As String
        Dim Fax As String
        Dim EmailId As String
        Dim TIN_No As String
        Dim Active As String
        Dim Company_Id As Long
        Dim Customer_Name As String
        Dim Customer_Code As Long
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Every id here is Integer, while ELMEVEX_ContraType uses a Long ContraId. Copying an id above
    ''' 2147483647 into this structure throws OverflowException. Voucher_No is also Integer here but
    ''' a String there.
    ''' </summary>
    Public Structure ELMEVEX_Contra
        Dim Voucher_Id As Integer
        Dim Voucher_No As Integer
        Dim Voucher_dt As String
        Dim Posting_dt As String
        Dim Cash_Bank_Id As Integer
        Dim Narration As String
        Dim Total_Amt As Double
        Dim Company_Id As Integer
        Dim Finance_Year As String
        Dim Modified_Date As String
        Dim Account_Id As Integer
        Dim Particulars As String
        Dim Amount As Double
        Dim Detail_Id As Integer
        Dim Customer_NameBank As String
        Dim AccountName As String
        Dim ret As Boolean
    End Structure
    Public Structure ELMEVEX_ContraType
        Dim ContraId As Long
        Dim Voucher_No As String
        Dim Voucher_Date As String
        Dim Posting_Date As String
        Dim BankId As Long
        Dim Bank As String
        Dim TotalAmount As Double
        Dim Narration As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Contract_No is a Long, and Contract_Detail_No is text. The from and to dates are Strings
    ''' with no ordering check.
    ''' </summary>
    Public Structure ELMEVEX_ContractDetailsType
        Dim contract_ID As Long
        Dim Customer_id As Long
        Dim Contract_No As Long
        Dim Contract_date As String
        Dim Contract_Detail_No As String
        Dim Contract_from_date As String
        Dim Contract_To_date As String
        Dim Contract_Value As Double
        Dim Active As String
        Dim company_id As Long
        Dim customername As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Ret sits among the other fields rather than at the start, which does not affect how it is
    ''' read. ApprovedBy is a Long user id, and Approve is a text flag.
    ''' </summary>
    Public Structure ELMEVEX_CreditNoteType
        Dim Credit_Note_Id As Long
        Dim Credit_Note_No As Long
        Dim Prefix As String
        Dim Credit_Note_Date As String
        Dim Customer_Id As Long
        Dim Customer_Code As Long
        Dim Customer_Name As String
        Dim Remarks As String
        Dim Type As String
        Dim Branch_Id As Long
        Dim Branch_Name As String
        Dim Ret As Boolean
        Dim ApprovedBy As Long
        Dim ApprovedDate As String
        Dim Approve As String
    End Structure
    ''' <summary>
    ''' CURRENCY_DECIMAL is text while EXCHANGE_RATE is a Double, so using the decimal count in
    ''' arithmetic needs a conversion.
    ''' </summary>
    Public Structure ELMEVEX_CurrencyType
        Dim CurrencyId As Long
        Dim CurrencyCode As String
        Dim Currency As String
        Dim Symbol As String
        Dim Active As String
        Dim BaseCurrency As String
        Dim CURRENCY_DECIMAL As String
        Dim EXCHANGE_RATE As Double
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' This structure mixes Decimal balances (OpeningBal, ClosingBal, OnAccount) with Double
    ''' Credit, Debit and CreditLimit, and it holds Balance as text. Under Option Strict Off, adding
    ''' a Decimal to a Double yields a Double. For example, OpeningBal 100.10 plus Credit 0.2 gives
    ''' a Double, so the exactness of the Decimal is lost.
    ''' </summary>
    Public Structure ELMEVEX_CustomerType
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Customer_Code As String
        Dim Contact_Person As String
        Dim Type As String
        Dim Address1 As String
        Dim Address2 As String
        Dim Area_Code As String
        Dim City As String
        Dim Zip_Code As String
        Dim State As String
        Dim Country As String
        Dim Phone As String
        Dim Fax As String
        Dim EmailId As String
        Dim PurchaseEmailId As String
        Dim AccountsEmailId As String
        Dim indendreq As String
        Dim TIN_No As String
        Dim Exceed_Days As Long
        Dim Common As String
        Dim Active As String
        Dim Company_Id As Long
        ''' <summary>
        ''' apprvllevel and ZeroSales are Long numbers, while most other switches in this structure
        ''' are text.
        ''' </summary>
        Dim apprvllevel As Long
        Dim ZeroSales As Long
        Dim Group_Id As Long
        Dim GroupName As String
        Dim Under_GrpName As String
        Dim OpeningBal As Decimal
        Dim PANNo As String
        Dim STNo As String
        Dim GSTNo As String
        Dim OpeningDate As String
        Dim AccNo As String
        Dim AccBranch As String
        Dim IFSCCode As String
        Dim MICRCode As String
        Dim SwiftCode As String
        Dim Promotional As String
        Dim Credit As Double
        Dim Debit As Double
        Dim Balance As String
        Dim CreditLimit As Double
        Dim userID As Long
        Dim Customer_Log As String
        Dim IssueDate As String
        Dim ExpiryDate As String
        Dim Bank As String
        Dim OpenBalType As String
        Dim TaxPer As Double
        Dim TaxType As String
        Dim Prefix As String
        Dim WalkIN As String
        Dim TaxCat As String
        Dim RegType As String
        Dim StateId As Long
        Dim CountryId As Long
        Dim StateCode As String
        Dim hldmailstatus As String
        Dim Cold_Call_Id As Long
        Dim NatureOfTrans As String
        Dim TransPer As Double
        Dim IGSTApplicable As String
        Dim GPAY_NO As String
        Dim Distance As Double
        Dim CustomerHO As String
        Dim CustomerHo_id As Long
        Dim CustomerHo_Name As String
        Dim PurchaseMail_Pwd As String
        Dim Webportal As String
        ''' <summary>
        ''' Credit_Limit_Flg is a text flag kept separately from the numeric CreditLimit. The type
        ''' does not tie one to the other.
        ''' </summary>
        Dim Credit_Limit_Flg As String
        Dim ClosingBal As Decimal
        Dim ClosingDate As String
        Dim ClosingBalType As String
        Dim OnAccount As Decimal
        Dim Ret As Boolean
    End Structure
End Class
End Namespace
