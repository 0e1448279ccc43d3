' Holds the value-type records that lookup code hands back to callers, and two functions that show
' a pick list and turn the chosen row into one of those records. Each function first fills the
' StrColName, StrColCap and StrColWidth arrays and the HelpQry text. It then creates frmHelp,
' calls PopulateControls, and calls ShowDialog only if PopulateControls returns True.
' PopulateControls receives neither the query nor the column arrays as arguments, so they must be
' set before the call. A second lookup that runs before the first has read HelpDT overwrites all
' four. After the form is disposed, the first row of HelpDT is copied field by field into the
' return record, and its Ret flag is True only when a row was present and every conversion
' succeeded.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Web.Mail
Imports System.Windows.Forms

Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "A"
    ''' <summary>
    ''' Members declared with Dim inside a Structure are Public. These are value types, so assigning
    ''' one copies every field, and changing the copy leaves the source unchanged.
    ''' </summary>
    Public Structure AColor
        ''' <summary>
        ''' A new AColor has Ret False and Color Nothing rather than an empty string, so a record
        ''' that was never filled reports no result.
        ''' </summary>
        Dim Ret As Boolean
        Dim Color As String
    End Structure

    ''' <summary>
    ''' MasterType and MasterName are plain strings with no numeric Id beside them, unlike most
    ''' records here, which pair a name with its Id.
    ''' </summary>
    Public Structure AccType
        Dim MasterType As String
        Dim MasterName As String
        Dim Ret As Boolean
    End Structure

    Public Structure AlertType
        Dim AlertId As Long
        ''' <summary>
        ''' AlCrDt holds the creation date as text, so sorting or date arithmetic needs a parse
        ''' first, and its format is whatever the filling code writes.
        ''' </summary>
        Dim AlCrDt As String
        Dim AlertSubj As String
        Dim AlertMsg As String
        Dim Ret As Boolean
    End Structure
    Public Structure AlterMsgSendTo
        ''' <summary>
        ''' These array fields are Nothing in a new instance until they are ReDim'd, so reading
        ''' UserID(0) on a default value throws.
        ''' </summary>
        Dim UserID() As Integer
        ''' <summary>
        ''' The four arrays are independent, and nothing in the type keeps their lengths equal.
        ''' Whoever fills them must ReDim each one to the same bound if index i is to describe one
        ''' recipient across all four.
        ''' </summary>
        Dim UserName() As String
        Dim UserCOde() As String
        Dim Dept() As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' Amendment and costing numbers are Integer and Fob is Double, while both dates are strings.
    ''' Comparing AmendDt values therefore compares text, not dates.
    ''' </summary>
    Public Structure Amendtype
        Dim Ret As Boolean
        Dim Buyer As String
        Dim AmendNo As Integer
        Dim AmendDt As String
        Dim CostNo As Integer
        Dim CostDt As String
        Dim Garment As String
        Dim Style As String
        Dim Reference As String
        Dim ArtNo As String
        Dim OrderNo As String
        Dim Fob As Double
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer
    End Structure
    Structure BASICTEMPLATE_TYPE
        Dim Ret As Boolean
        Dim TemplateId As Long
        Dim TemplateName As String
        ''' <summary>
        ''' BuyerId and DeptId are Long here, while records such as Amendtype hold BuyerId as
        ''' Integer. Copying a value from here into those narrows it and throws an overflow error
        ''' above 2,147,483,647.
        ''' </summary>
        Dim BuyerId As Long
        Dim Buyer As String
        Dim DeptId As Long
        Dim Department As String
    End Structure
    Structure BillType
        ''' <summary>
        ''' Visual Basic names are case-insensitive, so this lower-case ret is read and written from
        ''' code exactly like Ret in the other records.
        ''' </summary>
        Dim ret As Boolean
        Dim billsno As Long
        Dim BillNo As Long
        Dim BillDt As String
        Dim PINO As Long
        Dim PIDt As String
        Dim PIamt As Double
        Dim PaymentTerms As String
        Dim BillAmt As Double
        ''' <summary>
        ''' amtdiff sits beside PIamt and BillAmt, but the structure computes nothing, so it holds
        ''' only whatever value is assigned to it.
        ''' </summary>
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
        Dim PoType As String
    End Structure
    Structure BomRecType
        Dim ret As Boolean
        Dim BomRecNo As Integer
        Dim BomRecDt As String
        Dim WONO As Integer
        Dim Unit As String
        Dim UnitId As Integer
        Dim IssuesNo As Long
        ''' <summary>
        ''' IssueNo is Short (range -32,768 to 32,767), while IssuesNo beside it is Long. Assigning
        ''' 40,000 to IssueNo throws an overflow error, although IssuesNo would accept it.
        ''' </summary>
        Dim IssueNo As Short
        Dim IssueDt As String
        Dim Remarks As String
    End Structure
    ''' <summary>
    ''' Each name field has a matching Id: Company with companyID, Buyer with BuyerId, country with
    ''' CountryId, Garment with GarmentID and Season with SeasonID. Filling one half of a pair
    ''' without the other leaves the Id at 0 or the name at Nothing.
    ''' </summary>
    Structure BudgetType
        Dim Ret As Boolean
        Dim BudgetNo As Long
        Dim BudgetDt As String
        Dim IPONO As Long
        Dim OrderNo As String
        Dim Style As String
        Dim artNo As String
        Dim Company As String
        Dim companyID As Long
        Dim Buyer As String
        Dim BuyerId As Long
        Dim country As String
        Dim CountryId As Long
        Dim ExRate As Double
        Dim Curr As String
        Dim Garment As String
        Dim GarmentID As Long
        Dim Season As String
        Dim SeasonID As Long
        Dim OrderID As Long
    End Structure
    Public Structure BuyerCmntType
        Dim Ret As Boolean
        Dim CommentNo As Long
        Dim CommentDt As String
        Dim Refer As String
        Dim OrderNo As String
        Dim Style As String
        Dim ArtNo As String
        Dim Type As String
    End Structure
    Public Structure BuyerType
        Dim BuyerId As Long
        Dim Buyer As String
        Dim ShCode As String
        Dim Agent As String
        Dim AgShCode As String
        Dim PortFolio As String
        ''' <summary>
        ''' BufferDays defaults to 0 in a new instance, so an unfilled record reads as zero buffer
        ''' days rather than as missing. Check Ret to tell the two apart.
        ''' </summary>
        Dim BufferDays As Integer
        Dim Ret As Boolean
    End Structure

#End Region

#Region "Shipment"
    Public Structure COURIER_TYPE
        Dim Ret As Boolean
        Dim Transaction_Id As Long
        Dim Transaction_No As Long
        ''' <summary>
        ''' Transaction_Date is a Date, not text as in most records here. A default instance
        ''' therefore holds Date's minimum value, not an empty value, and that value is not a real
        ''' transaction date.
        ''' </summary>
        Dim Transaction_Date As Date
        Dim Courier_To As String
        Dim Invoice_DocNo As String
        Dim FromDept As String
        Dim Purpose As String
        Dim Approved As String
    End Structure
