' Declares the record types nested in the partial class clsGblSearch. Each is a plain Structure
' with no methods. Most hold one row of values, while the Multi-style types hold one array per
' column, where index i across those arrays is read as one row. As value types, assigning, passing
' ByVal or returning a record copies every field, so changing the copy never reaches the source,
' while an array field copies only its reference. Every structure except the last, UserType, has a
' Boolean Ret that starts False. The same column often has a different type in different records,
' so copying between them converts values.
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' One purchase bill header. Fields declared with Dim inside a Structure are Public. A new
    ''' instance starts with every number at 0, every String at Nothing and Ret at False, so an
    ''' unset amount cannot be told apart from a real zero.
    ''' </summary>
    Public Structure ELMEVEX_PurchaseBillType
        ''' <summary>
        ''' PurNo is a String here but a Long in ELMEVEX_PurchaseBillMultipleType, so a number
        ''' written as "00045" comes back from that form as "45".
        ''' </summary>
        Dim PurId As Long
        Dim PurNo As String
        ''' <summary>
        ''' Dates are kept as Strings, so ordering or comparing them as text follows character
        ''' order, not calendar order, unless the format puts the year first.
        ''' </summary>
        Dim PurDate As String
        Dim PurInvNo As String
        Dim PurInvDate As String
        Dim Supplier_Id As Long
        Dim Supplier_Code As String
        Dim Supplier_Name As String
        ''' <summary>
        ''' Amounts are Double, so sums of decimal values can carry binary rounding error: 0.1 + 0.2
        ''' gives 0.30000000000000004. Compare or display them after rounding.
        ''' </summary>
        Dim VatAmt As Double
        Dim CstAmt As Double
        Dim DiscAmt As Double
        Dim NetAmt As Double
        Dim CurrencyId As Long
        Dim Currency As String
        Dim Remarks As String
        Dim Branch_Id As Long
        Dim Branch_Name As String
        Dim Othercharge As Double
        ''' <summary>
        ''' No member here ties EXCHANGE_RATE to the plain amounts or to the *_AED amounts below, so
        ''' each value is stored and copied on its own.
        ''' </summary>
        Dim EXCHANGE_RATE As Double
        Dim BillType As String
        Dim PayMode As String
        ''' <summary>
        ''' DiscId is a Double although the other ids in this record are Long. Converting it to a
        ''' Long with CLng rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim DiscId As Double
        Dim BillDisc As Double
        Dim Total_Amount_AED As Double               'BillDiscAmt
        Dim Discount_Amount_AED As Double
        Dim VAT_Amount_AED As Double
        Dim Net_Amount_AED As Double
        Dim WarehouseName As String
        Dim WarehouseID As Long
        Dim Total_Amount As Double
        Dim ExciseAmt As Double
        Dim PBType As String
        Dim Ret As Boolean
        Dim Update_Bill_Amount As Double
        Dim Update_Debit_Note_Amount As Double
        ''' <summary>
        ''' Balance_Amount, IGSTApplicable, Total_FreightCharges and LandingCost have no counterpart
        ''' in ELMEVEX_PurchaseBillTypeMulti, so copying a bill into that array form drops them.
        ''' </summary>
        Dim Balance_Amount As Double
        Dim StateId As Long
        Dim PlaceofSupply As String
        Dim StateCode As String
        Dim SGSTAmt As Double
        Dim IGSTAmt As Double
        ''' <summary>
        ''' RoundoffId, Roundoff, RoundoffAmt and Roundoffstatus are four independent fields.
        ''' Setting one changes none of the others, so reading code cannot assume the rest were
        ''' filled in.
        ''' </summary>
        Dim RoundoffId As Long
        Dim Roundoff As String
        Dim RoundoffAmt As Double
        Dim Roundoffstatus As String
        Dim UpdatedinTally As String 'added on 17/7/2021
        ''' <summary>
        ''' IGSTApplicable is a text flag rather than a Boolean. Under the default Option Compare
        ''' Binary, "Y" and "y" compare unequal, so writers and readers must agree on one spelling.
        ''' </summary>
        Dim IGSTApplicable As String
        Dim RegisterType As String
        Dim Total_FreightCharges As Double
        Dim LandingCost As Double

    End Structure
    ''' <summary>
    ''' Array form of ELMEVEX_PurchaseBillType. Every array stays Nothing until it is ReDim'd, so
    ''' indexing it before that throws NullReferenceException. Nothing here keeps the arrays the
    ''' same length. Assigning one instance to another copies only the array references, so both
    ''' copies share the same elements.
    ''' </summary>
    Public Structure ELMEVEX_PurchaseBillTypeMulti
        ''' <summary>
        ''' Code that treats index i as one row has to ReDim Preserve every array to the same upper
        ''' bound. Growing only PurId leaves the others short, and reading them at the new index
        ''' throws IndexOutOfRangeException.
        ''' </summary>
        Dim PurId() As Long
        Dim PurNo() As String
        Dim PurDate() As String
        Dim PurInvNo() As String
        Dim PurInvDate() As String
        Dim Supplier_Id() As Long
        Dim Supplier_Code() As String
        Dim Supplier_Name() As String
        Dim VatAmt() As Double
        Dim CstAmt() As Double
        Dim DiscAmt() As Double
        Dim NetAmt() As Double
        Dim CurrencyId() As Long
        Dim Currency() As String
        Dim Remarks() As String
        Dim Branch_Id() As Long
        Dim Branch_Name() As String
        Dim Othercharge() As Double
        Dim EXCHANGE_RATE() As Double
        Dim BillType() As String
        Dim PayMode() As String
        Dim DiscId() As Double
        Dim BillDisc() As Double
        Dim Total_Amount_AED() As Double               'BillDiscAmt
        Dim Discount_Amount_AED() As Double
        Dim VAT_Amount_AED() As Double
        Dim Net_Amount_AED() As Double
        Dim WarehouseName() As String
        Dim WarehouseID() As Long
        Dim Total_Amount() As Double
        Dim ExciseAmt() As Double
        Dim PBType() As String
        Dim Update_Bill_Amount() As Double
        Dim Update_Debit_Note_Amount() As Double
        Dim StateId() As Long
        Dim PlaceofSupply() As String
        Dim StateCode() As String
        Dim SGSTAmt() As Double
        Dim IGSTAmt() As Double
        Dim RoundoffId() As Long
        Dim Roundoff() As String
        Dim RoundoffAmt() As Double
        Dim Roundoffstatus() As String
        Dim UpdatedinTally() As String 'added on 17/7/2021
        Dim RegisterType() As String
        ''' <summary>
        ''' Ret is one Boolean for the whole set, not one per row, so it cannot mark individual
        ''' rows.
        ''' </summary>
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' PO_NO and Supplier_Code are Int64 here. ELMEVEX_ReceiptMultiPOType holds Supplier_Code as a
    ''' String, so copying between the two needs a conversion.
    ''' </summary>
    Public Structure ELMEVEX_ReceiptPOType
        ''' <summary>
        ''' Int64 is the same type as Long, so these ids copy into the Long ids of the other records
        ''' without any conversion.
        ''' </summary>
        Dim PO_ID As Int64
        Dim PO_NO As Int64
        Dim PO_DATE As String
        Dim SUPPLIER_ID As Int64
        Dim Supplier_Code As Int64
        Dim Supplier_Name As String
        Dim PO_DETAIL_ID As Int64
        Dim CATEGORY_ID As Int64
        Dim CATEGORY_DESCRIPTION As String
        Dim PRODUCT_DETAILS_ID As Int64
        Dim PRODUCT_DETAILS_DESCRIPTION As String
        Dim UOM_ID As Int64
        Dim UOM_DESCRIPTION As String
        ''' <summary>
        ''' ORDER_QUANTITY, RATE and the three percentage fields are whole numbers. Through CLng, a
        ''' rate of 10.75 becomes 11 and a VAT rate of 12.5 becomes 12, because halves round to
        ''' even.
        ''' </summary>
        Dim ORDER_QUANTITY As Int64
        Dim RATE As Int64
        Dim CST_Percentage As Int64
        Dim VAT_Percentage As Int64
        Dim Discount_Percentage As Int64
        ''' <summary>
        ''' Update_Receipt_Quantity is the only Double quantity in this record. A value of 2.5
        ''' copied back into ORDER_QUANTITY becomes 2.
        ''' </summary>
        Dim Update_Receipt_Quantity As Double '09/04/2008
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Array form of receipt headers, with Supplier_Code as String. It keeps only PO-level columns
    ''' and has no product, UOM or rate arrays. Each array is Nothing until sized.
    ''' </summary>
    Public Structure ELMEVEX_ReceiptMultiPOType
        Dim PO_NO() As Int64
        Dim PO_DATE() As String
        Dim PO_ID() As Int64
        Dim SUPPLIER_ID() As Int64
        Dim Supplier_Code() As String
        Dim Supplier_Name() As String
        Dim Net_Amount() As Double
        Dim Potype() As String
        Dim ExciseAmt() As Double
        Dim Roundoff() As String
        ''' <summary>
        ''' The round-off amount is named RoundAmt here but RoundoffAmt in the purchase bill
        ''' records, so code copying between them has to map the names by hand.
        ''' </summary>
        Dim RoundAmt() As Double
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' UOM_Code is a Long here, while UOMType and UOMCode hold the code as a String. A code with
    ''' letters cannot be stored here, and one with leading zeros loses them: "010" becomes 10.
    ''' </summary>
    Public Structure ELMEVEX_UOMType
        Dim UOM_Id As Long
        Dim UOM_Code As Long
        Dim UOM_Description As String
        Dim formalName As String
        Dim UQC As String
        Dim Active As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' One product row. Openning_Balance, Purchase_Qty, Sales_Qty, Qty_On_Hand and the other
    ''' quantities are Long, so a fractional quantity copied in rounds half to even (2.5 becomes 2).
    ''' ConQty, the rates and the percentages are Double.
    ''' </summary>
    Public Structure ELMEVEX_ProductDetailsType
        Dim Product_Details_Id As Long
        Dim Product_Details_Description As String
        Dim Product_Details_Code As Long
        Dim Category_Id As Long
        ''' <summary>
        ''' PHsnCode and HsnCode are two separate Strings. Filling one leaves the other at Nothing.
        ''' </summary>
        Dim PHsnCode As String
        Dim Category_Description As String
        Dim UOM_Id As Long
        Dim UOM_Description As String
        Dim Tax_Id As Long
        Dim Tax_Description As String
        Dim Tax_Percentage As Double
        Dim Brand_Id As Long
        Dim Purchase_Rate As Double
        Dim Sales_Rate As Double
        Dim VAT_Percentage As Double
        Dim Openning_Balance As Long
        Dim Purchase_Qty As Long
        Dim Sales_Qty As Long
        Dim Qty_On_Hand As Long
        Dim Active As String
        Dim ItemCode As String
        Dim Brand As String
        Dim CheckBoxSerialNo As String
        Dim WarrantyYears As String
        Dim WarrantyMonths As String
        Dim Quantity As Long ' For Stock Addition
        Dim SaleQty As Long 'for delivery challan
        Dim Customer_Id As Long
        Dim DRR_No As Long
        Dim DRR_Date As String
        Dim DC_ID As Long
        Dim Remarks As String
        Dim Fiscal_Year As String
        Dim ReturnQty As Long
        Dim CheckG As String
        Dim ConQty As Double
        ''' <summary>
        ''' Snd_UOM is an id apart from UOM_Id, with its own SUOM_Description and Sec_Purchase_Rate.
        ''' Nothing in this record converts quantities or rates between the two units.
        ''' </summary>
        Dim Snd_UOM As Long
        Dim Ret As Boolean
        Dim SUOM_Description As String
        Dim Sec_Purchase_Rate As Double
        Dim ProcessRate As Double
        Dim HsnCode As String
        ''' <summary>
        ''' Only CGSTPer and SGSTPer appear here, with no IGST rate, while
        ''' ELMEVEX_ProductDetailsTypeCusRetMutli carries GSTPer, SGSTPer and IGSTPer arrays.
        ''' </summary>
        Dim CGSTPer As Double
        Dim SGSTPer As Double
        Dim mrp As Double
        Dim Imagepath As String
        Dim Servicetype As String
    End Structure
    ''' <summary>
    ''' A reduced product row holding just the id, the description and the Active text flag.
    ''' </summary>
    Public Structure ELMEVEX_ProductHel
        Dim Product_Details_Id As Long
        Dim Product_Details_Description As String
        Dim Active As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Array form of ELMEVEX_ProductHel. The three arrays are Nothing until sized, and Ret is a
    ''' single value for the whole set.
    ''' </summary>
    Public Structure ELMEVEX_ProductHelMulti
        Dim Product_Details_Id() As Long
        Dim Product_Details_Description() As String
        Dim Active() As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Array form of product rows. It also has quotation, duty, excise and ledger columns that
    ''' ELMEVEX_ProductDetailsType lacks. Each array is Nothing until ReDim'd, and Ret in the
    ''' middle is a single Boolean, not an array.
    ''' </summary>
    Public Structure ELMEVEX_ProductDetailsTypeMutli
        Dim Product_Details_Id() As Long
        Dim Product_Details_Description() As String
        Dim Product_Details_Code() As Long
        Dim P_HSNCode() As String
        Dim Cus_Branch() As String
        Dim Category_Id() As Long
        Dim Category_Description() As String
        Dim UOM_Id() As Long
        Dim UOM_Description() As String
        Dim Tax_Id() As Long
        Dim Tax_Description() As String
        Dim OtherDesc() As String
        Dim Tax_Percentage() As Double
        Dim Brand_Id() As Long
        Dim mRP_Rate() As Double
        Dim Purchase_Rate() As Double
        Dim Sales_Rate() As Double
        Dim VAT_Percentage() As Double
        Dim Openning_Balance() As Long
        Dim Purchase_Qty() As Long
        Dim Sales_Qty() As Long
        Dim Qty_On_Hand() As Long
        Dim Active() As String
        Dim ItemCode() As String
        Dim Brand() As String
        Dim CheckBoxSerialNo() As String
        Dim WarrantyYears() As String
        Dim WarrantyMonths() As String
        Dim Quantity() As Long ' For Stock Addition
        Dim SaleQty() As Long 'for delivery challan
        Dim Customer_Id() As Long
        Dim DRR_No() As Long
        Dim DRR_Date() As String
        Dim DC_ID() As Long
        Dim Remarks() As String
        Dim Fiscal_Year() As String
        Dim ReturnQty() As Long
        Dim CheckG() As String
        Dim ConQty() As Double
        Dim Snd_UOM() As Long
        Dim SUOM_Description() As String
        Dim Sec_Purchase_Rate() As Double
        Dim ProcessRate() As Double
        Dim Ret As Boolean
        ''' <summary>
        ''' Quotationno and Quotation_Id are separate Long arrays, as are QuotationDtlID and
        ''' Quotation_Detail_Id. Nothing here keeps either pair equal, so each must be filled on its
        ''' own.
        ''' </summary>
        Dim Quotationno() As Long
        Dim Quoatatiodate() As String
        Dim Quotation_Rate() As Double
        Dim Quotation_Qty() As Double
        ''' <summary>
        ''' Each UOMtype element is a single Char, and an unfilled one holds Chr(0). CChar keeps
        ''' only the first character of a String, so "Primary" would be stored as "P".
        ''' </summary>
        Dim UOMtype() As Char
        Dim RefNo() As String
        Dim DutyPer() As Double
        Dim DutyLedger() As String
        Dim DisPer() As Double
        ''' <summary>
        ''' ExcisePer is Long here but Double in ELMEVEX_ProductDetailsTypeCusRetMutli, so a
        ''' fractional rate copied here is rounded to a whole number: 12.5 becomes 12.
        ''' </summary>
        Dim ExcisePer() As Long
        Dim ExciseId() As Long
        Dim DisAmt() As Double
        Dim VatLedger() As String
        Dim Act_UOMId() As Long
        Dim Act_UOMDes() As String
        Dim CGSTPer() As Double
        Dim SGSTPer() As Double
        Dim QuotationDtlID() As Long
        Dim Quotation_Id() As Long
        Dim Quotation_Detail_Id() As Long
    End Structure
    ''' <summary>
    ''' A branch id and name pair plus Ret, with no other columns.
    ''' </summary>
    Public Structure ELMEVEX_deliveryatType
        Dim Branch_Id As Long
        Dim Branch_Name As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' PurNo is a Long array here but a String array in ELMEVEX_PurchaseBillTypeMulti.
    ''' </summary>
    Public Structure ELMEVEX_PurchaseBillMultipleType
        Dim PurNo() As Long
        Dim PurId() As Long
        Dim PurDate() As String
        Dim PurInvNo() As String
        Dim PurInvDate() As String
        Dim Supplier_Id() As Long
        Dim Customer_Name() As String
        Dim Branch_Id() As Long
        Dim Total_Amount() As Double
        Dim Discount_Amount() As Double
        Dim VAT_Amount() As Double
        Dim CST_Amount() As Double
        Dim NetAmt() As Double
        Dim Update_Paid_Amt() As Double
        Dim Remarks() As String
        Dim Type() As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' One quotation header. TotalAmount, VatAmount and NetAmount are Strings, so + between two of
    ''' them joins text instead of adding: "100" + "50" gives "10050". Convert with CDbl before
    ''' doing arithmetic.
    ''' </summary>
    Public Structure ELMEVEX_QuotationType
        Dim Quotation_Id As Long
        Dim Quotation_No As Long
        Dim Quotation_Date As String
        Dim Customer_Id As Long
        Dim Customer_Code As String
        Dim Customer_Name As String
        Dim Branch_Id As Long
        Dim RefNo As String
        Dim Remarks As String
        Dim Payment As String
        Dim Delivery As String
        Dim Tax As String
        Dim TotalAmount As String
        Dim VatAmount As String
        Dim NetAmount As String
        Dim CurrencyId As Long
        Dim Currency As String
        Dim Branch_Name As String
        Dim User_Name As String
        Dim User_Id As Long
        Dim EXCHANGE_RATE As Double
        ''' <summary>
        ''' Approve is a single Char that defaults to Chr(0). CChar("YES") keeps only "Y".
        ''' </summary>
        Dim Approve As Char
        Dim ApproveDate As String
        Dim Approve_By As Long
        Dim BankID As Long
        Dim BankName As String
        ''' <summary>
        ''' CRMQuoNo and CRMquoId are Long fields kept apart from Quotation_No and Quotation_Id.
        ''' Nothing here maps one pair onto the other.
        ''' </summary>
        Dim CRMQuoNo As Long
        Dim OtherChargers As Double
        Dim OtherChargersAed As Double
        Dim BillDisc As Double
        Dim QuoType As String
        Dim ExciseAmt As Double
        Dim Dis_Amt As Double
        Dim CusBranchid As Long
        Dim CusBranchName As String
        Dim department As String
        Dim CRMquoId As Long
        ''' <summary>
        ''' RoundOff is declared Public while its neighbours use Dim, but inside a Structure both
        ''' give the same public access.
        ''' </summary>
        Public RoundOff As String
        Dim RoundoffAmt As Double
        Dim ContactPerson As String
        Dim ContactNo As String
        Dim ComContactPerson As String
        Dim ComContactNo As String
        Dim IgstApplicable As String
        Dim registertype As String

        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' NetAmount is a Double here, while ELMEVEX_QuotationType holds it as a String.
    ''' </summary>
    Public Structure ELMEVEX_QuotationheaderType
        Dim Quotation_Id As Long
        Dim Quotation_No As Long
        Dim Quotation_Date As String
        Dim Customer_Id As Long
        Dim Customer_Code As String
        Dim Customer_Name As String
        Dim NetAmount As Double
        Dim RefNo As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' Supplier master row. Supplier_Code is a Long here but a String in ELMEVEX_PurchaseBillType.
    ''' Converting a code with letters throws InvalidCastException, and a numeric code loses its
    ''' leading zeros: "0042" becomes 42.
    ''' </summary>
    Public Structure ELMEVEX_SupplierType
        Dim Supplier_Id As Long
        Dim Supplier_Name As String
        Dim Supplier_Code As Long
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
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' One sales bill header. Because this is a Structure, each assignment or ByVal pass copies
    ''' every one of its many fields. Passing ByRef avoids the copy but lets the callee change the
    ''' caller's values.
    ''' </summary>
    Public Structure ELMEVEX_SalesBillType
        Dim Sales_Bill_Id As Long
        Dim Sales_Bill_No As Long
        Dim Prefix As String
        Dim Sales_Bill_Date As String
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Branch_Id As Long
        Dim Department As String
        Dim Order_Reference_No As String
        Dim Order_Reference_Date As String
        Dim Total_Amount As Double
        Dim Discount_Amount As Double
        Dim VAT_Amount As Double
        Dim CST_Amount As Double
        Dim Net_Amount As Double
        Dim Amount_Paid As Double
        Dim Balance_Amount As Double
        Dim Credit_Note_Amount As Double
        Dim Remarks As String
        Dim Type As String
        Dim Consignee_Id As Long
        Dim Consignee_Name As String
        Dim Consignee_Code As Long
        Dim CurrencyId As Long
        Dim Currency As String
        Dim CBranch_Id As Long
        Dim EXCHANGE_RATE As Double
        Dim CBranch_Name As String
        ''' <summary>
        ''' Commission is a Long while CommAmt is a Double. A value of 12.5 stored in Commission
        ''' through CLng rounds half to even and becomes 12.
        ''' </summary>
        Dim Commission As Long
        Dim User_Name As String
        Dim SalesManId As Long
        Dim WarehouseID As Long
        Dim WarehouseName As String
        Dim BankID As Long
        Dim BankName As String
        Dim paymentTerms As String
        Dim CommAmt As Double 'Added on 08.08.2023
        Dim DiscId As Double
        Dim BillDisc As Double
        Dim Address1 As String
        Dim Address2 As String
        Dim PoBox As String
        Dim City As String
        Dim Country As String
        Dim Phone As String
        Dim Email As String
        Dim WalkIN As String
        ''' <summary>
        ''' Department and Depart are two separate Strings, and Branch_Id, BranchName and
        ''' CBranch_Name are likewise independent. Filling one fills none of the others.
        ''' </summary>
        Dim Depart As String
        Public RoundOff As String
        Dim roundOffamt As Double
        Dim RoundOffid As Long
        Dim Paydetail As String
        Dim PayMode As String
        Dim SCPerson As String
        Dim SCContactNo As String
        'Added for Order Approve
        Dim OrderedBy As String
        Dim DispatchedBy As String
        ''' <summary>
        ''' APPROVED is text, ApprovedBy is a Long and Approveuser is a String. Nothing in the
        ''' record keeps these three in step.
        ''' </summary>
        Dim APPROVED As String
        Dim ApprovedDate As String
        Dim Approveuser As String
        Dim ApprovedBy As Long
        Dim Ret As Boolean
        ''' <summary>
        ''' S_Trans_Per is a Double stored next to S_NatureofTrans. No member here applies it to any
        ''' amount.
        ''' </summary>
        Dim S_NatureofTrans As String
        Dim S_Trans_Per As Double
        Dim SalesAccLedger As String
        Dim AccLedgerId As Long
        Dim Cancellation As String 'Added on 02/01/2023
        Dim RegisterType As String
        Dim BranchName As String
        Dim igstapplicable As String
        Dim SalesInvoice As String
        Dim statecode As String
    End Structure

    ''' <summary>
    ''' Array form of sales bill rows. It adds InvoiceType, Branch_Name and GroupId, which
    ''' ELMEVEX_SalesBillType does not have. Every array is Nothing until ReDim'd, and their
    ''' lengths are not kept equal here.
    ''' </summary>
    Public Structure ELMEVEX_SalesBillTypeMulti
        Dim Sales_Bill_Id() As Long
        Dim Sales_Bill_No() As Long
        Dim Prefix() As String
        Dim Sales_Bill_Date() As String
        Dim Customer_Id() As Long
        Dim Customer_Name() As String
        Dim Branch_Id() As Long
        Dim Department() As String
        Dim Order_Reference_No() As String
        Dim Order_Reference_Date() As String
        Dim Total_Amount() As Double
        Dim Discount_Amount() As Double
        Dim VAT_Amount() As Double
        Dim CST_Amount() As Double
        Dim Net_Amount() As Double
        Dim Amount_Paid() As Double 'Received Amount
        Dim Balance_Amount() As Double
        Dim Credit_Note_Amount() As Double
        Dim Remarks() As String
        Dim Type() As String
        Dim Consignee_Id() As Long
        Dim Consignee_Name() As String
        Dim Consignee_Code() As Long
        Dim CurrencyId() As Long
        Dim Currency() As String
        Dim CBranch_Id() As Long
        Dim EXCHANGE_RATE() As Double
        Dim CBranch_Name() As String
        ''' <summary>
        ''' Commission is a Long array, as in ELMEVEX_SalesBillType, but this form has no CommAmt.
        ''' Copying a bill here keeps only the rounded whole-number value.
        ''' </summary>
        Dim Commission() As Long
        Dim User_Name() As String
        Dim SalesManId() As Long
        Dim WarehouseID() As Long
        Dim WarehouseName() As String
        Dim BankID() As Long
        Dim BankName() As String
        Dim InvoiceType() As String
        ''' <summary>
        ''' roundOff and roundOffamt have arrays, but RoundOffid does not. The approval, address and
        ''' payment fields of ELMEVEX_SalesBillType have no arrays here either, so copying a bill
        ''' drops them.
        ''' </summary>
        Dim roundOff() As String
        Dim roundOffamt() As Double
        Dim Branch_Name() As String
        Dim GroupId() As Long
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' A reduced sales bill row. It adds Updated_Date, kept as a String, which
    ''' ELMEVEX_SalesBillType does not have.
    ''' </summary>
    Public Structure ELMEVEX_SalesBillWebportalType
        Dim Sales_Bill_Id As Long
        Dim Sales_Bill_No As Long
        Dim Sales_Bill_Date As String
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Updated_Date As String
        Dim Total_Amount As Double
        Dim Net_Amount As Double
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Commission settings and targets for one user. COMMISSION_PERCENTAGE, COMMISSION_AMOUNT and
    ''' every target are Long, so a percentage of 2.5 stored through CLng becomes 2, while 3.5
    ''' becomes 4.
    ''' </summary>
    Public Structure ELMEVEX_SalesManComm
        Dim User_Id As Long
        Dim User_Name As String
        Dim COMMISSION_ID As Long
        Dim SALES_MAN_ID As Long
        Dim YEAR As String
        Dim COMMISSION_BY As String
        Dim COMMISSION_PERCENTAGE As Long
        Dim COMMISSION_AMOUNT As Long
        Dim MONTHLY_TARGET_JAN As Long
        Dim MONTHLY_TARGET_FEB As Long
        Dim MONTHLY_TARGET_MAR As Long
        Dim MONTHLY_TARGET_APR As Long
        Dim MONTHLY_TARGET_MAY As Long
        Dim MONTHLY_TARGET_JUN As Long
        Dim MONTHLY_TARGET_JUL As Long
        Dim MONTHLY_TARGET_AUG As Long
        Dim MONTHLY_TARGET_SEP As Long
        Dim MONTHLY_TARGET_OCT As Long
        Dim MONTHLY_TARGET_NOV As Long
        Dim MONTHLY_TARGET_DEC As Long
        ''' <summary>
        ''' The quarterly, half-year and yearly targets are stored apart from the twelve monthly
        ''' ones. Nothing here sums them, so YEARLY_TARGET can differ from the monthly total.
        ''' </summary>
        Dim QUARTERLY_TARGET_ONE As Long
        Dim QUARTERLY_TARGET_TWO As Long
        Dim QUARTERLY_TARGET_THREE As Long
        Dim QUARTERLY_TARGET_FOUR As Long
        Dim HALF_TARGET_ONE As Long
        Dim HALF_TARGET_TWO As Long
        Dim YEARLY_TARGET As Long
        Dim User_Code As String
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Type As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' One delivery challan line. Quantity is a Double here, unlike the Long quantities of
    ''' ELMEVEX_ProductDetailsType, and Purchase_Rate and Rate are kept as separate values.
    ''' </summary>
    Public Structure ELMEVEX_SalesBillDeliveryChellanType
        Dim Delivery_Chellan_Detail_Id As Long
        Dim Delivery_Chellan_No As Long
        Dim Prefix As String
        Dim DCDate As String
        Dim Category_ID As Long
        Dim Category_Description As String
        Dim Product_Id As Long
        Dim Product_Description As String
        Dim UOM_Id As Long
        Dim UOM_Description As String
        Dim Purchase_Rate As Double
        Dim Quantity As Double
        Dim Rate As Double
        Dim VAT_Percentage As Double
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' Sales bill summary with Net_Amount as a Double. ELMEVEX_UpdateEInvoiceResponse holds
    ''' Net_Amount as a Long, so copying 1500.5 there gives 1500 and copying 1501.5 gives 1502.
    ''' </summary>
    Public Structure ELMEVEX_SalesBillHeaderType
        Dim Sales_Bill_Id As Long
        Dim Sales_Bill_No As Long
        Dim Sales_Bill_Date As String
        Dim Customer_Id As Long
        Dim Customer_Name As String
        Dim Cancellation As String
        Dim Amount_Paid As Double
        Dim E_InvoiceStatus As String
        Dim E_WaybillStatus As String
        Dim Branch_Name As String
        Dim Net_Amount As Double
        Dim Update_Credit_Note_Amount As Double
        Dim CusBranchName As String
        Dim OrederRefNo As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Every column except Ret is an array, so one instance holds many order lines. Qty_On_Hand is
    ''' Double here but Long in the product records. Order_No is a String array while Order_Id is
    ''' Long.
    ''' </summary>
    Public Structure ELMEVEX_SalesOrderProductType
        Dim Category_Id() As Long
        Dim Category_Description() As String
        Dim Product_Details_Id() As Long
        Dim Product_Details_Description() As String
        Dim UOM_Id() As Long
        Dim UOM_Description() As String
        Dim Order_Qty() As Double
        Dim Rate() As Double
        Dim Order_Dtl_ID() As Long
        Dim Order_Id() As Long
        Dim Product_Id() As Long
        Dim Update_DC_Qty() As Double
        Dim Qty_On_Hand() As Double
        Dim CSTPer() As Double
        Dim VATPer() As Double
        Dim Discount() As Double
        Dim update_sales_bill_qty() As Double 'Added on 02.02.2016
        Dim Order_No() As String 'Added On 02/02/2016
        Dim Cust_PO_Ref() As String 'Added on 02/02/2016

        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Array form of delivery challan headers. Remarks is a single String, not an array, so one
    ''' remark serves every row. The RoundOff, RoundOffAmt and IgstApplicable arrays follow Ret but
    ''' are ordinary members.
    ''' </summary>
    Public Structure ELMEVEX_SalesBillMultiDeliveryChellanType
        Dim Delivery_Chellan_No() As Long
        Dim Prefix() As String
        Dim Delivery_Chellan_Date() As String
        Dim Delivery_Chellan_Id() As Long
        Dim Customer_Id() As Long
        Dim Customer_Name() As String
        Dim Customer_Code() As String 'Added on 02/02/2016
        Dim Remarks As String
        Dim Total_Amount() As Double
        Dim Branch_Id() As Long
        Dim Branch_Name() As String
        Dim Branch_Code() As Long
        Dim Type() As String
        Dim Ret As Boolean
        Dim RoundOff() As String
        Dim RoundOffAmt() As Double
        Dim IgstApplicable() As String
    End Structure

    ''' <summary>
    ''' One user row. SSLRequired is a Boolean, but User_Active, AdminUser, Credit_Access and the
    ''' other access flags are Strings. Under Option Compare Binary they match only on exact
    ''' characters.
    ''' </summary>
    Public Structure ELMEVEX_UserType
        Dim User_Id As Long
        Dim User_Name As String
        Dim User_Code As String
        Dim Password As String
        Dim Department As String
        Dim Designation As String
        Dim Emailid As String
        Dim EmailPassword As String
        Dim SMTPServer As String
        ''' <summary>
        ''' SMTPPort is a Long. Narrowing it to an Integer throws OverflowException above
        ''' 2,147,483,647.
        ''' </summary>
        Dim SMTPPort As Long
        Dim SSLRequired As Boolean
        Dim Phone As String
        Dim CC_EmailId As String
        Dim User_Active As String
        Dim Special_User As String
        Dim SalesMan As String
        Dim Customer_Log As String
        Dim Branch_Log As String
        Dim AdminUser As String
        Dim Auth_User As String
        Dim Trans_Alert_Reqd As String
        Dim SalesInvAlert As String
        Dim PhoneNo As String
        Dim MobileNo As String
        Dim PaymentFollowUpAlert As String
        Dim Credit_Access As String
        Dim Credit_Password As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' A minimal user pair. VB names are not case-sensitive, so user_name is read as x.User_Name
    ''' just like the User_Name field of the other user records.
    ''' </summary>
    Public Structure ELMEVEX_Userype
        Dim User_Id As Long
        Dim user_name As String
        Dim Ret As Boolean
    End Structure
    Public Structure ELMEVEX_UserType_Device
        Dim User_Id As Long
        Dim User_Name As String
        Dim User_Code As String
        Dim Deviceid As String
        Dim IMEINO1 As String
        Dim IMEINO2 As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' Tax master row in which Sales and Purchase are text flags. Tax_Id is a Long while
    ''' TaxType.TaxID is an Integer, so an id above 2,147,483,647 throws OverflowException when
    ''' copied there.
    ''' </summary>
    Public Structure ELMEVEX_TaxType
        Dim Tax_Id As Long
        Dim Tax_Description As String
        Dim Tax_Code As String
        Dim Tax_Percentage As Double
        Dim Tax_Active As String
        Dim Tax_Type As String
        Dim LedgerId As Long
        Dim Ledger As String
        Dim Sales As String
        Dim Purchase As String
        Dim Company_Id As Long
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Each enable_ field is a String flag, not a Boolean, so its value is compared as text.
    ''' </summary>
    Public Structure ELMEVEX_TOMPGCustomerType
        Dim cusaccessid As Long
        Dim companyaccessid As Long
        Dim customer_id As Long
        Dim EmailId As String
        Dim CusAccPassWord As String
        Dim enable_mis As String
        Dim enable_po As String
        Dim enable_approval As String
        Dim enable_branch As String
        Dim enable_inventory As String
        Dim TOMSPG_URL As String
        Dim Ret As Boolean
    End Structure

    Public Structure ELMEVEX_SellerHsnCodeType
        Dim PHSNCode As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' One serial number row. ELMEVEX_serial_multitype lacks Product_Details_Description,
    ''' Category_Id, Category_Description and ItemCode, so these drop out when rows are copied into
    ''' it.
    ''' </summary>
    Public Structure ELMEVEX_serial_Type
        Dim SerialId As Long
        Dim ProductId As Long
        Dim SerialNo As String
        Dim BranchId As Long
        Dim Type As String
        Dim SlDate As String
        Dim ExpDate As String
        Dim DCId As Long
        Dim Product_Details_Description As String
        Dim Category_Id As Long
        Dim Category_Description As String
        Dim ItemCode As String
        Dim Ret As Boolean
    End Structure
    Public Structure ELMEVEX_serial_multitype
        Dim SerialId() As Long
        Dim ProductId() As Long
        Dim SerialNo() As String
        Dim BranchId() As Long
        Dim Type() As String
        Dim SlDate() As String
        Dim ExpDate() As String
        Dim DCId() As Long
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Warehouse row. Ret sits mid-list, and banner through StateId after it are ordinary members.
    ''' StateCode is text and StateId is a Long, and nothing keeps them matched. issuedate and
    ''' expirydate are Strings, not Dates.
    ''' </summary>
    Public Structure ELMEVEX_WarehouseType
        Dim Warehouse_Id As Long
        Dim Warehouse_Name As String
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
        Dim DefulatWH As String
        Dim StateCode As String
        Dim StateId As Long
    End Structure

    ''' <summary>
    ''' Tax_Percentage is a String here but a Double in the other tax records. CDbl follows the
    ''' current culture, so "12.5" reads as 12.5 only where the decimal separator is a period.
    ''' </summary>
    Public Structure VatType
        Dim Tax_Id As Long
        Dim Tax_Percentage As String
        Dim Ret As Boolean
    End Structure

    Public Structure ELMEVEX_TermsAndConditionType
        Dim TermsAndCondition_Id As Long
        Dim Company_Id As Long
        Dim Company_Code As Long
        Dim company_Name As String
        Dim TermsAndConditions As String
        Dim Inv_Type As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Sales_Bill_No is a String here but a Long in ELMEVEX_SalesBillType, so converting it back
    ''' with CLng throws InvalidCastException if it holds any non-numeric text.
    ''' </summary>
    Public Structure ELMEVEX_UpdateEInvoiceResponse
        Dim Sales_Bill_Id As Long
        Dim Sales_Bill_No As String
        Dim AckNo As String
        Dim Irn As String
        ''' <summary>
        ''' AckDt is kept as text, not as a Date.
        ''' </summary>
        Dim AckDt As String
        Dim Net_Amount As Long
        Dim E_InvoiceStatus As String
        Dim Company_Id As Long
        Dim Customer_Id As Long
        Dim Fiscal_Year As String
        Dim Customer_Name As String
        Dim Sales_Bill_Date As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' The same numeric rules as ELMEVEX_UpdateEInvoiceResponse apply: Sales_Bill_No is text and
    ''' Net_Amount is rounded to a whole number.
    ''' </summary>
    Public Structure ELMEVEX_UpdateEwaybillResponse
        Dim Sales_Bill_Id As Long
        Dim Sales_Bill_No As String
        Dim EwbNo As String
        Dim EwbDt As String
        Dim EwbValidTill As String
        Dim Net_Amount As Long
        Dim E_WaybillStatus As String
        Dim Company_Id As Long
        Dim Customer_Id As Long
        Dim Fiscal_Year As String
        Dim Customer_Name As String
        Dim Sales_Bill_Date As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' UserCode and User_Code, and UserName and User_Name, are separate fields, so setting one
    ''' leaves its partner at Nothing. The ids are Integer, so copying a Long id above 2,147,483,647
    ''' throws OverflowException.
    ''' </summary>
    Public Structure UsersType
        Dim Ret As Boolean
        Dim userid As Integer
        Dim UserCode As String
        Dim UserName As String
        Dim Dept As String
        ''' <summary>
        ''' PatDept and SampleDept are Strings here but Booleans in UserType. CBool("Y") throws
        ''' InvalidCastException, while "True" converts.
        ''' </summary>
        Dim PatDept As String
        Dim SampleDept As String
        Dim Designation As String
        Dim MailId As String
        Dim Sup1 As String
        Dim Sup2 As String
        Dim User_Active As String
        Dim Branch_Log As String
        Dim Company_Id As Integer
        Dim Branch_Id As Integer
        Dim User_Name As String
        Dim Branch_Name As String
        Dim User_Code As String

    End Structure

    ''' <summary>
    ''' KP_WorkOrder_Date is a real Date, unlike the String dates in the ELMEVEX_ records. An unset
    ''' value is Date.MinValue, not Nothing.
    ''' </summary>
    Public Structure WONO_TYPE
        Dim Ret As Boolean
        Dim KP_WorkOrder_Id As Int64
        Dim KP_WorkOrder_No As Int64
        Dim KP_WorkOrder_Date As Date
        Dim Supplier_Id As Int64
        Dim AccName As String
        Dim JWPNo As String
        ''' <summary>
        ''' IpoNo and BuyerId are Integer while the other ids and numbers in this record are Int64.
        ''' </summary>
        Dim IpoNo As Integer
        Dim StyleNo As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim KP_Id As Int64
        Dim KP_No As Int64
        Dim RefNo As String

    End Structure

    ''' <summary>
    ''' Array form of product rows with separate primary and secondary unit ids and descriptions,
    ''' plus per-tax ids, ledgers and rates. SalesQty and ConQty are Long arrays here, while ConQty
    ''' is Double in ELMEVEX_ProductDetailsTypeMutli, so 2.5 copied here becomes 2.
    ''' </summary>
    Public Structure ELMEVEX_ProductDetailsTypeCusRetMutli
        Dim Product_Details_Id() As Long
        Dim Product_Details_Description() As String
        Dim Category_Id() As Long
        Dim Category_Description() As String
        Dim PriUnitId() As Long
        Dim PriUOM_Description() As String
        Dim SecUintId() As Long
        Dim SecUOM_Description() As String
        Dim SalesQty() As Long
        Dim ConQty() As Long
        Dim CheckBoxSerialNo() As String
        Dim ReturnQty() As Double
        Dim Rate() As Double
        Dim RateinAED() As Double
        Dim TaxId() As Long
        Dim Tax_Description() As String
        Dim Tax_Percentage() As Double
        Dim Discount_Percentage() As Double
        ''' <summary>
        ''' Amount is stored, not computed. Nothing here derives it from Rate, ReturnQty or the tax
        ''' rates, so these arrays can disagree.
        ''' </summary>
        Dim Amount() As Double
        Dim SalesPriRetQty() As Double
        Dim SalesSecRetQty() As Double
        Dim Act_UOM() As Long
        Dim Act_Rate() As Double
        Dim Act_Qty() As Double
        Dim ActualUOMDesc() As String
        Dim ItemCode() As String
        Dim GSTPer() As Double
        Dim SGSTId() As Long
        Dim SGSTLedger() As String
        Dim SGSTPer() As Double
        Dim IGSTId() As Long
        Dim IGSTLedger() As String
        Dim IGSTPer() As Double
        Dim ExciseId() As Long
        Dim ExciseLedger() As String
        Dim ExcisePer() As Double
        Dim RefDC_No() As String
        Dim P_HSNCode() As String
        Dim Salesdetailid() As Long
        Dim OtherDesc() As String
        Dim Pri_ReturnedRate() As Double
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Net_Amount is a Long array while Qty is Double, so totals are whole numbers here: halves
    ''' round to even, so 99.5 becomes 100 and 98.5 becomes 98.
    ''' </summary>
    Public Structure ELMEVEX_Sales_NO_Help_Multi_New
        Dim DCNoid() As Long
        Dim DCNo() As Long
        Dim CompanyId() As Long
        Dim CustomerId() As Long
        Dim BillDate() As String
        Dim Qty() As Double
        Dim Customer_name() As String
        Dim Placeofsupply() As String
        Dim phone() As String
        Dim Net_Amount() As Long
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' This record and TemplateType are distinct. This one has CompanyId, Content and a Boolean
    ''' ZeroSales, while the other has TemplateType and TemplateText.
    ''' </summary>
    Public Structure ELMEVEX_TemplateType
        Dim TemplateId As Long
        Dim CompanyId As Long
        Dim TemplateName As String
        Dim Content As String
        Dim ZeroSales As Boolean
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Trans_code is a Long, so a transporter code with leading zeros loses them and one with
    ''' letters cannot be stored.
    ''' </summary>
    Public Structure ELMEVEX_TransporterType
        Dim Trans_Id As Long
        Dim Trans_code As Long
        Dim Transport_Name As String
        Dim GSTIN As String
        Dim Vehicle_Number As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' SubType is a single Char that defaults to Chr(0). TaxID is an Integer, while
    ''' ELMEVEX_TaxType uses a Long.
    ''' </summary>
    Public Structure TaxType
        Dim Ret As Boolean
        Dim TaxName As String
        Dim TaxID As Integer
        Dim taxPer As Double
        Dim SurCharge As Double
        Dim SubTaxName As String
        Dim SubType As Char
    End Structure
    Public Structure TemplateType
        Dim TemplateId As Long
        Dim TemplateName As String
        Dim TemplateType As String
        Dim TemplateText As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Ret comes first, and the TrackId and TrackName arrays after it are Nothing until sized.
    ''' Nothing keeps their lengths equal.
    ''' </summary>
    Public Structure TrackMulti
        Dim Ret As Boolean
        Dim TrackId() As Integer
        Dim TrackName() As String
    End Structure
    Public Structure TrackNames
        Dim TrackId As Integer
        Dim TrackCode As String
        Dim TrackName As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' One trim item row. Rate and TrimRate, Stock and StockQty, UOM and Unit, and Cons, Allow and
    ''' Consumption are all separate fields, and nothing here computes one from another.
    ''' CostSampleNo and CostsSamplesNo are two distinct Integers.
    ''' </summary>
    Public Structure TrimCodeType
        Dim Ret As Boolean
        Dim TrimID As Long
        Dim ItemCode As String
        Dim TrimType As String
        Dim TrimContent As String
        Dim TypeID As Long
        Dim ContentID As Long
        Dim TrimDesc As String
        Dim TrimColor As String
        Dim TrimSize As String
        Dim TrimStyle As String
        Dim TrimRate As Double
        Dim Stock As Double
        Dim StockQty As Double
        Dim Unit As String
        Dim StockReq As String
        Dim UOM As String
        Dim UOMID As Integer
        Dim RateUOM As String
        Dim RateUOMID As Integer
        Dim Currency As String
        Dim Rate As Double
        Dim Active As String
        Dim Itemtype As String
        Dim CostSampleNo As Integer
        Dim CostsSamplesNo As Integer
        Dim Cons As Double
        Dim Allow As Double
        Dim Source As String
        Dim Remarks As String
        Dim Consumption As Double
    End Structure
    ''' <summary>
    ''' Trim goods receipt header with Long ids and numbers and String dates. TrimGrType below holds
    ''' similar data with Integer numbers.
    ''' </summary>
    Public Structure TrimGrNoType
        Dim ret As Boolean
        Dim TrimGrId As Long
        Dim TrimGrNo As Long
        Dim TrimGrDate As String
        Dim TrimPoId As Long
        Dim TrimPONo As Long
        Dim TrimPoDate As String
        Dim TrimDelDate As String
        Dim vendorId As Long
        Dim Vendor As String
        Dim TrimDcNo As String
        Dim TrimDCDate As String
        Dim GatePassNo As String
        Dim Remarks As String
        Dim CompanyID As Long
        Dim Company As String
    End Structure
    ''' <summary>
    ''' RecNo, PoNo, VendorId and CompanyId are Integer, so a Long number above 2,147,483,647 from
    ''' TrimGrNoType throws OverflowException when copied here.
    ''' </summary>
    Public Structure TrimGrType
        Dim ret As Boolean
        Dim RecSNo As Integer
        Dim RecNo As Integer
        Dim RecDt As String
        Dim DcDt As String
        Dim Vendor As String
        Dim VendorId As Integer
        Dim PoNo As Integer
        Dim PurNo As String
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
    ''' <summary>
    ''' Trim_Issue_Date is a Date while Wono is a String. WONO_TYPE holds work order numbers as
    ''' Int64, so moving Wono there needs CLng, which throws InvalidCastException on non-numeric
    ''' text.
    ''' </summary>
    Public Structure TrimIssueNoType
        Dim Ret As Boolean
        Dim Trim_Issue_Id As Long
        Dim Trim_IssueNo As Long
        Dim Trim_Issue_Date As Date
        Dim Wono As String
        Dim Receiver_Name As String
    End Structure
    ''' <summary>
    ''' PONO, POID and Trim_Po_ID are three separate Integers, and PurNo is a String. TrimPoHelp
    ''' holds Pono as a Long.
    ''' </summary>
    Public Structure TrimPOType
        Dim Ret As Boolean
        Dim PurNo As String
        Dim PONO As Integer
        Dim POID As Integer
        Dim Trim_Po_ID As Integer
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
        Dim ProcessPoNo As Integer
        Dim PoType As String
        Dim Source As String
        Dim PurType As String
        Dim Company As String
        Dim CompanyId As Long
        Dim tounit As Integer
    End Structure
    ''' <summary>
    ''' A subset of the TrimPOType columns, with Pono, Vendorid and CompanyId as Long instead of
    ''' Integer.
    ''' </summary>
    Public Structure TrimPoHelp
        Dim Ret As Boolean
        Dim Pono As Long
        Dim PurNo As String
        Dim Vendor As String
        Dim Vendorid As Long
        Dim Podt As String
        Dim DelDt As String
        Dim Company As String
        Dim CompanyId As Long
    End Structure
    ''' <summary>
    ''' The return and receipt dates are Date values, so unset ones read as Date.MinValue. AccId is
    ''' an Integer while the other ids are Long.
    ''' </summary>
    Public Structure TrimPurchaseReturnType
        Dim Ret As Boolean
        Dim Trim_Return_Id As Long
        Dim Trim_Return_No As Long
        Dim Trim_Return_Date As Date
        Dim Trim_Gr_Id As Long
        Dim Trim_Dc_No As String
        Dim Trim_Gr_No As Long
        Dim Trim_Gr_Date As Date
        Dim AccId As Integer
        Dim AccName As String
    End Structure
    ''' <summary>
    ''' Same pattern of Long ids and Date fields as TrimPurchaseReturnType, except that AccId is a
    ''' Long here.
    ''' </summary>
    Public Structure TrimQCPassType
        Dim Ret As Boolean
        Dim Trim_QC_Id As Long
        Dim Trim_QC_No As Long
        Dim Trim_Gr_Id As Long
        Dim Trim_Gr_No As Long
        Dim Trim_Gr_Date As Date
        Dim Trim_Dc_No As String
        Dim Trim_Dc_Date As Date
        Dim AccId As Long
        Dim AccName As String
    End Structure
    ''' <summary>
    ''' PONO and VendorId are Strings here while TrimRetType holds them as Long. CLng throws
    ''' InvalidCastException when either holds non-numeric text.
    ''' </summary>
    Public Structure TrimQcType
        Dim Ret As Boolean
        Dim QcSNo As Integer
        Dim Finyear As Integer
        Dim QcNo As Integer
        Dim QcDt As String
        Dim PONO As String
        Dim PurNo As String
        Dim Vendor As String
        Dim VendorId As String
        Dim RecsNo As Integer
        Dim RecNo As Integer
        Dim Remarks As String
        Dim RecDt As String
        Dim DcDt As String
        Dim PoType As String
        Dim Tounit As Integer
        Dim Company As String
    End Structure
    ''' <summary>
    ''' RetDt and RecDt are Strings here, unlike the Date fields of TrimPurchaseReturnType.
    ''' </summary>
    Public Structure TrimRetType
        Dim Ret As Boolean
        Dim RetsNo As Long
        Dim RetNo As Long
        Dim RetDt As String
        Dim PONO As Long
        Dim RecsNo As Long
        Dim RecNo As Long
        Dim VendorId As Long
        Dim Vendor As String
        Dim Purpose As String
        Dim CompanyID As Long
        Dim Company As String
        Dim PoType As String
        Dim PurNo As String
        Dim RecDt As String
    End Structure
    ''' <summary>
    ''' WoNo is an Integer while WONO_TYPE uses Int64 numbers, so a work order number above
    ''' 2,147,483,647 cannot be copied here.
    ''' </summary>
    Public Structure TrimReturntoSubcontractorType
        Dim Ret As Boolean
        Dim Trim_ReturnReceipt_Id As Long
        Dim Trim_ReturnReceipt_No As Long
        Dim Trim_ReturnReceipt_Date As Date
        Dim Trim_ReturnReceipt_Dc_No As String
        Dim Trim_ReturnReceipt_Dc_Date As Date
        Dim WoNo As Integer
        Dim WoDt As Date
        Dim AccId As Integer
        Dim AccName As String
    End Structure
    ''' <summary>
    ''' Code is text and UOMId is an Integer. UOMType carries the same data under the names UOMCode
    ''' and UOMDesc.
    ''' </summary>
    Public Structure UOMCode
        Dim Code As String
        Dim UOMId As Integer
        Dim UOMDesc As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' The converter and UOM ids are Integer, while ELMEVEX_UOMType uses Long ids.
    ''' </summary>
    Public Structure UOMConvType
        Dim UOMConverterId As Integer
        Dim Base_UOMID As Integer
        Dim Target_UOMId As Integer
        Dim BaseUOM As String
        Dim TargetUOM As String
        ''' <summary>
        ''' ToConvertOpr holds the operator as text and ToConvertValue holds the factor. The record
        ''' applies neither, so callers must interpret the operator string themselves.
        ''' </summary>
        Dim ToConvertOpr As String
        Dim ToConvertValue As Double
        Dim Ret As Boolean
    End Structure
    Public Structure UOMType
        Dim UOMId As Integer
        Dim UOMCode As String
        Dim UOMDesc As String
        Dim Ret As Boolean
    End Structure
    Public Structure UnitType
        Dim Unit As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' The only record here without a Ret field. intUserId is a Long and User_Id is a String, and
    ''' they are separate members, so setting one leaves the other unchanged. PatDept, SampleDept,
    ''' blnBuyerlog and blnAdvOpts are Booleans that default to False.
    ''' </summary>
    Public Structure UserType
        Dim intUserId As Long
        Dim strUserName As String
        Dim strUserCode As String
        Dim strBuyerIds As String
        Dim Dept As String
        Dim PatDept As Boolean
        Dim SampleDept As Boolean
        Dim blnBuyerlog As Boolean
        Dim blnAdvOpts As Boolean
        Dim EMAIL As String
        Dim User_Active As String
        Dim Special_User As String
        Dim SalesMan As String
        Dim Customer_Log As String
        Dim Branch_Log As String
        Dim User_Id As String
        Dim UserPwd As String
        Dim AdminUser As String
        Dim Auth_User As String
        Dim Trans_Alert_Reqd As String
        Dim Credit_Access As String
    End Structure

End Class
End Namespace
