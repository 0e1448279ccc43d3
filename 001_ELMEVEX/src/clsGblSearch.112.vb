' Declares, as nested types of the partial class clsGblSearch, a set of structures that carry data
' as public fields; no methods or executable statements appear here, so all behaviour comes from
' how Visual Basic treats structures. Structures whose fields are declared with () hold arrays
' without bounds, which stay Nothing until code assigns them or uses ReDim, while the others hold
' one value per field. Every structure declares one scalar Boolean Ret, which is False in a new
' instance. Because structures are value types, assigning one copies its scalar fields, but any
' arrays it holds are shared by reference.
Imports System.Data.SqlClient
Imports System.Web
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Every field except Ret is an array without bounds, so each stays Nothing until it is
    ''' assigned or ReDim'd, and reading an element before then throws NullReferenceException.
    ''' Nothing in the type ties the arrays to a common length, so code that uses one index across
    ''' several of them has to size each array itself.
    ''' </summary>
    Public Structure ELMEVEX_CustomerTypeMulti
        Public Customer_Id() As Long
        Public Customer_Name() As String
        ''' <summary>
        ''' Customer_Code is a Long array here, but it is a String in ELMEVEX_DeliveryChellanType,
        ''' ELMEVEX_OrderType and ELMEVEX_PIType. Moving a code between them needs a conversion, and
        ''' CLng on text that is not a number, such as "C-01", throws InvalidCastException.
        ''' </summary>
        Public Customer_Code() As Long
        Public Contact_Person() As String 'contact person
        Public Type() As String
        Public Address1() As String
        Public Address2() As String
        Public Area_Code() As String
        Public City() As String 'city
        Public Zip_Code() As String
        Public State() As String 'state
        Public Country() As String
        Public Phone() As String
        Public Fax() As String
        Public EmailId() As String
        Public PurchaseEmailId() As String
        Public AccountsEmailId() As String
        Public TIN_No() As String
        Public Exceed_Days() As Long
        Public Common() As String
        Public Active() As String
        Public Company_Id() As Long
        Public ZeroSales() As Long
        Public Group_Id() As Long
        Public GroupName() As String
        Public Under_GrpName() As String
        ''' <summary>
        ''' Decimal keeps base-10 amounts exact, while Credit, Debit and CreditLimit below are
        ''' Double, where 0.1 + 0.2 gives 0.30000000000000004. An expression that mixes Decimal with
        ''' Double is evaluated as Double in Visual Basic, so that exactness is lost.
        ''' </summary>
        Public OpeningBal() As Decimal
        Public PANNo() As String
        Public STNo() As String
        Public GSTNo() As String
        Public OpeningDate() As String
        Public AccNo() As String
        Public AccBranch() As String
        Public IFSCCode() As String
        Public MICRCode() As String
        Public SwiftCode() As String
        Public Promotional() As String 'Prmotional
        Public Credit() As Double
        Public Debit() As Double
        ''' <summary>
        ''' Balance holds text while Credit and Debit are Double, so arithmetic on it needs an
        ''' explicit conversion such as CDbl. CDbl throws InvalidCastException for text that is not
        ''' a number.
        ''' </summary>
        Public Balance() As String
        Public CreditLimit() As Double
        Public userID() As Long
        Public Customer_Log() As String
        Public IssueDate() As String
        Public ExpiryDate() As String
        Public Bank() As String
        ''' <summary>
        ''' Ret is one flag for the whole set of arrays, not one flag per element, and it reads
        ''' False until it is set.
        ''' </summary>
        Public Ret As Boolean
    End Structure

    ''' <summary>
    ''' In this scalar record, String fields start as Nothing, Long fields as 0 and Boolean fields
    ''' as False. An instance declared with Dim and never filled therefore reads as Nothing or zero
    ''' instead of failing.
    ''' </summary>
    Public Structure ELMEVEX_Customer_UserType
        Public User_Id As Long
        Public User_Name As String
        Public User_Code As String
        Public Password As String
        Public Department As String
        Public Designation As String
        Public Emailid As String
        Public EmailPassword As String
        Public SMTPServer As String
        ''' <summary>
        ''' A Long can hold any port number, but TCP ports run only from 0 to 65535, and the field
        ''' itself does not restrict values to that range.
        ''' </summary>
        Public SMTPPort As Long
        Public SSLRequired As Boolean
        Public Phone As String
        Public CC_EmailId As String
        Public User_Active As String
        Public Special_User As String
        Public SalesMan As String
        ''' <summary>
        ''' Customer_Log is a Long here but a String array in ELMEVEX_CustomerTypeMulti, so copying
        ''' between the two needs CLng or CStr.
        ''' </summary>
        Public Customer_Log As Long
        Public CustomerName As String
        Public Branch_Log As Long
        Public BranchName As String
        Public AdminUser As String
        Public Auth_User As String
        Public Trans_Alert_Reqd As String
        Public SalesInvAlert As String
        Public PhoneNo As String
        Public MobileNo As String
        Public Approval2 As String
        Public Approval3 As String
        Public Indend As String
        Public ccmailid As String
        Public CustomerHo_Name As String
        Public CustomerHo_Id As Long
        Public Ret As Boolean
    End Structure

    ''' <summary>
    ''' As in the other array structures, copying an instance copies only the array references.
    ''' Writing an element through the copy changes what the original sees, while ReDim on the copy
    ''' replaces only the copy's array.
    ''' </summary>
    Public Structure ELMEVEX_DC_NO_Help_Multi_New
        Public DCNoid() As Long
        Public DCNo() As Long
        Public CustomerId() As Long
        Public BillDate() As String
        Public Qty() As Double
        Public Customer_name() As String
        Public Placeofsupply() As String
        Public phone() As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' Several field names match ELMEVEX_DISpatch_NO_Help, but here they are arrays, and some names
    ''' differ. The driver contact is Driver_Contact_Number here and Driver_Contact_No there. This
    ''' type also adds DCid, CUSId, CUS_Name, Invno and DPDetailid, so mapping between the two has
    ''' to go field by field.
    ''' </summary>
    Public Structure ELMEVEX_DISpatch_NO1_Help
        Public DPNoid() As Long
        Public DPNo() As Long
        Public DCid() As Long
        Public DCNo() As Long
        Public UserId() As Long
        Public CUSId() As Long
        Public CUS_Name() As String
        Public BillDate() As String
        Public Qty() As Double
        Public USER_Name() As String
        Public PLACE() As String
        Public Driver_Contact_Number() As String
        Public Driver_Name() As String
        Public phone() As String
        Public remarks() As String
        Public Invno() As String
        Public DPDetailid() As Long
        Public Ret As Boolean
    End Structure

    ''' <summary>
    ''' This is a scalar record. BillDate is a String, so sorting or comparing on it compares
    ''' characters one by one, and "9" sorts after "10".
    ''' </summary>
    Public Structure ELMEVEX_DISpatch_NO_Help
        Public Dispatch_Id As Long
        Public Dispatch_No As Long
        Public DCNo As Long
        Public UserId As Long
        Public BillDate As String
        Public Qty As Double
        Public USER_Name As String
        Public Vechile As String
        Public phone As String
        Public Type As String
        Public Driver_Name As String
        Public remarks As String
        Public Driver_Contact_No As String
        Public Transport_Id As Long
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' The dates in this record, Debit_Note_Date and ApproveDate, are Strings. Any parsing and any
    ''' format rule therefore happen where the values are produced or read, not in the type.
    ''' </summary>
    Public Structure ELMEVEX_DebitNoteType
        Public Debit_Note_Id As Long
        Public Debit_Note_No As Long
        Public Debit_Note_Date As String

        Public Supplier_Id As Long
        Public Supplier_Code As Long
        Public Supplier_Name As String

        Public Remarks As String
        Public Branch_Id As Long
        ''' <summary>
        ''' A Char defaults to ChrW(0), not to an empty string. CChar applied to a longer string
        ''' keeps only its first character, so CChar("Yes") stores "Y".
        ''' </summary>
        Public Approve As Char
        Public ApproveDate As String
        Public Approve_By As Long
        Public Branch_Name As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' This record carries both Branch_Id/Branch_Name and CBranch_Id/CBranch_Name, and both
    ''' WareHouse/WareHouse_Id and WarehouseID/WarehouseName. These are separate fields with no link
    ''' between them, so setting one pair leaves the other at its default.
    ''' </summary>
    Public Structure ELMEVEX_DeliveryChellanType
        Public Delivery_Chellan_Id As Long
        Public Prefix As String
        Public Delivery_Chellan_No As Long
        Public Delivery_Chellan_Date As String

        Public Customer_Id As Long
        Public Customer_Name As String
        Public Customer_Code As String
        Public Consignee_Id As Long
        Public Consignee_Name As String
        Public Consignee_Code As String
        Public Remarks As String
        Public Total_Amount As Double

        Public Branch_Id As Long
        Public CBranch_Id As Long
        Public CBranch_Name As String
        Public Type As String
        Public department As String
        Public BBranchName As String
        Public Fiscal_Year As String
        Public Branch_Name As String
        Public WareHouse As String
        Public WareHouse_Id As Long

        ''' <summary>
        ''' CURRENCY_ID and CURRENCY_DESC are independent. Changing the id does not refresh the
        ''' text, and EXCHANGE_RATE below is not applied to any amount inside the type.
        ''' </summary>
        Public CURRENCY_ID As Long
        Public CURRENCY_DESC As String
        Public DCReturn_Id As Long

        Public DRR_No As Long
        Public DRR_Date As String
        Public DC_ID As Long

        Public WarehouseID As Long
        Public WarehouseName As String
        Public DeliveryNote As String
        Public DeliveryType As String

        Public Order_Ref_Num As String
        Public Order_Ref_date As String
        Public EXCHANGE_RATE As Double
        Public add1 As String
        Public add2 As String
        Public PO_No As String
        Public Po_Date As String

        Public RoundOff As String
        Public RoundOffAmt As Double
        Public CPerson As String
        Public CContactNo As String

        Public OrderedBy As String
        Public DispatchedBy As String

        Public GetProductFromPi As String
        Public GetProductFromQuotation As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' This record repeats some of ELMEVEX_DeliveryChellanType's fields with the same names: the
    ''' Delivery_Chellan fields, the Customer fields, Branch_Name, Type and CURRENCY_ID. Those
    ''' values can be copied across name for name, except Total_Amount, whose type differs.
    ''' </summary>
    Public Structure ELMEVEX_DeliveryChellanheaderType
        Public Delivery_Chellan_Id As Long
        Public Delivery_Chellan_No As Long
        Public Delivery_Chellan_Date As String

        Public Customer_Id As Long
        Public Customer_Name As String
        Public Customer_Code As String
        Public DC_PO_NO As Long
        Public Dispatch_From_Id As Long
        Public Branch_Name As String
        Public Type As String
        ''' <summary>
        ''' Total_Amount is a Long here, but a Double in ELMEVEX_DeliveryChellanType. Copying across
        ''' needs CLng, which rounds half to even, so 12.5 becomes 12, 13.5 becomes 14, and the
        ''' fraction is lost.
        ''' </summary>
        Public Total_Amount As Long
        Public CURRENCY_ID As Long


        'Eway bill status
        Public E_WaybillStatus As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' DispatchId, DISPATCH and DispatchIdName are independent fields, and none is derived from
    ''' another within the type, so each must be assigned separately.
    ''' </summary>
    Public Structure ELMEVEX_Delivery_NO_Help
        Public Dc_Nfy_Id As Long
        Public Dc_Nfy_No As Long
        Public DispatchId As Long
        Public BillDate As String
        Public DISPATCH As Long
        Public DispatchIdName As String
        Public Qty As Double
        Public remarks As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' Active is a String rather than a Boolean, so any test on it compares text. Under the default
    ''' Option Compare Binary that comparison is case-sensitive, and "Y" and "y" differ.
    ''' </summary>
    Public Structure ELMEVEX_DriverType
        Public Driver_ID As Long
        Public Driver_code As Long
        Public Driver_Name As String
        ''' <summary>
        ''' The contact number is kept as text, so a leading zero or a "+" sign survives, which a
        ''' numeric type would drop.
        ''' </summary>
        Public Driver_Contact_Number As String
        Public Active As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' CustomerId is a String here, unlike the Long customer ids in the other records, so copying
    ''' an id in or out needs CStr or CLng. STATE_ID, STATE_CODE and STATE_NAME are separate fields
    ''' that nothing keeps in step.
    ''' </summary>
    Public Structure ELMEVEX_EnquiryType
        Public ENQUIRY_ID As Long
        Public ENQUIRY_NO As Long
        Public ENQUIRY_DATE As String
        Public COMPANY_ID As Long
        Public BRANCH_ID As Long
        Public CUSTOMER_NAME As String
        Public CONTACT_PERSON As String
        Public ADDRESS1 As String
        Public ADDRESS2 As String
        ''' <summary>
        ''' PINCODE is stored as text, so a value such as "012345" keeps its leading zero.
        ''' </summary>
        Public PINCODE As String
        Public CITY As String
        Public STATE_ID As Long
        Public STATE_CODE As String
        Public STATE_NAME As String
        Public COUNTRY As String
        Public EMAIL_ID As String
        Public FileName As String
        Public fileType As String
        Public Remarks As String
        Public TotalAmt As Double
        Public FiscalYear As String
        Public PHONE As String
        Public MOBILE As String
        Public EnqStatus As String
        Public CustomerType As String
        Public CustomerId As String
        Public Ret As Boolean

    End Structure

    'Eway bill header
    Public Structure ELMEVEX_EwaybillDetails
        ''' <summary>
        ''' Apart from SalesBillId and Ret, every field here is a String, including Distance and
        ''' TransDocDt. Numeric checks or arithmetic on them need a conversion first. Sales_Bill_No
        ''' is a String here but a Long array in ELMEVEX_PaymentReceiptSalesBillMultipleType.
        ''' </summary>
        Public SalesBillId As Long
        Public Sales_Bill_No As String
        Public AckNo As String
        Public Irn As String
        Public E_InvoiceStatus As String
        Public E_WaybillStatus As String
        Public TransId As String
        Public TransName As String
        Public TransMode As String
        ''' <summary>
        ''' CDbl("120.5") gives 120.5, and text that is not a number throws InvalidCastException, so
        ''' a failed conversion has to be handled wherever this value is used as a number.
        ''' </summary>
        Public Distance As String
        Public TransDocNo As String
        Public TransDocDt As String
        Public VehNo As String
        Public VehType As String
        Public EwbNo As String
        Public PinCode As String
        Public DisCityName As String
        Public DisStateName As String
        Public DisStateCode As String
        Public Delivery_Chellan_No As String
        Public Customer_Name As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' In this array structure, Ret sits between ProcessRate and the quotation arrays rather than
    ''' last. Code reaches members by name, so that position changes nothing in reads or writes.
    ''' </summary>
    Public Structure ELMEVEX_FromQuotationDetailsTypeMutli
        Public Product_Details_Id() As Long
        Public Product_Details_Description() As String
        Public Product_Details_Code() As Long
        Public Category_Id() As Long
        Public Category_Description() As String
        Public UOM_Id() As Long
        Public UOM_Description() As String
        Public Tax_Id() As Long 'tax
        Public Tax_Description() As String 'tax
        Public Tax_Percentage() As Double
        Public Brand_Id() As Long
        Public Purchase_Rate() As Double
        Public Sales_Rate() As Double
        Public VAT_Percentage() As Double
        Public Openning_Balance() As Long
        Public Purchase_Qty() As Long
        Public Sales_Qty() As Long
        Public Qty_On_Hand() As Long
        Public Active() As String
        Public ItemCode() As String
        Public Brand() As String
        Public CheckBoxSerialNo() As String
        Public WarrantyYears() As String
        Public WarrantyMonths() As String
        ''' <summary>
        ''' Quantity and SaleQty are Long, while Quotation_Qty and ConQty are Double. A fractional
        ''' quotation quantity such as 2.5 becomes 2 when moved into Quantity with CLng.
        ''' </summary>
        Public Quantity() As Long
        Public SaleQty() As Long
        Public Customer_Id() As Long
        Public DRR_No() As Long
        Public DRR_Date() As String
        Public DC_ID() As Long
        Public Remarks() As String
        Public Fiscal_Year() As String
        Public ReturnQty() As Long
        Public CheckG() As String
        Public ConQty() As Double
        Public Snd_UOM() As Long
        Public SUOM_Description() As String 'secondary items
        Public Sec_Purchase_Rate() As Double
        Public ProcessRate() As Double
        Public Ret As Boolean
        Public Quotationno() As Long
        Public Quoatatiodate() As String
        Public Quotation_Rate() As Double
        Public Quotation_Qty() As Double
        ''' <summary>
        ''' Each element holds a single character and defaults to ChrW(0) once the array has been
        ''' sized.
        ''' </summary>
        Public UOMtype() As Char
    End Structure
    ''' <summary>
    ''' This wrapper holds one text value and Ret, so the two travel together as a single value.
    ''' </summary>
    Public Structure ELMEVEX_HsnCodeType
        Public PHSNCode As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' This scalar record mixes ids, names and amounts. Branch, Warehouse and Currency each come as
    ''' an id plus a separate text field that nothing keeps in step, and Sales_Bill_No is a Long
    ''' while Sales_Bill_Date is a String.
    ''' </summary>
    Public Structure ELMEVEX_ItemReturnCust
        Public Return_id As Long
        Public Return_no As Long
        Public Return_date As String
        Public Sales_Bill_Date As String
        Public company_id As Long
        Public Branch_id As Long
        Public Branch_Name As String
        Public Customer_id As Long
        Public Customer_Name As String
        Public Warehouse_id As Long
        Public Warehouse_Name As String
        Public CurrencyId As Long
        Public Currency As String
        Public EXCHANGE_RATE As Double
        Public VAT_Amount As Double
        Public Total_Amount As Double
        Public Discount_Amount As Double
        Public Net_Amount As Double
        Public Sales_id As Long
        Public Sales_Bill_No As Long
        Public Remarks As String
        ''' <summary>
        ''' DutyAmt is the only Long among amounts that are otherwise Double, so a fractional duty
        ''' converted with CLng is rounded. For example, 10.75 is stored as 11.
        ''' </summary>
        Public DutyAmt As Long
        Public StateCode As String
        Public RoundOff As String
        Public RoundOffAmt As Double
        Public RoundOffId As Long

        'Einvoice status
        Public CN_Einvoice_Staus As String

        Public Updated_In_Tally As String
        Public Cancellation As String
        Public Round_off_status As String
        Public CNType As String
        Public IGSTApplicable As String
        'registertype
        Public RegisterType As String
        Public OnAccount As Long
        Public Return_DiscAmt As Double
        Public Return_Discid As Long
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Voucher_No is a String, so voucher numbers compare as text and "9" sorts after "10".
    ''' Posting_Date and Voucher_Date are separate String fields.
    ''' </summary>
    Public Structure ELMEVEX_JournalType
        Public JournalId As Long
        Public Voucher_No As String
        Public Voucher_Date As String
        Public Posting_Date As String
        Public DebitAmount As Double
        Public CreditAmount As Double
        Public Narration As String
        Public PaidDebitAmt As Double
        Public PaidCreditAmt As Double
        Public Updated_In_Tally As String
        Public Fiscal_year As String
        ''' <summary>
        ''' JvDtlId is a Double. Whole numbers are exact in a Double only up to
        ''' 9,007,199,254,740,992 (2^53), and larger Long values may not round-trip unchanged.
        ''' </summary>
        Public JvDtlId As Double
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Category and Product are Long fields rather than names, and MOQ is a Double, so a fractional
    ''' value such as 0.5 is kept.
    ''' </summary>
    Public Structure ELMEVEX_MOQNewType
        Public MOQ_Id As Long
        Public Branch_Id As Long
        Public Branch_Name As String
        Public Category As Long
        Public Product As Long
        Public MOQ As Double
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Although the name is similar to ELMEVEX_MOQNewType, this record holds company, branch,
    ''' opening-date and warehouse fields and has no quantity field at all.
    ''' </summary>
    Public Structure ELMEVEX_MOQType
        Public company_id As Long
        Public Branch_Id As Long
        Public Branch_NAME As String
        Public Company_NAME As String
        Public Opening_date As String
        Public WareHouseId As Long
        Public WareHouseName As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' SerialDate and ExpiryDate are String arrays, so ordering on them compares characters and not
    ''' calendar values. TransferId and BranchId are separate Long arrays.
    ''' </summary>
    Public Structure ELMEVEX_MTReceipt_multitype
        Public SerialId() As Long
        Public ProductId() As Long
        Public SerialNo() As String
        Public BranchId() As Long
        Public Type() As String
        Public SerialDate() As String
        Public ExpiryDate() As String
        Public TransferId() As Long
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' Transfer_Qty is a String in this scalar record but a Double array in
    ''' ELMEVEX_MaterialTransMulti, so moving a value between them needs CDbl or CStr.
    ''' </summary>
    Public Structure ELMEVEX_MaterialTrans
        Public Category_Id As Long
        Public Category_Description As String
        Public Product_Id As Long
        Public Product_Details_Description As String
        Public UOM_Id As Long
        Public UOM_Description As String
        Public Transfer_Qty As String
        Public CheckBoxSerialNo As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' This type holds the plain quantity and unit arrays (UOM_Id, Transfer_Qty, ReceiptQty) side
    ''' by side with the Act_ arrays (Act_UOM, Act_StockQty, ActTransQty, ActRecQty), plus Snd_UOM
    ''' and ConQty. The structure performs no conversion between them, so any relation between the
    ''' sets is up to the code that fills them.
    ''' </summary>
    Public Structure ELMEVEX_MaterialTransMulti
        Public Category_Id() As Long
        Public Category_Description() As String
        Public Product_Id() As Long
        Public Product_Details_Description() As String
        Public UOM_Id() As Long
        Public UOM_Description() As String
        Public Transfer_Qty() As Double
        Public CheckBoxSerialNo() As String
        Public Snd_UOM() As Long
        Public SUOM_Description() As String
        Public ReceiptQty() As Double
        Public ConQty() As Double
        Public Act_UOM() As Long
        Public Act_StockQty() As Double
        Public ActTransQty() As Double
        Public ActRecQty() As Double
        Public ActUOM_Description() As String
        Public ItemCode() As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Ret is declared before the three warehouse fields. Members are reached by name, so this
    ''' order has no effect in use. Mt_Return_Id and Return_Id are two separate Long fields.
    ''' </summary>
    Public Structure ELMEVEX_MaterilaTrasRecSearch
        Public Mt_Return_Id As Long
        Public FromBranch_Id As Long
        Public Branch_Name As String
        Public Tr_No As Long
        Public Tr_Date As String
        Public Mtr_No As Long
        Public Mtr_Date As String
        Public Remarks As String
        Public Return_Id As Long
        Public Ret As Boolean
        Public WareHouse As String
        Public WareHouse_Id As Long
        Public FromWareHouse_Name As String
    End Structure
    ''' <summary>
    ''' FromWarehouseid and FromWarehouseName, and likewise Tobranch_Id and Warehouse_Name, are set
    ''' independently. Changing an id does not update its text.
    ''' </summary>
    Public Structure ELMEVEX_MaterilaTrasReceipt
        Public Return_Id As Long
        Public Mtr_No As Long
        Public Mtr_Date As String
        Public FromWarehouseid As Long
        Public FromWarehouseName As String
        Public Tobranch_Id As Long
        Public Warehouse_Name As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Order_Quantity, Received_Quantity and Ret_Qty are Long here, while
    ''' ELMEVEX_MatrialReturnGridMulti holds Order_Quantity and Received_Quantity as Double. A value
    ''' such as 7.5 becomes 8 when copied back with CLng, which rounds half to even.
    ''' </summary>
    Public Structure ELMEVEX_MatrialReturnGrid
        Public Category_Id As Long
        Public Category_Description As String
        Public Product_Details_Id As Long
        Public Product_Details_Description As String
        Public UOM_Id As Long
        Public UOM_Description As String
        Public Order_Quantity As Long
        Public Received_Quantity As Long
        Public Ret_Qty As Long
        Public CheckBoxSerialNo As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' This is the widest array structure in the class. It carries rates, discount and tax arrays
    ''' (GSTPer and the SGST, IGST and Excise arrays) and several return quantities. Ret_Qty is Long
    ''' while SecReturn_Qty, PurPriRetQty and UpdateRetQty are Double, so similar quantities need
    ''' different conversions depending on which array holds them.
    ''' </summary>
    Public Structure ELMEVEX_MatrialReturnGridMulti
        Public Category_Id() As Long
        Public Category_Description() As String
        Public Product_Details_Id() As Long
        Public Product_Details_Description() As String
        Public P_hsnCode() As String
        Public UOM_Id() As Long
        Public UOM_Description() As String
        Public Order_Quantity() As Double
        Public Received_Quantity() As Double
        Public Ret_Qty() As Long
        Public CheckBoxSerialNo() As String
        Public Snd_UomId() As Long
        ''' <summary>
        ''' ConQty is Long here but Double in ELMEVEX_MaterialTransMulti,
        ''' ELMEVEX_FromQuotationDetailsTypeMutli and ELMEVEX_PITypeMutli. A fractional value
        ''' converted with CLng is rounded, so 1.5 becomes 2.
        ''' </summary>
        Public ConQty() As Long
        Public secUOM_Description() As String
        Public RateinAED() As Double
        Public PriRate() As Double
        Public SecRate() As Double
        Public TaxId() As Long
        Public Tax_Description() As String
        Public VAT_Percentage() As Double
        Public Discount_Percentage() As Double
        Public SecReturn_Qty() As Double
        Public PurPriRetQty() As Double
        Public PurSecRetQty() As Double
        ''' <summary>
        ''' PurNo is an Integer array, while most numbers elsewhere are Long. Assigning a Long above
        ''' 2,147,483,647 throws OverflowException.
        ''' </summary>
        Public PurNo() As Integer
        Public Act_UOM() As Long
        Public Act_Rate() As Double
        Public Act_RecQty() As Double
        Public ActualUOMDesc() As String
        Public ItemCode() As String
        Public Ret As Boolean
        ''' <summary>
        ''' Product_Details_Code is a String array here but a Long array in
        ''' ELMEVEX_FromQuotationDetailsTypeMutli and ELMEVEX_PITypeMutli, so copying between them
        ''' needs a conversion per element.
        ''' </summary>
        Public Product_Details_Code() As String
        Public ExciseId() As Long
        Public ExcisePer() As Double
        Public DiscAmt() As Double
        Public ExciseLedger() As String
        Public UpdateRetQty() As Double
        Public GSTPer() As Double
        Public SGSTId() As Long
        Public SGSTLedger() As String
        Public SGSTPer() As Double
        Public IGSTId() As Long
        Public IGSTLedger() As String
        Public IGSTPer() As Double
        Public Pri_ReturnedRate() As Double
    End Structure
    ''' <summary>
    ''' This scalar record holds RoundOff (String), RoundOffAmt (Double), RoundoffId (Long) and
    ''' Round_off_status (String) as four independent fields. Mr_Date, GRN_Date and PurInvDate are
    ''' all Strings.
    ''' </summary>
    Public Structure ELMEVEX_MatrialReturnGridSearch
        Public Branch_Id As Long
        Public Branch_Name As String
        Public Supplier_Id As Long
        Public Customer_Name As String
        Public Mr_No As Long
        Public Mr_Date As String
        Public GRN_Id As Long
        Public GRN_Date As String
        Public Remarks As String
        Public Company_Id As Long
        Public PO_Receipt_No As Long
        Public Return_Id As Long
        Public Ret As Boolean
        Public WareHouse As String
        Public WareHouse_Id As Long

        'Master Info 

        Public CurrencyId As Long
        Public Currency As String
        Public EXCHANGE_RATE As Double
        Public VAT_Amount As Double
        Public Total_Amount As Double
        Public Discount_Amount As Double
        Public Net_Amount As Double

        Public PBType As String
        Public ExciseAmt As Double
        Public RoundOff As String
        Public RoundOffAmt As Double
        Public RoundoffId As Long
        Public Updated_In_Tally As String
        Public Round_off_status As String
        'registertype
        Public RegisterType As String

        Public IGSTApplicable As String

        Public StateCode As String
        Public DNType As String
        Public PurInvNo As Long
        Public PurInvDate As String
        Public OnAccount As Long
        Public MaterialReturn_DiscAmt As Double
        Public MaterialReturn_Discid As Long

    End Structure
    ''' <summary>
    ''' BillNo is a Long array, so only numeric bill numbers fit here. Amount, UpdateReceivedAmt and
    ''' UpdatePaidAmt are separate Double arrays, and nothing in the type sums or compares them.
    ''' </summary>
    Public Structure ELMEVEX_OpeningBalDetailMultiHelp
        Public OpenDtlId() As Long
        Public BillNo() As Long
        Public CustomerId() As Long
        Public BillDate() As String
        Public Amount() As Double
        Public Type() As String
        Public UpdateReceivedAmt() As Double
        Public UpdatePaidAmt() As Double
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Order_No is a String while PO_No in ELMEVEX_POType is a Long. Approve is a Char here but a
    ''' String in ELMEVEX_POType, so copying approval values between the two needs CChar or CStr.
    ''' </summary>
    Public Structure ELMEVEX_OrderType
        Public Order_Id As Long
        Public Order_No As String
        Public Delivery_Date As String
        Public Order_Date As String

        Public Customer_Id As Long
        Public Customer_Name As String
        Public Customer_Code As String
        Public Remarks As String
        Public Total_Amount As Double
        Public Discount_Amount As Double
        Public VAT_Amount As Double
        Public CST_Amount As Double
        Public Net_Amount As Double
        Public Delivery_At As String
        Public Cust_PO_Ref As String
        Public Cust_PO_Ref_dt As String

        'Master Information
        Public CurrencyId As Long
        Public Currency As String
        Public EXCHANGE_RATE As Double
        Public Branch_Id As Long
        Public CBranch_Id As Long
        Public CBranch_Name As String
        Public SalesMan_Id As Long
        Public SalesMan As String
        Public User_Name As String
        Public User_Id As Long
        Public So_TransType As String
        Public SoInvoiceType As String
        Public PIRef_No As String
        Public PIRef_Date As String
        Public LPO_Id As Long
        ''' <summary>
        ''' DutyAmt is a Double here, while the field of the same name in ELMEVEX_ItemReturnCust is
        ''' a Long. Moving a value from here to there rounds it to a whole number.
        ''' </summary>
        Public DutyAmt As Double
        Public RoundoffAmt As Double
        Public RoundOff As String
        Public Approve As Char
        Public ApproveDate As String
        Public Approve_By As Long
        Public PORefId As Long
        Public registertype As String
        Public igstapplicable As String
        Public RoundOffstatus As String
        Public Departid As Long
        Public Department As String
        Public Branch As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' Customer_Code is a Long array here while ELMEVEX_OrderType.Customer_Code is a String.
    ''' Filling this array from that record needs CLng per element, which fails on non-numeric
    ''' codes.
    ''' </summary>
    Public Structure ELMEVEX_OrderTypeMulti
        Public Order_Id() As Long
        Public Order_No() As String
        Public Delivery_Date() As String
        Public Order_Date() As String
        Public Customer_Id() As Long
        Public Customer_Name() As String
        Public Branch_Name() As String
        Public Customer_Code() As Long
        Public Remarks() As String
        Public Total_Amount() As Double
        Public Discount_Amount() As Double
        Public VAT_Amount() As Double
        Public CST_Amount() As Double
        Public Net_Amount() As Double
        Public Delivery_At() As String
        Public Cust_PO_Ref() As String
        Public Cust_PO_Ref_dt() As String
        Public roundoff() As String
        Public roundOffAmt() As Double
        Public IGSTApplicable() As String
        Public Branch_Id() As Long
        ''' <summary>
        ''' BillDisc is a Long array, so a discount of 2.5 stored through CLng becomes 2.
        ''' ELMEVEX_ProInvTypeMulti holds BillDisc as Double instead.
        ''' </summary>
        Public BillDisc() As Long
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' OtherChargers and OtherChargersAed are separate Double fields, and EXCHANGE_RATE is not
    ''' applied to either of them within the type. Approve is a Char, as in ELMEVEX_OrderType.
    ''' </summary>
    Public Structure ELMEVEX_PIType
        Public Quotation_Id As Long
        Public Quotation_No As Long
        Public Quotation_Date As String
        Public Customer_Id As Long
        Public Customer_Code As String
        Public Customer_Name As String
        Public Branch_Id As Long
        Public RefNo As String
        Public Remarks As String
        Public Payment As String
        Public Delivery As String
        Public Tax As String
        ''' <summary>
        ''' TotalAmount, VatAmount and NetAmount are Strings. Using + on two Strings joins the text,
        ''' so "10" + "5" gives "105" unless the values are converted first.
        ''' </summary>
        Public TotalAmount As String
        Public VatAmount As String
        Public NetAmount As String
        Public CurrencyId As Long
        Public Currency As String
        Public Branch_Name As String
        Public User_Name As String
        Public User_Id As Long
        Public EXCHANGE_RATE As Double
        Public Approve As Char
        Public ApproveDate As String
        Public Approve_By As Long
        Public BankID As Long
        Public BankName As String
        Public OtherChargers As Double
        Public OtherChargersAed As Double
        Public QuoType As String
        Public ExciseAmt As Double
        Public Dis_Amt As Double
        Public Lpono As String
        Public LpoDate As String
        Public department As String
        Public CusBranch As String
        Public CusBranchid As Long
        Public RoundOff As String
        Public RoundoffAmt As Double
        Public PayMode As String
        Public Paydetails As String
        Public Warehouse_id As Long
        Public Warehouse_Name As String
        Public igstapplicable As String
        Public RegisterType As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' This type repeats every array of ELMEVEX_FromQuotationDetailsTypeMutli with the same name
    ''' and type. It adds P_HsnCode, DutyPer, DutyLedger, DisPer, ExciseId, DisAmt, VatLedger,
    ''' Lpono, LpoDate, Act_UOMId, Act_UOMDes, Quotation_Id, OtherDesc, Amount, mrpRate, ProductMRP
    ''' and Quotation_Detail_Id. The two types are not assignable to each other, so copying goes
    ''' array by array. Assigning one array to another, such as A.Quantity = B.Quantity, makes both
    ''' structures share that single array.
    ''' </summary>
    Public Structure ELMEVEX_PITypeMutli
        Public Product_Details_Id() As Long
        Public Product_Details_Description() As String
        Public Product_Details_Code() As Long
        Public P_HsnCode() As String
        Public Category_Id() As Long
        Public Category_Description() As String
        Public UOM_Id() As Long
        Public UOM_Description() As String
        Public Tax_Id() As Long 'tax
        Public Tax_Description() As String 'tax
        Public Tax_Percentage() As Double
        Public Brand_Id() As Long
        Public Purchase_Rate() As Double
        Public Sales_Rate() As Double
        Public VAT_Percentage() As Double
        Public Openning_Balance() As Long
        Public Purchase_Qty() As Long
        Public Sales_Qty() As Long
        Public Qty_On_Hand() As Long
        Public Active() As String
        Public ItemCode() As String
        Public Brand() As String
        Public CheckBoxSerialNo() As String
        Public WarrantyYears() As String
        Public WarrantyMonths() As String
        Public Quantity() As Long
        Public SaleQty() As Long
        Public Customer_Id() As Long
        Public DRR_No() As Long
        Public DRR_Date() As String
        Public DC_ID() As Long

        Public Remarks() As String
        Public Fiscal_Year() As String
        Public ReturnQty() As Long
        Public CheckG() As String
        Public ConQty() As Double

        Public Snd_UOM() As Long
        Public SUOM_Description() As String 'secondary items
        Public Sec_Purchase_Rate() As Double
        Public ProcessRate() As Double
        Public Ret As Boolean
        Public Quotationno() As Long
        Public Quoatatiodate() As String
        Public Quotation_Rate() As Double
        Public Quotation_Qty() As Double
        Public UOMtype() As Char
        Public DutyPer() As Double
        Public DutyLedger() As String

        Public DisPer() As Double
        Public ExciseId() As Long

        Public DisAmt() As Double

        Public VatLedger() As String


        'lponumber
        Public Lpono() As String
        Public LpoDate() As String


        Public Act_UOMId() As Long
        Public Act_UOMDes() As String

        Public Quotation_Id() As Long
        Public OtherDesc() As String
        Public Amount() As Double
        Public mrpRate() As Double
        Public ProductMRP() As Double
        Public Quotation_Detail_Id() As Long

    End Structure
    ''' <summary>
    ''' Each field here has the same name and type as in ELMEVEX_PIType, so a header can be filled
    ''' from a full record name for name without conversion.
    ''' </summary>
    Public Structure ELMEVEX_PIheaderType
        Public Quotation_Id As Long
        Public Quotation_No As Long
        Public Quotation_Date As String
        Public Customer_Id As Long
        Public Customer_Code As String
        Public Customer_Name As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' This type contains every array of ELMEVEX_POReceiptTypeMulti with the same types, plus
    ''' POType, ExciseAmt, Roundoff, RoundAmt, Registertype and Roundoffstatus. Code written against
    ''' either type can read the shared names the same way.
    ''' </summary>
    Public Structure ELMEVEX_POReceiptMultiType
        Public PO_Receipt_Id() As Long
        Public PO_Receipt_No() As Long
        Public PO_Receipt_Date() As String
        Public DC_No() As String
        Public DC_Date() As String
        Public Supplier_Id() As Long
        Public Supplier_Code() As Long
        Public Supplier_Name() As String
        Public Remarks() As String
        Public Total_Amount() As Double
        Public Net_Amount() As Double
        Public Update_Bill_Amount() As Double
        Public Update_Debit_Note_Amount() As Double
        Public SpecialDiscountAmount() As Double
        Public Product_Details_Id() As Long
        Public PurBill_Raised() As String
        Public Branch_Id() As Long
        Public Branch_Name() As String
        Public Ret As Boolean
        Public LandingCost() As Double
        Public PO_Detail_Id() As Long
        Public PO_No() As Long
        Public Customer_Name() As String
        Public PO_Id() As Long
        Public Currency() As String
        Public GRNType() As String
        Public CURRENCY_ID() As Long
        Public Total_Amount_AED() As Double
        Public Discount_Amount_AED() As Double
        Public VAT_Amount_AED() As Double
        Public Net_Amount_AED() As Double
        Public EXCHANGE_RATE() As Double
        Public Product_Details_Description() As String
        Public WarehouseID() As Long
        Public WarehouseName() As String

        Public POType() As String
        ''' <summary>
        ''' ExciseAmt is a String array here, unlike the Double ExciseAmt of ELMEVEX_POType and
        ''' ELMEVEX_PIType. Adding these values needs CDbl per element, and + on two Strings joins
        ''' text.
        ''' </summary>
        Public ExciseAmt() As String
        Public Roundoff() As String
        Public RoundAmt() As Double
        Public Registertype() As String
        Public Roundoffstatus() As String
    End Structure
    ''' <summary>
    ''' This scalar record has the same fields as ELMEVEX_POReceiptMultiType, each holding one value
    ''' instead of an array.
    ''' </summary>
    Public Structure ELMEVEX_POReceiptType
        Public PO_Receipt_Id As Long
        Public PO_Receipt_No As Long
        Public PO_Receipt_Date As String
        Public DC_No As String
        Public DC_Date As String
        Public Supplier_Id As Long
        Public Supplier_Code As Long
        Public Supplier_Name As String
        Public Remarks As String
        Public Total_Amount As Double

        'GRN Amount varies from multiple PO can combine ro single Grn so this field store the sum of all po's net amount
        Public Net_Amount As Double
        Public Update_Bill_Amount As Double
        Public Update_Debit_Note_Amount As Double
        Public SpecialDiscountAmount As Double
        Public Product_Details_Id As Long
        Public PurBill_Raised As String
        Public Branch_Id As Long
        Public Branch_Name As String

        Public Ret As Boolean

        Public LandingCost As Double
        Public PO_Detail_Id As Long

        Public PO_No As Long
        Public Customer_Name As String
        Public PO_Id As Long
        Public Currency As String
        Public GRNType As String
        Public CURRENCY_ID As Long

        Public Total_Amount_AED As Double
        Public Discount_Amount_AED As Double
        Public VAT_Amount_AED As Double
        Public Net_Amount_AED As Double
        Public EXCHANGE_RATE As Double
        ''' <summary>
        ''' This field has no As clause, unlike its neighbours, so it takes the default type Object
        ''' and accepts a value of any type.
        ''' </summary>
        Public Product_Details_Description
        Public WarehouseID As Long
        Public WarehouseName As String
        Public POType As String
        Public ExciseAmt As String
        Public Roundoff As String
        Public RoundAmt As Double
        Public Registertype As String
        Public Roundoffstatus As String
    End Structure
    Public Structure ELMEVEX_POReceiptTypeMulti
        Public PO_Receipt_Id() As Long
        Public PO_Receipt_No() As Long
        Public PO_Receipt_Date() As String
        Public DC_No() As String
        Public DC_Date() As String
        Public Supplier_Id() As Long
        Public Supplier_Code() As Long
        Public Supplier_Name() As String
        Public Remarks() As String
        Public Total_Amount() As Double

        'GRN Amount varies from multiple PO can combine ro single Grn so this field store the sum of all po's net amount
        Public Net_Amount() As Double
        Public Update_Bill_Amount() As Double
        Public Update_Debit_Note_Amount() As Double
        Public SpecialDiscountAmount() As Double
        Public Product_Details_Id() As Long
        Public PurBill_Raised() As String
        Public Branch_Id() As Long
        Public Branch_Name() As String
        Public LandingCost() As Double
        Public PO_Detail_Id() As Long

        Public PO_No() As Long
        Public Customer_Name() As String
        Public PO_Id() As Long
        Public Currency() As String
        Public GRNType() As String
        Public CURRENCY_ID() As Long
        Public Total_Amount_AED() As Double
        Public Discount_Amount_AED() As Double
        Public VAT_Amount_AED() As Double
        Public Net_Amount_AED() As Double
        Public EXCHANGE_RATE() As Double
        Public Product_Details_Description() As String
        Public WarehouseID() As Long
        Public WarehouseName() As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Approve is a String here but a Char in ELMEVEX_OrderType, ELMEVEX_PIType and
    ''' ELMEVEX_DebitNoteType. ShipTo is a Long and ShiptoName a separate String, and the two are
    ''' set independently.
    ''' </summary>
    Public Structure ELMEVEX_POType
        Public PO_Id As Long
        Public PO_No As Long
        Public PO_Date As String
        Public Supplier_Id As Long
        Public Supplier_Name As String
        Public Supplier_Code As Long
        Public Remarks As String
        Public Total_Amount As Double
        Public Discount_Amount As Double
        Public VAT_Amount As Double
        Public CST_Amount As Double
        Public Net_Amount As Double
        Public Category_Id As Long
        Public Category_Description As String
        Public Product_Details_Id As Long
        Public Product_Details_Description As String
        Public CurrencyId As Long
        Public Currency As String
        Public Branch_Id As Long
        Public Branch_Name As String
        Public AmountinAED As Double
        Public EXCHANGE_RATE As Double
        Public Remarks2 As String
        Public Remarks3 As String
        Public PaymentTerms As String
        Public Reamrks4 As String
        Public DeliveryDate As String
        Public ShipTo As Long
        Public ExciseAmt As Double
        Public PoType As String
        Public ShiptoName As String
        Public Roundoff As String
        Public RoundOffAmt As Double
        Public Roundoffstatus As String
        Public Approvedate As String
        Public Approve As String
        Public ApprovedBy As Long
        Public Approveuser As String
        'registertype
        Public RegisterType As String
        Public Fiscal_Year As String
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' With_DCRate, Direct_Print, With_Inventory and Signature_Required are Strings, not Booleans,
    ''' so any test on them compares text. Under the default Option Compare Binary such a comparison
    ''' is case-sensitive.
    ''' </summary>
    Public Structure ELMEVEX_ParameterType
        Public Company_Id As Long
        Public With_DCRate As String
        Public Direct_Print As String
        Public Company_Name As String
        Public With_Inventory As String
        Public Signature_Required As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' This is a small scalar record. Net_Amt is a Double and PurDate is a String, so no date
    ''' arithmetic is possible without first converting it.
    ''' </summary>
    Public Structure ELMEVEX_PaymentApporvalReq
        Public PurId As Long
        Public PurNo As Long
        Public PurDate As String
        Public Net_Amt As Double
        Public Ret As Boolean
    End Structure
    Public Structure ELMEVEX_PaymentApporvalReqSearch
        Public PaymentReq_Id As Long
        Public PaymentReq_NO As Long
        Public PaymentReq_Date As String
        ''' <summary>
        ''' Against_Bill is a single Char here, while ELMEVEX_PaymentReceiptType holds AgainstBill
        ''' as a Boolean. Moving the value between them needs an explicit mapping, because CBool on
        ''' a Char is not accepted.
        ''' </summary>
        Public Against_Bill As Char
        Public Approve As Char
        Public ApproveDate As String
        Public Approve_By As Long
        Public Remarks As String
        Public TotalPay As Double
        Public Customer_Code As Long
        Public Customer_Name As String
        Public Ledger_Id As Long
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' CustomerCode is a String while BranchCode is a Long, so the two codes need different
    ''' handling when they are compared or converted.
    ''' </summary>
    Public Structure ELMEVEX_PaymentCollectionType
        Public PCSId As Long
        Public PCSNo As Long
        Public PCSDate As String

        Public CustomerId As Long
        Public CustomerName As String
        Public CustomerCode As String
        Public Remarks As String
        Public BranchId As Long
        Public BranchName As String
        Public BranchCode As Long
        Public Ret As Boolean

    End Structure
    ''' <summary>
    ''' Balance_Amount and Balance are two separate Double arrays, and neither is derived from
    ''' Net_Amount, Amount_Paid or Credit_Note_Amount inside the type. Sales_Bill_No is a Long array
    ''' here but a String in ELMEVEX_EwaybillDetails.
    ''' </summary>
    Public Structure ELMEVEX_PaymentReceiptSalesBillMultipleType
        Public Sales_Bill_No() As Long
        Public Sales_Bill_Id() As Long
        Public Prefix() As String
        Public Sales_Bill_Date() As String
        Public Customer_Id() As Long
        Public Customer_Name() As String
        Public Branch_Id() As Long
        Public Department() As String
        Public Order_Reference_No() As String
        Public Order_Reference_Date() As String
        Public Total_Amount() As Double
        Public Discount_Amount() As Double
        Public VAT_Amount() As Double
        Public CST_Amount() As Double
        Public Net_Amount() As Double
        Public Amount_Paid() As Double
        Public Balance_Amount() As Double
        Public Credit_Note_Amount() As Double
        Public Remarks() As String
        Public Type() As String
        Public Balance() As Double
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Payment_Receipt_No is a String with a separate Prefix field, so the two are not joined
    ''' inside the type. AgainstBill is a Boolean and defaults to False.
    ''' </summary>
    Public Structure ELMEVEX_PaymentReceiptType
        Public Payment_Receipt_Id As Long
        Public Payment_Receipt_No As String
        Public Prefix As String
        Public Payment_Receipt_Date As String
        Public Customer_Id As Long
        Public Customer_Name As String
        Public Customer_Code As String
        Public Mode_Of_Payment As String
        Public Payment_Receipt_Amount As Double
        Public Mode_Of_Payment_No As String
        Public Mode_Of_Payment_Date As String
        Public Bank_Name As String
        Public Deposit_Bank_Id As Long
        Public Deposit_Bank As String
        Public Remarks As String
        Public Type As String
        Public AgainstBill As Boolean
        Public Branch_Id As Long
        Public Branch_Name As String
        Public Pdc As String
        Public Paymode As String
        Public PdcDate As String
        Public UpdatedinTally As String


        Public Fiscal_Year As String
        Public Ret As Boolean
    End Structure
    ''' <summary>
    ''' Many names match ELMEVEX_PIType, here held as arrays. TotalAmount, VatAmount and NetAmount
    ''' stay Strings, so totals need conversion per element, while BillDisc is a Double array,
    ''' unlike the Long BillDisc of ELMEVEX_OrderTypeMulti.
    ''' </summary>
    Public Structure ELMEVEX_ProInvTypeMulti
        Public Quotation_Id() As Long
        Public Quotation_No() As Long
        Public Quotation_Date() As String
        Public Customer_Id() As Long
        Public Customer_Code() As String
        Public Customer_Name() As String
        Public Branch_Id() As Long
        Public RefNo() As String
        Public Remarks() As String
        Public Payment() As String
        Public Delivery() As String
        Public Tax() As String
        Public TotalAmount() As String
        Public VatAmount() As String
        Public NetAmount() As String
        Public CurrencyId() As Long
        Public Currency() As String
        Public Branch_Name() As String
        Public User_Name() As String
        Public User_Id() As Long
        Public EXCHANGE_RATE() As Double
        Public Approve() As Char
        Public ApproveDate() As String
        Public Approve_By() As Long
        Public BankID() As Long
        Public BankName() As String
        Public OtherChargers() As Double
        Public OtherChargersAed() As Double
        Public QuoType() As String
        Public ExciseAmt() As Double
        Public Dis_Amt() As Double
        Public Lpono() As String
        Public LpoDate() As String
        Public RoundOff() As String
        Public RoundOffAmt() As Double
        Public Paydetails() As String
        Public RegisterType() As String
        Public CBranch_Name() As String
        Public CBranch_id() As Long
        Public Contact_Person() As String
        Public Contact_Phone() As String
        Public BillDisc() As Double
        Public Ret As Boolean
    End Structure
    Public Structure ELMEVEX_ProductCategoryType
        Public Category_Id As Long
        Public Category_Code As Long
        Public Category_Description As String
        Public HsnCode As String
        Public ItemCode As String
        Public Active As String
        Public Tax_Id As Long
        ''' <summary>
        ''' VAT_Percentage is a String here but a Double in ELMEVEX_FromQuotationDetailsTypeMutli,
        ''' ELMEVEX_PITypeMutli and ELMEVEX_MatrialReturnGridMulti. Using it as a number needs CDbl,
        ''' which throws InvalidCastException on non-numeric text.
        ''' </summary>
        Public VAT_Percentage As String
        Public ApplicableForAll As String
        Public Ret As Boolean
    End Structure

End Class
End Namespace