#End Region

#Region "ColorCode"
    Public Structure ColPattype
        Dim Col As String
        ''' <summary>
        ''' Ret here is a String, unlike the Boolean Ret of the other records, so a default
        ''' ColPattype holds Nothing instead of False, and a test written as If x.Ret depends on
        ''' string-to-Boolean conversion.
        ''' </summary>
        Dim Ret As String
    End Structure

    Public Structure ColorType
        Dim ColorCode As String
        Dim ColorId As Integer
        Dim ColorDesc As String
        Dim Ret As Boolean
    End Structure
#End Region

#Region "Company"
    ''' <summary>
    ''' Mail settings travel with the company record. SMTPServer and EmailId are text, SMTPPort is
    ''' Long, and SSLRequired is a string, so code turning it into a Boolean has to choose which
    ''' strings mean yes.
    ''' </summary>
    Public Structure CompanyType
        Dim CompanyId As Long
        Dim Company As String
        Dim CompanyOnly As String
        Dim ShCode As String
        Dim Contactperson As String
        Dim Addr1 As String
        Dim Addr2 As String
        Dim Addr3 As String
        Dim Area As String
        Dim City As String
        Dim State As String
        Dim Country As String
        Dim Pincode As String
        Dim Bank As String
        Dim BankId As Long
        Dim Banner As String
        Dim StateCode As String
        Dim tngst As String
        Dim mailpassword As String
        Dim SMTPServer As String
        Dim SMTPPort As Long
        Dim SSLRequired As String
        Dim EmailId As String
        Dim Ret As Boolean
    End Structure

    Public Structure ComponentType
        Dim Component As String
        Dim ComponentId As Integer
        Dim Ret As Boolean
    End Structure

    Public Structure ContentType
        Dim Content As String
        Dim ContentId As Integer
        Dim Ret As Boolean
    End Structure

    Public Structure CostHelp
        Dim Ret As Boolean
        Dim CostNo As Integer
        Dim Costdt As String
        Dim Buyer As String
        ''' <summary>
        ''' Buyerid is a String here, while CompanyId is Integer and other records hold BuyerId as a
        ''' number. Moving it into those needs a conversion, which fails on non-numeric text.
        ''' </summary>
        Dim Buyerid As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim ExRate As Double
    End Structure
    Public Structure Costtype
        Dim Ret As Boolean
        Dim Buyer As String
        ''' <summary>
        ''' CostsNo and CostNo are separate Integer fields, as are IPONO and OrderID. Amended and
        ''' Approval are free text, and the type fixes no allowed values for them.
        ''' </summary>
        Dim CostsNo As Integer
        Dim CostNo As Integer
        Dim CostDt As String
        Dim AmendNo As Integer
        Dim AmendDt As String
        Dim Garment As String
        Dim Style As String
        Dim Reference As String
        Dim ArtNo As String
        Dim OrderNo As String
        Dim Fob As Double
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer
        Dim ExRate As Double
        Dim Amended As String
        Dim Approval As String
        Dim IPONO As Integer
        Dim OrderID As Integer
        Dim CostRate As Double
        Dim ImageId As Integer
        Dim JWPNO As String
        Dim OurRefno As String
    End Structure

    Public Structure CountType
        Dim CountId As Integer
        Dim Count As String
        ''' <summary>
        ''' CntCns, Reed and Pick are kept as strings, so any numeric work on them needs a
        ''' conversion first. CountId is the only numeric key.
        ''' </summary>
        Dim CntCns As String
        Dim Reed As String
        Dim Pick As String
        Dim Ret As Boolean
    End Structure

#End Region

#Region "Country-IPO-Buyer-Company"
    Public Structure CountryIPONO
        Dim Ret As Boolean
        Dim Company As String
        Dim Buyer As String
        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Article As String
        Dim Garment As String
        Dim Season As String
        Dim CompanyID As Integer
        Dim BuyerID As Integer
        Dim country As String
        Dim CountryID As Integer
        Dim Dest As String
        ''' <summary>
        ''' Qty and Rate are Double and the type does no rounding. A line with Qty 120 and Rate 2.5
        ''' multiplies to exactly 300, but values such as 0.1 carry binary rounding error.
        ''' </summary>
        Dim Qty As Double
        Dim OrderSlno As Integer
        Dim ConSlno As Integer
        Dim Rate As Double
        Dim DelDt As String
    End Structure
#End Region

#Region "Country"
    Public Structure CountryType
        Dim Country As String
        Dim CountryId As Integer
        Dim Currency As String
        Dim Symbol As String
        ''' <summary>
        ''' dblExchange is Double and defaults to 0. With the / operator, dividing a Double amount
        ''' by an unfilled rate gives Infinity instead of raising an error.
        ''' </summary>
        Dim dblExchange As Double
        Dim IntegerPart As String
        Dim RealPart As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Unlike CountryType, this holds arrays of countries. IntegerPart and RealPart have no
    ''' counterpart here, so converting between the two types drops them.
    ''' </summary>
    Public Structure CountryTypeNew
        ''' <summary>
        ''' These array fields are Nothing until ReDim'd. A default CountryTypeNew has no elements
        ''' to index.
        ''' </summary>
        Dim Country() As String
        Dim CountryId() As Integer
        Dim Currency() As String
        Dim Symbol() As String
        Dim dblExchange() As Double
        Dim Ret As Boolean
    End Structure
#End Region

#Region "DC"
    ''' <summary>
    ''' The fields match DCOUTTYPE one for one apart from the In and Out names. The two are distinct
    ''' types, though, so one cannot be assigned to the other; each field has to be copied.
    ''' </summary>
    Public Structure DCInTYPE
        Dim Ret As Boolean
        Dim DcInNo As Long
        Dim SDcInNo As Long
        Dim DcInDt As String
        Dim Process As String
        Dim ProcessID As Long
        Dim Vendor As String
        Dim VendorID As Long
        Dim Company As String
        Dim CompanyID As Long
        Dim Remarks As String
        Dim UnitName As String
        Dim UnitID As Long
        Dim Type As String
    End Structure
    Public Structure DCOUTTYPE
        Dim Ret As Boolean
        Dim DcOutNo As Long
        Dim SDcOutNo As Long
        Dim DcOutDt As String
        Dim Process As String
        Dim ProcessID As Long
        Dim Vendor As String
        Dim VendorID As Long
        Dim Company As String
        Dim CompanyID As Long
        Dim Remarks As String
        Dim UnitName As String
        Dim UnitID As Long
        Dim Type As String
    End Structure
    Public Structure DYEGRNO_TYPE
        Dim Ret As Boolean
        Dim ReceiptId As Long
        Dim ReceiptNo As Long
        ''' <summary>
        ''' ReceiptDate and IssueDate are Date values, so an unset one holds Date's minimum rather
        ''' than an empty string as in the text-dated records.
        ''' </summary>
        Dim ReceiptDate As Date
        Dim IssueId As Long
        Dim IssueNo As Long
        Dim IssueDate As Date
        Dim WorkOrderId As Long
        Dim WorkOrderNo As Long
        Dim SupplierId As Long
        Dim Supplier As String
        Dim RefNo As String
    End Structure
    Public Structure DcMachtype
        Dim Ret As Boolean
        ''' <summary>
        ''' SrNo is text, so leading zeros and letters are kept. MachineID and TypeId are the
        ''' numeric keys beside the Machine and Machinetype names.
        ''' </summary>
        Dim SrNo As String
        Dim Machine As String
        Dim MachineID As Integer
        Dim Brand As String
        Dim Machinetype As String
        Dim TypeId As Integer
    End Structure
#End Region

#Region "Deying"
    Public Structure Deying_Type
        Dim Ret As Boolean
        Dim Dyeing_Price_Detail_Id As Long
        ''' <summary>
        ''' ColorId is Integer while WashType_Id and Dyeing_Price_Detail_Id are Long. Rate is
        ''' Double, so a price keeps its decimals.
        ''' </summary>
        Dim ColorId As Integer
        Dim ColorDesc As String
        Dim WashType_Id As Long
        Dim Wash_Type_Description As String
        Dim Rate As Double
        Dim Type As String
    End Structure

#End Region

#Region "Dia"
    Public Structure Dia_Type
        Dim Ret As Boolean
        Dim Dia_Id As Long
        Dim Dia_Description As String
    End Structure

#End Region

#Region "Division"
    Public Structure DivisionType
        Dim Ret As Boolean
        Dim Division As String
        ''' <summary>
        ''' DivId is Long. GarmentType also carries division and DivId, so a garment record can hold
        ''' the same pair as this one.
        ''' </summary>
        Dim DivId As Long
    End Structure

#End Region


#Region "EndortNo"
    Public Structure EndorsType
        Dim Ret As Boolean
        Dim DocId As Integer
        Dim DocDt As String
        Dim ShipDt As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer
        Dim Buyer As String
        ''' <summary>
        ''' OrderDtls is a single string, so more than one order has to be packed into it as text by
        ''' whoever fills the record.
        ''' </summary>
        Dim OrderDtls As String
    End Structure
#End Region

#Region "Enquiry"
    Public Structure EnqType
        Dim EnqsNo As Integer
        Dim EnqNo As Integer
        Dim EnqDt As String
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
        Dim status As String
        ''' <summary>
        ''' ApxQty is a Double with its unit held separately in QtyUnit as text, so two quantities
        ''' can only be compared when their QtyUnit values match.
        ''' </summary>
        Dim ApxQty As Double
        Dim ApxdelDt As String
        Dim Remarks As String
        Dim FSource As String
        Dim Tsource As String
        Dim QtyUnit As String
        Dim Fabric As String
        Dim Ret As Boolean
    End Structure
#End Region

#Region "Fabric"
    Public Structure FabGrType
        Dim ret As Boolean
        Dim SRecNo As String
        ''' <summary>
        ''' Finyear and RecNo are separate Integers, and SRecNo is text. PurNo and PoNo are strings
        ''' here, while FabPOType holds PONO as Integer, so copying across needs a conversion.
        ''' </summary>
        Dim Finyear As Integer
        Dim RecNo As Integer
        Dim RecDt As String
        Dim DcDt As String
        Dim Vendor As String
        Dim VendorId As Integer
        Dim PurNo As String
        Dim PoNo As String
        Dim Remarks As String
        Dim Curr As String
        Dim PoDt As String
        Dim DelDt As String
        Dim PurType As String
        Dim PoType As String
        Dim DcNo As String
        Dim Company As String
        Dim CompanyId As Integer
        Dim ToUnit As Integer
    End Structure

    Public Structure FabIssType
        Dim Ret As Boolean
        Dim IssueSNo As Long
        Dim Issueno As Long
        Dim IssueDt As String
        Dim WONO As Long
        Dim WoDt As String
        Dim Unit As String
        Dim unitId As Long
        Dim OrderNo As String
        Dim Style As String
        Dim ArtNo As String
        Dim IPONO As Integer
        Dim OrderID As Integer
        Dim Company As String
        Dim CompanyId As Integer
        Dim Buyer As String
        Dim BuyerId As Integer
        Dim Deliver As String
        Dim AccId As Integer
        Dim Remarks As String
        Dim PONO As Integer
        Dim PurNo As String
        Dim PoDT As String
        ''' <summary>
        ''' ProcessPoNo and ProcPoNo are two separate Integer fields next to ProcPurNo. Filling one
        ''' does not fill the other.
        ''' </summary>
        Dim ProcessPoNo As Integer
        Dim ProcPurNo As String
        Dim ProcPoNo As Integer
        Dim Garment As String
        Dim Vendor As String
        Dim vendorID As Integer
    End Structure

    Public Structure FabItemType
        Dim ItemCode As String
        Dim ItemCodeNew As String
        Dim FabId As Integer
        Dim FabType As String
        Dim FabTypeID As Integer
        Dim Content As String
        Dim ContentId As Integer
        Dim CntCns As String
        Dim CountId As Integer
        Dim Color As String
        Dim FabName As String
        Dim Width As String
        Dim FabRef As String
        Dim FabRate As Double
        Dim FabWeaveId As Integer
        Dim FabWeaveType As String
        Dim Stock As String
        Dim POSLNO As Long
        Dim Unit As String
        Dim WidthUnit As String
        Dim Ret As Boolean
        ''' <summary>
        ''' StockQty, StockQtyA and StockQtyB are independent Doubles. The type does not keep any
        ''' sum between them, and Stock beside them is text.
        ''' </summary>
        Dim StockQty As Double
        Dim StockQtyA As Double
        Dim StockQtyB As Double
        Dim Rate As Double

    End Structure

    Public Structure FabPOType
        Dim Ret As Boolean
        Dim PurNo As String
        Dim Finyear As Integer
        Dim PONO As Integer
        Dim PoDt As String
        Dim DelDt As String
        Dim Reference As String
        Dim Curr As String
        Dim vendorId As Integer
        Dim Vendor As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim IpoNo As Integer
        Dim OrderNo As String
        Dim OrderId As Integer
        Dim Style As String
        Dim ArtNo As String
        ''' <summary>
        ''' ProcessPurNo and ProcessPoNo are Integer, while CompanyId is Long, so copying CompanyId
        ''' into an Integer field elsewhere narrows it.
        ''' </summary>
        Dim ProcessPurNo As Integer
        Dim ProcessPoNo As Integer
        Dim PoType As String
        Dim Source As String
        Dim PurType As String
        Dim Company As String
        Dim CompanyId As Long
        Dim Tounit As Integer
    End Structure

    Public Structure FabPurUnitType
        Dim Ret As Boolean
        Dim UnitName As String
        Dim Type As String
        Dim TypeId As Integer
    End Structure

    Public Structure FabQcType
        Dim Ret As Boolean
        Dim QcSno As Integer
        Dim QcNo As Integer
        Dim QcDt As String
        Dim Purno As String
        Dim PONO As String
        Dim Vendor As String
        ''' <summary>
        ''' VendorId is a String here, whereas FabRetType and FabGrType hold it as a number.
        ''' </summary>
        Dim VendorId As String
        Dim RecSNo As Integer
        Dim RecNo As Integer
        Dim Remarks As String
        Dim RecDt As String
        Dim DcDt As String
        Dim PoType As String
        Dim ToUnit As Integer
        Dim Company As String
    End Structure
    Public Structure FabRetType
        Dim Ret As Boolean
        ''' <summary>
        ''' RetSno and RetNo, like RecSno and RecNo, are kept as separate Long values. The record
        ''' stores both and derives neither from the other.
        ''' </summary>
        Dim RetSno As Long
        Dim RetNo As Long
        Dim RetDt As String
        Dim PurNo As String
        Dim PONO As Long
        Dim RecSno As Long
        Dim RecNo As Long
        Dim VendorId As Long
        Dim Vendor As String
        Dim Purpose As String
        Dim CompanyID As Long
        Dim Company As String
        Dim PoType As String
        Dim RecType As String
        Dim RecDt As String
    End Structure
    Structure FabricDetailsType
        Dim Ret As Boolean
        Dim FabId As Long
        Dim Fabname As String
        Dim ItemType As String
        Dim TypeId As Long
        Dim ContentId As Long
        Dim Content As String
        Dim Counts As String
        Dim Reference As String
        Dim WeavenType As String
        Dim WeavenId As Long
        Dim Design As String
        Dim Color As String
        Dim Rate As Double
        ''' <summary>
        ''' OpStock and StockQTy are separate Doubles, and nothing here adds movements to the
        ''' opening stock. Active is text, not Boolean.
        ''' </summary>
        Dim OpStock As Double
        Dim StockQTy As Double
        Dim Active As String
        Dim Unit As String
        Dim secUnit As String
        Dim ItemCode As String
        Dim UserCode As String
        Dim WidthUnit As String
        Dim Width As String
    End Structure
#End Region

#Region "Factory"
    Structure FactoryType
        ''' <summary>
        ''' The first four fields match GenMasterType in name and type. FactoryType adds DelDt, so
        ''' only those four can be copied between the two.
        ''' </summary>
        Dim AccId As Long
        Dim AccName As String
        Dim AccCode As String
        Dim UnitPerProd As Long
        Dim Ret As Boolean
        Dim DelDt As String
    End Structure
    Structure FactoryType1
        Dim Ret As Boolean
        Dim FactoryId As Long
        Dim FactoryName As String
        Dim Shcode As String
        Dim Addr1 As String
        Dim Area As String
        Dim City As String
        Dim State As String
        Dim Country As String
        ''' <summary>
        ''' FactoryType1 identifies a factory by FactoryId and FactoryName, unlike FactoryType,
        ''' which uses AccId and AccName.
        ''' </summary>
        Dim SwiftCode As String
    End Structure
#End Region

#Region "FinFabric Allocation"
    Public Structure FinFabricAllocation_Type
        Dim Ret As Boolean
        Dim FinFabric_Allocation_Id As Long
        Dim FinFabric_Allocation_No As Long
        ''' <summary>
        ''' The allocation and work order dates are strings here, while FinishFabricReProcess_Type
        ''' uses Date for its dates.
        ''' </summary>
        Dim FinFabric_Allocation_Date As String
        Dim WorkOrder_No As Long
        Dim WorkOrder_Date As String
        Dim RefNo As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim AccId As Integer
        Dim Supplier As String
    End Structure
#End Region

#Region "FinishFabric Batch"
    Structure FinishFabricBatch_Type
        Dim Ret As Boolean
        Dim COMPANY_ID As Long
        Dim COMPANY_NAME As String
        Dim FinFabric_Batch_Id As Long
        Dim FinFabric_Batch_No As String
        Dim FinFabric_Batch_Type As String
        ''' <summary>
        ''' All four batch quantities are independent Doubles. The structure stores each as given
        ''' and computes none from the others.
        ''' </summary>
        Dim FinFabric_Batch_In_Qty As Double
        Dim FinFabric_Batch_Out_Qty As Double
        Dim FinFabric_Batch_Total_Qty As Double
        Dim FinFabric_Batch_Available_Qty As Double
    End Structure
#End Region

#Region "FinishFabric Re-Process"
    Structure FinishFabricReProcess_Type
        Dim Ret As Boolean
        Dim FinFabric_ReProcess_Id As Long
        Dim FinFabric_ReProcess_No As Long
        ''' <summary>
        ''' The four Date fields default to Date's minimum value in a new instance, which is not a
        ''' usable reprocess or delivery date.
        ''' </summary>
        Dim FinFabric_ReProcess_Date As Date
        Dim FinFabric_ReProcess_DelDate As Date
        Dim AttnPerson As String
        Dim Remarks As String
        Dim ReasonForReprocess As String
        Dim DP_WorkOrder_Id As Long
        Dim DP_WorkOrder_No As Long
        Dim DP_WorkOrder_Date As Date
        Dim DP_WorkOrder_DelDate As Date
        Dim RefNo As String
    End Structure
#End Region

#Region "Finishfabric No Help"
    Public Structure FinishFabric_TYPE
        Dim Ret As Boolean
        Dim DyedFabric_Issue_Id As Long
        Dim DyedFabric_IssueNo As Long
        ''' <summary>
        ''' DyedFabric_Issue_Date is a Date, while the Id and number fields are Long, matching
        ''' DYEGRNO_TYPE's use of Date for issue dates.
        ''' </summary>
        Dim DyedFabric_Issue_Date As Date
        Dim DP_WorkOrder_Id As Long
        Dim DP_WorkOrder_No As Long
        Dim Supplier_Id As Long
        Dim Supplier As String
        Dim RefNo As String
    End Structure
#End Region

#Region "GRNO"
    Public Structure GRNO_TYPE
        Dim Ret As Boolean
        Dim KP_Receipt_Id As Long
        Dim KP_Receipt_No As Long
        Dim KP_Receipt_Date As Date
        Dim KP_WorkOrder_Id As Long
        Dim KP_WorkOrder_No As Long
        Dim KP_Receipt_Dc_No As String
        ''' <summary>
        ''' KP_Receipt_Dc_No is text, while KP_Receipt_No is Long. YarnAllow_Percent is a Double, so
        ''' 2.5 means two and a half, not a fraction of one.
        ''' </summary>
        Dim KP_Receipt_Dc_Date As Date
        Dim Supplier_Id As Long
        Dim AccName As String
        Dim Remarks As String
        Dim YarnAllow_Percent As Double
    End Structure

#End Region

#Region "GSM"
    Structure GSM_TYPE
        Dim Ret As Boolean
        Dim GSM_Id As Long
        ''' <summary>
        ''' GSM_Description is a Double, unlike the String description fields in Dia_Type and
        ''' Gauge_Type, so a default instance reads 0 rather than Nothing.
        ''' </summary>
        Dim GSM_Description As Double
    End Structure

#End Region

#Region "Garment"
    Public Structure GarmentType
        Dim Garment As String
        ''' <summary>
        ''' GarmentId is Integer but DivId is Long. Type and TypeName are both kept as text.
        ''' </summary>
        Dim GarmentId As Integer
        Dim Type As String
        Dim TypeName As String
        Dim Gender As String
        Dim Ret As Boolean
        Dim division As String
        Dim DivId As Long
    End Structure
#End Region

#Region "Gauge"
    Public Structure Gauge_Type
        Dim Ret As Boolean
        Dim Gauge_Id As Long
        Dim Gauge_Description As String
    End Structure

#End Region

#Region "Fabric Issue Help (General)"
    Structure GenFabIssHelp
        Dim Ret As Boolean
        ''' <summary>
        ''' issuesNo and Issueno differ by one letter and are separate Long fields. Refno is Long
        ''' here, while the other RefNo fields are strings.
        ''' </summary>
        Dim issuesNo As Long
        Dim Issueno As Long
        Dim IssueDt As String
        Dim Unit As String
        Dim unitId As Long
        Dim Company As String
        Dim CompanyId As Integer
        Dim Remarks As String
        Dim Refno As Long
        Dim RefType As String
        Dim wono As Long
    End Structure
#End Region

#Region "Generic Master Help"
    Public Structure GenMasterType
        Dim AccId As Long
        Dim AccName As String
        Dim AccCode As String
        Dim UnitPerProd As Long
        Dim Ret As Boolean
    End Structure

#End Region
#Region "clsGeneralDistinctHelp"
    Public Structure GeneralDistinctHlp
        Dim Ret As Boolean
        ''' <summary>
        ''' RetVal carries the chosen text and RetValID its Long id. A default instance has RetVal
        ''' Nothing and RetValID 0.
        ''' </summary>
        Dim RetVal As String
        Dim RetValID As Long
    End Structure
#End Region

#Region "Product Stock Help"
    ''' <summary>
    ''' Shows a product pick list filtered by StrCond, with StrDefText trimmed and passed to
    ''' PopulateControls. It returns the first row of HelpDT as an ELMEVEX_ProductDetailsType, with
    ''' Ret telling the caller whether that row was read without error.
    ''' </summary>
    Public Function ELMEVEX_ProductDetailsHelp_Stock_ItemCode(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType
        ' The name, caption and width arrays are indexed together. Entry i of each describes the
        ' same column, so add or remove entries in all three at once.
        ReDim StrColName(23)
        ReDim StrColCap(23)
        ReDim StrColWidth(23)
        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "Product_Details_Description"
        StrColName(2) = "Product_Details_Code"
        StrColName(3) = "Category_Id"
        StrColName(4) = "Category_Description"
        StrColName(5) = "UOM_Id"
        StrColName(6) = "UOM_Description"
        StrColName(7) = "Tax_Id"
        StrColName(8) = "Tax_Description"
        StrColName(9) = "Tax_Percentage"
        StrColName(10) = "Brand"
        StrColName(11) = "Purchase_Rate"
        StrColName(12) = "Sales_Rate"
        StrColName(13) = "Openning_Balance"
        StrColName(14) = "Purchase_Qty"
        StrColName(15) = "Sales_Qty"
        StrColName(16) = "Qty_On_Hand"
        StrColName(17) = "Active"
        StrColName(18) = "ItemCode"
        StrColName(19) = "CheckBoxSerialNo"
        StrColName(20) = "Sec_Purchase_Rate"
        StrColName(21) = "SUOM_Description"
        StrColName(22) = "Snd_UOM"
        ' StrColCap(16) shows "Stock Qty" over the Qty_On_Hand column, so the caption does not
        ' match the column name.
        StrColCap(0) = "Product Id"
        StrColCap(1) = "Product Description"
        StrColCap(2) = "Product Code"
        StrColCap(3) = "Category Id"
        StrColCap(4) = "Category"
        StrColCap(5) = "UOM Id"
        StrColCap(6) = "UOM "
        StrColCap(7) = "Tax Id"
        StrColCap(8) = "Tax "
        StrColCap(9) = "Tax Percentage"
        StrColCap(10) = "Brand"
        StrColCap(11) = "Purchase Rate"
        StrColCap(12) = "Sales Rate"
        StrColCap(13) = "Openning Balance"
        StrColCap(14) = "Purchase Qty"
        StrColCap(15) = "Sales Qty"
        StrColCap(16) = "Stock Qty"
        StrColCap(17) = "Active"
        StrColCap(18) = "ItemCode"
        StrColCap(19) = "CheckBoxSerialNo"
        StrColCap(20) = "Sec_Purchase_Rate"
        StrColCap(21) = "SUOM_Description"
        StrColCap(22) = "Snd_UOM"
        ' Columns with zero width still come back in the selected row and are read into HelpRet
        ' below. Widening or narrowing a column changes only the grid, not what is returned.
        StrColWidth(0) = 0
        StrColWidth(1) = 300
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 100
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        ' Qty_On_Hand is selected as the constant 0, so HelpRet.Qty_On_Hand from this dialog is
        ' always 0, whatever stock the view holds. StrCond is spliced in after "Where 1=1", so it
        ' must be empty (every product is listed) or begin with " and ". It is added before the
        ' Order by, so keep that order when appending.
        HelpQry = " select distinct Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,UOM_Id,  UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty,  Sales_Qty,0 as Qty_On_Hand,Active,ItemCode,CheckBoxSerialNo,Sec_Purchase_Rate,SUOM_Description,Snd_UOM  from ELMEVEX_View_Product_Details_Stock as V Where 1=1 "
        HelpQry &= StrCond
        HelpQry &= " Order by Product_Details_Description "
        ' HelpRet is a structure, so Dim gives it default values: numbers 0 and strings Nothing
        ' rather than empty. Any field not assigned before a Catch keeps that default.
        Dim HelpRet As ELMEVEX_ProductDetailsType
        Dim HelpForm As New frmHelp
        ' ShowDialog runs only when PopulateControls returns True, but HelpDT is read below either
        ' way.
        If HelpForm.PopulateControls(18, "Product Details Help", 1, Trim(StrDefText), True) Then HelpForm.ShowDialog()
        ' The form is disposed before anything is read. The result comes only from HelpDT, so
        ' nothing below touches the form.
        HelpForm.Dispose()
        Try
            ' Only the first row of HelpDT is used. With no row, every field keeps its default and
            ' Ret stays False, which is how callers can tell nothing was chosen.
            If HelpDT.Rows.Count <> 0 Then
                HelpRet.Ret = True
                ' Values are read by the column aliases of HelpQry. Renaming a column in the query
                ' means changing StrColName and the matching key here. Val takes only the leading
                ' numeric part of text, so "12A" gives 12 and "A" gives 0, with no error raised.
                HelpRet.Product_Details_Id = CLng(Val(HelpDT.Rows(0)("Product_Details_Id")))
                ' CStr on a database null throws. A null description therefore jumps to the Catch,
                ' and the record comes back with Ret False even though a row was chosen.
                HelpRet.Product_Details_Description = Trim(CStr(HelpDT.Rows(0)("Product_Details_Description")))
                ' Product_Details_Code is passed through Val and CLng, so a code such as "P-100"
                ' becomes 0 and "100A" becomes 100.
                HelpRet.Product_Details_Code = CLng(Val(HelpDT.Rows(0)("Product_Details_Code")))
                HelpRet.Category_Id = CLng(Val(HelpDT.Rows(0)("Category_Id")))
                HelpRet.Category_Description = Trim(CStr(HelpDT.Rows(0)("Category_Description")))
                HelpRet.UOM_Id = CLng(Val(HelpDT.Rows(0)("UOM_Id")))
                HelpRet.UOM_Description = Trim(CStr(HelpDT.Rows(0)("UOM_Description")))
                HelpRet.Tax_Id = CLng(Val(HelpDT.Rows(0)("Tax_Id")))
                HelpRet.Tax_Description = CStr(Val(HelpDT.Rows(0)("Tax_Description")))
                ' Tax_Percentage keeps Val's Double result without rounding, so 18.5 stays 18.5,
                ' unlike the two rates below, which are rounded to two places.
                HelpRet.Tax_Percentage = Val(HelpDT.Rows(0)("Tax_Percentage"))
                ' Format to two places and then CDbl rounds the rate, for example 12.346 becomes
                ' 12.35. Format and CDbl both use the current culture, so the decimal separator
                ' round-trips.
                HelpRet.Purchase_Rate = CDbl(Format(Val(HelpDT.Rows(0)("Purchase_Rate")), "#0.00"))
                HelpRet.Sales_Rate = CDbl(Format(Val(Trim(CStr(HelpDT.Rows(0)("Sales_Rate")))), "#0.00"))
                ' CLng rounds to the nearest whole number, with halves going to the even one. A
                ' balance of 2.5 becomes 2 and 3.5 becomes 4, so fractional quantities lose their
                ' decimals in these three fields and in Qty_On_Hand.
                HelpRet.Openning_Balance = CLng(Val(HelpDT.Rows(0)("Openning_Balance")))
                HelpRet.Purchase_Qty = CLng(Val(HelpDT.Rows(0)("Purchase_Qty")))
                HelpRet.Sales_Qty = CLng(Val(HelpDT.Rows(0)("Sales_Qty")))
                HelpRet.Qty_On_Hand = CLng(Val(HelpDT.Rows(0)("Qty_On_Hand")))
                ' Active, ItemCode and CheckBoxSerialNo are kept as trimmed text with no
                ' conversion, so "Y " becomes "Y".
                HelpRet.Active = Trim(CStr(HelpDT.Rows(0)("Active")))
                HelpRet.ItemCode = Trim(CStr(HelpDT.Rows(0)("ItemCode")))
                HelpRet.CheckBoxSerialNo = Trim(CStr(HelpDT.Rows(0)("CheckBoxSerialNo")))
                ' Sec_Purchase_Rate goes through CDbl on raw text with no Val, so an empty or
                ' non-numeric value throws here. The Catch then shows the message and returns
                ' HelpRet with Ret False.
                HelpRet.Sec_Purchase_Rate = CDbl(Trim(CStr(HelpDT.Rows(0)("Sec_Purchase_Rate"))))
                ' Snd_UOM goes through Val and CLng, so a fractional id is rounded and non-numeric
                ' text becomes 0 without an error.
                HelpRet.Snd_UOM = CLng(Val(HelpDT.Rows(0)("Snd_UOM")))
                HelpRet.SUOM_Description = Trim(CStr(HelpDT.Rows(0)("SUOM_Description")))
            End If
        Catch ex As Exception
            HelpRet.Ret = False
            ' Any conversion error is shown with the full exception text and then swallowed, with
            ' Ret False.
            MsgBox(ex.ToString(), MsgBoxStyle.OkOnly)
        End Try
        ' HelpRet is a value type, so the caller receives its own copy.
        Return HelpRet
    End Function
#End Region

#Region "Journal Help"
    ''' <summary>
    ''' Shows a journal voucher pick list, using Type to choose whether the debit or credit amount
    ''' is visible, and returns the first row of HelpDT as an ELMEVEX_JournalType whose Ret says a
    ''' row was read.
    ''' </summary>
    Public Function Acc_JournalHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Type As String = "") As ELMEVEX_JournalType
        ' The name, caption and width arrays share indexes. Entry i in each describes the same
        ' column.
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)
        StrColName(0) = "JournalId"
        StrColName(1) = "JournalNo"
        StrColName(2) = "JournalDate"
        StrColName(3) = "PostingDate"
        StrColName(4) = "DebitAmount"
        StrColName(5) = "CreditAmount"
        StrColName(6) = "PaidDebitAmt"
        StrColName(7) = "PaidCreditAmt"
        StrColName(8) = "JvDtlId"
        ' JournalNo is captioned "Voucher No" and JournalDate "Voucher Date", and both are read
        ' back into the Voucher_No and Voucher_Date fields.
        StrColCap(0) = "JournalId"
        StrColCap(1) = "Voucher No"
        StrColCap(2) = "Voucher Date"
        StrColCap(3) = "Posting Date"
        StrColCap(4) = "DebitAmount"
        StrColCap(5) = "CreditAmount"
        StrColCap(6) = "PaidDebitAmt"
        StrColCap(7) = "PaidCreditAmt"
        StrColCap(8) = "JvDtlId"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        ' Type "R" shows the debit column. Any other value, including the default "", shows the
        ' credit column instead. Both amounts and both paid amounts are read back whichever column
        ' is visible.
        If Type = "R" Then
            StrColWidth(4) = 100
            StrColWidth(5) = 0
        Else
            StrColWidth(4) = 0
            StrColWidth(5) = 100
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        ' DISTINCT does not merge a voucher with several detail lines, because each row carries
        ' its own JvDtlId. The same JournalNo can therefore appear once per detail line. StrCond
        ' follows the join condition, so it must begin with " and " or be empty.
        HelpQry = " Select distinct H.JournalId,JournalNo,convert(varchar(10),JournalDate,103) as JournalDate ,PostingDate,DebitAmount,CreditAmount,PaidDebitAmt,PaidCreditAmt,JvDtlId from tbl_Journal_Hdr H,tbl_Journal_Dtl D where H.JournalId=D.JournalId "
        HelpQry &= StrCond
        HelpQry &= " Order by H.JournalId Desc"
        ' As in the product lookup, HelpRet starts with all defaults, so a cancelled pick returns
        ' Ret False, amounts 0 and text Nothing.
        Dim HelpRet As ELMEVEX_JournalType
        Dim HelpForm As New frmHelp
        If HelpForm.PopulateControls(1, "Journal Help", 1, Trim(StrDefText), True) Then HelpForm.ShowDialog()
        HelpForm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                HelpRet.Ret = True
                ' JournalId is read through Val and CLng, so a null or non-numeric value gives 0
                ' rather than an error, while the CStr reads below throw on a null.
                HelpRet.JournalId = CLng(Val(HelpDT.Rows(0)("JournalId")))
                HelpRet.Voucher_No = Trim(CStr(HelpDT.Rows(0)("JournalNo")))
                HelpRet.Voucher_Date = Trim(CStr(HelpDT.Rows(0)("JournalDate")))
                ' PostingDate is not converted in the query, so its text depends on how CStr
                ' renders the value under the current culture. Voucher_Date always comes back as
                ' dd/mm/yyyy text from style 103.
                HelpRet.Posting_Date = Trim(CStr(HelpDT.Rows(0)("PostingDate")))
                ' Val returns Double, so the four amounts keep their decimals, unlike the
                ' quantities that the product lookup rounds through CLng.
                HelpRet.DebitAmount = Val(HelpDT.Rows(0)("DebitAmount"))
                HelpRet.CreditAmount = Val(HelpDT.Rows(0)("CreditAmount"))
                HelpRet.PaidDebitAmt = Val(HelpDT.Rows(0)("PaidDebitAmt"))
                HelpRet.PaidCreditAmt = Val(HelpDT.Rows(0)("PaidCreditAmt"))
                ' JvDtlId names the detail line of the picked row. With JournalId, it tells which
                ' line of a multi-line voucher was chosen.
                HelpRet.JvDtlId = Val(HelpDT.Rows(0)("JvDtlId"))
            End If
        Catch ex As Exception
            HelpRet.Ret = False
            ' A failed conversion is reported and swallowed, and Ret comes back False.
            MsgBox(ex.ToString(), MsgBoxStyle.OkOnly)
        End Try
        ' The record is returned by value, so the caller gets an independent copy.
        Return HelpRet
    End Function
#End Region

End Class
End Namespace
