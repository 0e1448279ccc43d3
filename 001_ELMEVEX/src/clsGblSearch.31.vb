' Three lookup functions let the user pick a delivery challan, a lighter challan header, or a
' delivery notification record from a modal help dialog, and hand the chosen row back as a typed
' result. Each follows the same sequence on state shared across the partial class: it fills the
' StrColName, StrColCap and StrColWidth arrays index by index, builds the SQL text in HelpQry,
' opens frmHelp, and then copies fields from HelpDT. The arrays and HelpQry must be set before
' PopulateControls is called, and the result fields come only from HelpDT.Rows(0) after the dialog
' closes. Each call replaces the arrays and query left by the previous lookup.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Returns the full set of 39 challan header columns, with customer, consignee, both branch
    ''' names, currency and warehouse resolved through joins. StrDefText is trimmed and passed to
    ''' the dialog. StrCond is appended verbatim to the WHERE clause. Ret becomes True only when
    ''' HelpDT holds at least one row.
    ''' </summary>
    Public Function ELMEVEX_DeliveryChellanHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_DeliveryChellanType
        ' The three arrays are parallel: index n in StrColName, StrColCap and StrColWidth
        ' describes the same grid column. Adding a column means setting that index in all three
        ' and matching its alias in HelpQry. Each array has 40 slots (0 to 39) and only 0 to 38
        ' are filled here, so slot 39 stays Nothing.
        StrColName = New Object(39) {}
        StrColCap = New Object(39) {}
        StrColWidth = New Object(39) {}
        StrColName(0) = "Delivery_Chellan_Id"
        StrColName(1) = "Prefix"
        StrColName(2) = "Delivery_Chellan_No"
        StrColName(3) = "Delivery_Chellan_Date"
        StrColName(4) = "Customer_Id"
        StrColName(5) = "Customer_Code"
        StrColName(6) = "Customer_Name"
        StrColName(7) = "Remarks"
        StrColName(8) = "Total_Amount"
        StrColName(9) = "Branch_Id"
        StrColName(10) = "Type"
        StrColName(11) = "department"
        StrColName(12) = "Consignee_Id"
        StrColName(13) = "Consignee_Name"
        StrColName(14) = "Consignee_Code"
        StrColName(15) = "CBranch_Id"
        ' Two branch columns come from different tables. Branch_Name is the company branch joined
        ' on CBranch_Id (alias BRL), while BBranchName is the branch master joined on Branch_Id
        ' (alias BM). Their captions at indices 16 and 17 follow those sources.
        StrColName(16) = "Branch_Name"
        StrColName(17) = "BBranchName"
        StrColName(18) = "CURRENCY_ID"
        StrColName(19) = "Currency"
        StrColName(20) = "Warehouse_Id"
        StrColName(21) = "Warehouse_name"
        StrColName(22) = "DeliveryNote"
        StrColName(23) = "DeliveryType"
        StrColName(24) = "Order_Ref_Num"
        StrColName(25) = "Order_Ref_date"
        StrColName(26) = "EXCHANGE_RATE"
        StrColName(27) = "Add1"
        StrColName(28) = "Add2"
        StrColName(29) = "DC_PO_NO"
        StrColName(30) = "DC_PO_Date"
        StrColName(31) = "RoundOff"
        StrColName(32) = "RoundOffAmt"
        StrColName(33) = "CPerson"
        StrColName(34) = "CContactNo"
        StrColName(35) = "OrderedBy"
        StrColName(36) = "DispatchedBy"
        StrColName(37) = "Get_product_from_Pi"
        StrColName(38) = "Get_product_from_Quotation"

        StrColCap(0) = "Delivery_Chellan_Id"
        StrColCap(1) = "Prefix"
        StrColCap(2) = "DC No"
        StrColCap(3) = "DC Date"
        StrColCap(4) = "Customer Id"
        StrColCap(5) = "Customer Code"
        StrColCap(6) = "Customer Name"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "Total_Amount"
        StrColCap(9) = "Branch_Id"
        StrColCap(10) = "Type"
        StrColCap(11) = "department"
        StrColCap(12) = "Consignee_Id"
        StrColCap(13) = "Consignee_Name"
        StrColCap(14) = "Consignee_Code"
        StrColCap(15) = "CBranch_Id"
        StrColCap(16) = "CBranch_Name"
        StrColCap(17) = "Branch_Name"
        StrColCap(18) = "CURRENCY_ID"
        StrColCap(19) = "Currency"
        StrColCap(20) = "Warehouse_Id"
        StrColCap(21) = "Warehouse_name"
        StrColCap(22) = "DeliveryNote"
        StrColCap(23) = "DeliveryType"
        StrColCap(24) = "Order_Ref_Num"
        StrColCap(25) = "Order_Ref_date"
        StrColCap(26) = "EXCHANGE_RATE"
        StrColCap(27) = "Add1"
        StrColCap(28) = "Add2"
        StrColCap(29) = "DC_PO_NO"
        StrColCap(30) = "DC_PO_Date"
        StrColCap(31) = "RoundOff"
        StrColCap(32) = "RoundOffAmt"
        StrColCap(33) = "CPerson"
        StrColCap(34) = "CContactNo"
        StrColCap(35) = "OrderedBy"
        StrColCap(36) = "DispatchedBy"
        StrColCap(37) = "Get_product_from_Pi"
        StrColCap(38) = "Get_product_from_Quotation"

        ' Only four columns get a non-zero width: DC No and DC Date at 80, Customer Name at 250
        ' and Total_Amount at 100. Every other column has width 0 but is still fetched, so its
        ' value can be copied into the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 250
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 0
        StrColWidth(30) = 0
        StrColWidth(31) = 0
        StrColWidth(32) = 0
        StrColWidth(33) = 0
        StrColWidth(34) = 0
        StrColWidth(35) = 0
        StrColWidth(36) = 0
        StrColWidth(37) = 0
        StrColWidth(38) = 0

        ' Style 103 in convert renders dates as dd/mm/yyyy text, so Delivery_Chellan_Date and
        ' Order_Ref_date reach the result as strings. The isnull wrappers turn missing branch and
        ' warehouse ids into 0 and missing names into empty text; several of those columns are
        ' later read with Trim alone. CL and UM are joined but none of their columns are selected.
        ' Distinct collapses the repeated challan rows that several customer log entries would
        ' produce, and those aliases stay available to conditions in StrCond.
        HelpQry = "select distinct DCH.Delivery_Chellan_Id,DCH.Prefix,DCH.Delivery_Chellan_No,convert(varchar(10),DCH.Delivery_Chellan_Date,103) as Delivery_Chellan_Date ," _
                & " DCH.Customer_Id,CM.Customer_Code,CM.Customer_Name,DCH.Remarks,DCH.Total_Amount,isnull(DCH.Branch_Id,0) as Branch_Id,DCH.Type,DCH.department,DCH.Consignee_Id,isnull(CO.Consignee_Name,'')as Consignee_Name ,isnull(CO.Consignee_Code,'')as Consignee_Code,DCH.CBranch_Id,BRL.Branch_Name,isnull(BM.Branch_Name,'') as BBranchName,DCH.CURRENCY_ID,isnull(CU.Currency,'') as  Currency,isnull(DCH.Warehouse_Id,0) as Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name,DeliveryNote,DeliveryType,isnull(DCH.Order_Ref_Num,'') as  Order_Ref_Num,convert(varchar(10),DCH.Order_Ref_date,103) as  Order_Ref_date," _
                & "DCH.EXCHANGE_RATE,dch.Add1,dch.Add2,DCH.DC_PO_NO,DCH.DC_PO_Date,RoundOff,isnull(RoundOffAmt,0) as RoundOffAmt,CPerson,CContactNo,OrderedBy,DispatchedBy,DCH.Get_Product_From_Pi,DCH.Get_Product_From_Quotation   " _
                & " from  ELMEVEX_Delivery_Chellan_Header as DCH left outer join  Elmevex_branch_Mst  as BM on ( DCH.Branch_Id = BM.Branch_Id) left outer join TblConsigneeMaster as CO on CO.Consignee_Id=DCH.Consignee_Id  left outer join CURRENCYMASTER as CU on (DCH.CURRENCY_ID = CU.CurrencyId) left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = DCH.Customer_Id left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id left outer" _
                & " join  ELMEVEX_COMPANY_WAREHOUSE as WR on DCH.Warehouse_Id=WR.Warehouse_Id   left outer join elmevex_company_branch as brl on brl.Branch_Id = dch.CBranch_Id left outer join  elmevex_customer_mst as cm on cm.Customer_Id=dch.Customer_Id  where 1=1"
        ' StrCond follows "where 1=1" directly, so a caller must start it with a space and AND,
        ' for example " and DCH.Customer_Id=5". An empty StrCond lists every challan.
        HelpQry = HelpQry & StrCond
        ' Descending id order puts the highest Delivery_Chellan_Id first in the list.
        HelpQry = HelpQry & " Order by Delivery_Chellan_Id Desc"

        ' The function name doubles as the return variable, so this fresh structure is returned
        ' even when no row is chosen or an exception occurs.
        ELMEVEX_DeliveryChellanHelp = New ELMEVEX_DeliveryChellanType
        Dim obj As New frmHelp
        ' ShowDialog runs only when PopulateControls returns True. The form is disposed either
        ' way, and HelpDT is read afterwards whichever branch ran.
        If obj.PopulateControls(2, " Delivery Challan Help", 1, Trim(StrDefText), True) = True Then
            obj.ShowDialog()
        End If
        obj.Dispose()
        Try
            ' Only the first row of HelpDT is used. With zero rows no field is set and Ret keeps
            ' its default value.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set to True before any field is copied, so the Catch block has to reset
                ' it to False. Fields copied before a failing column keep their values.
                ELMEVEX_DeliveryChellanHelp.Ret = True
                ELMEVEX_DeliveryChellanHelp.Delivery_Chellan_Id = Val(HelpDT.Rows(0)("Delivery_Chellan_Id"))
                ELMEVEX_DeliveryChellanHelp.Delivery_Chellan_No = Trim(HelpDT.Rows(0)("Delivery_Chellan_No"))
                ELMEVEX_DeliveryChellanHelp.Delivery_Chellan_Date = Trim(HelpDT.Rows(0)("Delivery_Chellan_Date"))
                ELMEVEX_DeliveryChellanHelp.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ELMEVEX_DeliveryChellanHelp.Customer_Code = Trim(Convert.ToString(HelpDT.Rows(0)("Customer_Code")))
                ELMEVEX_DeliveryChellanHelp.Customer_Name = Trim(Convert.ToString(HelpDT.Rows(0)("Customer_Name")))
                ELMEVEX_DeliveryChellanHelp.Remarks = Trim(Convert.ToString(HelpDT.Rows(0)("Remarks")))
                ELMEVEX_DeliveryChellanHelp.Total_Amount = Val(HelpDT.Rows(0)("Total_Amount"))
                ' Branch_Id passes through Trim, which turns the number into text. Because the
                ' query wraps it in isnull, a challan without a branch yields "0".
                ELMEVEX_DeliveryChellanHelp.Branch_Id = Trim(HelpDT.Rows(0)("Branch_Id"))
                ELMEVEX_DeliveryChellanHelp.Type = Val(HelpDT.Rows(0)("Type"))
                ELMEVEX_DeliveryChellanHelp.Prefix = Trim(Convert.ToString(HelpDT.Rows(0)("Prefix")))
                ELMEVEX_DeliveryChellanHelp.department = Trim(Convert.ToString(HelpDT.Rows(0)("department")))
                ELMEVEX_DeliveryChellanHelp.Consignee_Id = Val(HelpDT.Rows(0)("Consignee_Id"))
                ELMEVEX_DeliveryChellanHelp.Consignee_Name = Trim(HelpDT.Rows(0)("Consignee_Name"))
                ELMEVEX_DeliveryChellanHelp.Consignee_Code = Trim(Convert.ToString(HelpDT.Rows(0)("Consignee_Code")))
                ' CBranch_Name takes the Branch_Name column, which the query fills from the
                ' company branch on CBranch_Id, not from the branch master.
                ELMEVEX_DeliveryChellanHelp.CBranch_Name = Trim(Convert.ToString(HelpDT.Rows(0)("Branch_Name")))
                ' Convert.ToString before Val turns a DBNull CBranch_Id into empty text, which Val
                ' reads as 0.
                ELMEVEX_DeliveryChellanHelp.CBranch_Id = Val(Convert.ToString(HelpDT.Rows(0)("CBranch_Id")))
                ELMEVEX_DeliveryChellanHelp.BBranchName = Trim(HelpDT.Rows(0)("BBranchName"))
                ELMEVEX_DeliveryChellanHelp.CURRENCY_ID = Val(HelpDT.Rows(0)("CURRENCY_ID"))
                ELMEVEX_DeliveryChellanHelp.CURRENCY_DESC = Trim(HelpDT.Rows(0)("Currency"))
                ELMEVEX_DeliveryChellanHelp.WarehouseID = Val(HelpDT.Rows(0)("Warehouse_Id"))
                ELMEVEX_DeliveryChellanHelp.WarehouseName = Trim(HelpDT.Rows(0)("Warehouse_Name"))
                ELMEVEX_DeliveryChellanHelp.DeliveryNote = Trim(Convert.ToString(HelpDT.Rows(0)("DeliveryNote")))
                ELMEVEX_DeliveryChellanHelp.DeliveryType = Trim(Convert.ToString(HelpDT.Rows(0)("DeliveryType")))
                ELMEVEX_DeliveryChellanHelp.Order_Ref_Num = Trim(HelpDT.Rows(0)("Order_Ref_Num"))
                ELMEVEX_DeliveryChellanHelp.Order_Ref_date = Trim(Convert.ToString(HelpDT.Rows(0)("Order_Ref_date")))
                ELMEVEX_DeliveryChellanHelp.EXCHANGE_RATE = Val(HelpDT.Rows(0)("EXCHANGE_RATE"))
                ELMEVEX_DeliveryChellanHelp.add1 = Trim(Convert.ToString(HelpDT.Rows(0)("Add1")))
                ELMEVEX_DeliveryChellanHelp.add2 = Trim(Convert.ToString(HelpDT.Rows(0)("Add2")))
                ELMEVEX_DeliveryChellanHelp.PO_No = Trim(Convert.ToString(HelpDT.Rows(0)("DC_PO_NO")))
                ELMEVEX_DeliveryChellanHelp.Po_Date = Trim(Convert.ToString(HelpDT.Rows(0)("DC_PO_Date")))
                ELMEVEX_DeliveryChellanHelp.RoundOff = Trim(Convert.ToString(HelpDT.Rows(0)("RoundOff")))
                ELMEVEX_DeliveryChellanHelp.RoundOffAmt = Val(HelpDT.Rows(0)("RoundOffAmt"))
                ELMEVEX_DeliveryChellanHelp.CPerson = Trim(Convert.ToString(HelpDT.Rows(0)("CPerson")))
                ELMEVEX_DeliveryChellanHelp.CContactNo = Trim(Convert.ToString(HelpDT.Rows(0)("CContactNo")))
                ELMEVEX_DeliveryChellanHelp.OrderedBy = Trim(Convert.ToString(HelpDT.Rows(0)("OrderedBy")))
                ELMEVEX_DeliveryChellanHelp.DispatchedBy = Trim(Convert.ToString(HelpDT.Rows(0)("DispatchedBy")))
                ELMEVEX_DeliveryChellanHelp.GetProductFromPi = Trim(Convert.ToString(HelpDT.Rows(0)("Get_Product_From_Pi")))
                ELMEVEX_DeliveryChellanHelp.GetProductFromQuotation = Trim(Convert.ToString(HelpDT.Rows(0)("Get_Product_From_Quotation")))

            End If
        Catch ex As Exception
            ' The full exception text, including its stack trace, is shown to the user, and the
            ' lookup returns with Ret False.
            MsgBox(ex.ToString)
            ELMEVEX_DeliveryChellanHelp.Ret = False
        End Try
    End Function

    ''' <summary>
    ''' A lighter challan lookup that fetches 11 columns. It adds E_WaybillStatus and drops the
    ''' consignee, branch, currency name and warehouse data. It follows the same fill, query, dialog
    ''' and copy sequence as the full challan help.
    ''' </summary>
    Public Function ELMEVEX_DeliveryChellan_header_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_DeliveryChellanheaderType
        ' The arrays keep 40 slots although only indices 0 to 10 are filled. The parallel-index
        ' rule across the three arrays still applies.
        StrColName = New Object(39) {}
        StrColCap = New Object(39) {}
        StrColWidth = New Object(39) {}
        StrColName(0) = "Delivery_Chellan_Id"
        StrColName(1) = "Delivery_Chellan_No"
        StrColName(2) = "Delivery_Chellan_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Customer_Code"
        StrColName(5) = "Customer_Name"
        StrColName(6) = "Type"
        StrColName(7) = "CURRENCY_ID"
        StrColName(8) = "DC_PO_NO"
        StrColName(9) = "E_WaybillStatus"
        StrColName(10) = "Total_Amount"

        StrColCap(0) = "Delivery_Chellan_Id"
        StrColCap(1) = "DC No"
        StrColCap(2) = "DC Date"
        StrColCap(3) = "Customer Id"
        StrColCap(4) = "Customer Code"
        StrColCap(5) = "Customer Name"
        StrColCap(6) = "Type"
        StrColCap(7) = "CURRENCY_ID"
        StrColCap(8) = "PO No"
        StrColCap(9) = "E_WaybillStatus"
        StrColCap(10) = "Total Amount"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 200
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        StrColWidth(10) = 80

        ' BM, CL and UM are joined but contribute no columns. They matter only to conditions in
        ' StrCond that refer to those aliases, and distinct removes the duplicate challan rows
        ' that the joins can produce.
        HelpQry = "select distinct DCH.Delivery_Chellan_Id,DCH.Delivery_Chellan_No,convert(varchar(10),DCH.Delivery_Chellan_Date,103) as Delivery_Chellan_Date , DCH.Customer_Id,CM.Customer_Code,CM.Customer_Name,DCH.Type,DCH.CURRENCY_ID,DC_PO_NO,DCH.E_WaybillStatus,DCH.Total_Amount  " _
                & "from  ELMEVEX_Delivery_Chellan_Header as DCH    left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = DCH.Customer_Id left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id    left outer join  elmevex_customer_mst as cm on cm.Customer_Id=dch.Customer_Id  " _
                & "LEFT OUTER JOIN ELMEVEX_BRANCH_MST AS bm ON bM.Branch_Id=DCH.Branch_Id  where 1=1"
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Delivery_Chellan_Id Desc"
        ELMEVEX_DeliveryChellan_header_Help = New ELMEVEX_DeliveryChellanheaderType
        Dim obj As New frmHelp
        ' These arguments differ from the full challan help only in the first value, 1 instead of
        ' 2.
        If obj.PopulateControls(1, " Delivery Challan Help", 1, Trim(StrDefText), True) = True Then
            obj.ShowDialog()
        End If
        obj.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_DeliveryChellan_header_Help.Ret = True
                ELMEVEX_DeliveryChellan_header_Help.Delivery_Chellan_Id = Val(HelpDT.Rows(0)("Delivery_Chellan_Id"))
                ELMEVEX_DeliveryChellan_header_Help.Delivery_Chellan_No = Trim(HelpDT.Rows(0)("Delivery_Chellan_No"))
                ELMEVEX_DeliveryChellan_header_Help.Delivery_Chellan_Date = Trim(HelpDT.Rows(0)("Delivery_Chellan_Date"))
                ELMEVEX_DeliveryChellan_header_Help.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ELMEVEX_DeliveryChellan_header_Help.Customer_Code = Trim(Convert.ToString(HelpDT.Rows(0)("Customer_Code")))
                ELMEVEX_DeliveryChellan_header_Help.Customer_Name = Trim(Convert.ToString(HelpDT.Rows(0)("Customer_Name")))
                ' DC_PO_NO is read through Val, so only a leading number survives: "45/A" gives 45
                ' and "PO123" gives 0.
                ELMEVEX_DeliveryChellan_header_Help.DC_PO_NO = Val(HelpDT.Rows(0)("DC_PO_NO"))
                ELMEVEX_DeliveryChellan_header_Help.Type = Val(HelpDT.Rows(0)("Type"))
                ELMEVEX_DeliveryChellan_header_Help.CURRENCY_ID = Val(HelpDT.Rows(0)("CURRENCY_ID"))
                ELMEVEX_DeliveryChellan_header_Help.E_WaybillStatus = Trim(Convert.ToString(HelpDT.Rows(0)("E_WaybillStatus")))
                ELMEVEX_DeliveryChellan_header_Help.Total_Amount = Val(HelpDT.Rows(0)("Total_Amount"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ELMEVEX_DeliveryChellan_header_Help.Ret = False
        End Try
    End Function

    ''' <summary>
    ''' Looks up delivery notification headers. The query supplies constant placeholders for the
    ''' dispatch and user columns, so DispatchId and DISPATCH come back as 0 and DispatchIdName as
    ''' empty text whenever a row is read.
    ''' </summary>
    Public Function ELMEVEX_Delivery_Help(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_Delivery_NO_Help
        ' Eleven slots are allocated, and indices 0 to 7 are filled.
        StrColName = New Object(10) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(10) {}

        StrColName(0) = "Dc_Nfy_Id"
        StrColName(1) = "Dc_Nfy_No"
        StrColName(2) = "Dispatch_Id"
        StrColName(3) = "Dispatch_No"
        StrColName(4) = "BillDate"
        StrColName(5) = "USER_Name"
        StrColName(6) = "Total_Qty"
        StrColName(7) = "Remarks"


        StrColCap(0) = "DN_Id"
        StrColCap(1) = "DN No"
        StrColCap(2) = "DispatchID"
        StrColCap(3) = "DispatchNo"
        StrColCap(4) = "DN Date"
        StrColCap(5) = "USER_Name"
        StrColCap(6) = "Total_Qty"
        StrColCap(7) = "Remarks"


        StrColWidth(0) = 0
        StrColWidth(1) = 75
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 150
        StrColWidth(7) = 200
        ' TOT_QTY is aliased to Total_Qty and the date to BillDate so that the names match
        ' StrColName, and the copy below reads the row by these aliases. StrCond follows "where
        ' 1=1" and needs a leading AND, as in the challan lookups.
        HelpQry = "SELECT Dc_Nfy_Id ,Dc_Nfy_No ,0 as Dispatch_Id,0 as Dispatch_No,convert(varchar(10),Dc_Nfy_Date,103) as BillDate,'' as User_Name,TOT_QTY as Total_Qty,DC.Remarks FROM ELMEVEX_DELIVERY_NFY_HEADER as DC where 1=1 "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Dc_Nfy_Id Desc"
        ELMEVEX_Delivery_Help = New ELMEVEX_Delivery_NO_Help
        Dim obj As New frmHelp
        ' This call passes 2 as the third argument, where both challan lookups pass 1.
        If obj.PopulateControls(1, "DELIVERY Help", 2, Trim(StrDeftext), True) = True Then
            obj.ShowDialog()
        End If
        obj.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                i = HelpDT.Rows.Count - 1
                ' Values are assigned straight from the row without Val, Trim or Convert.ToString,
                ' so each one relies on implicit conversion to its field's type.
                ELMEVEX_Delivery_Help.Dc_Nfy_Id = HelpDT.Rows(0)("Dc_Nfy_Id")
                ELMEVEX_Delivery_Help.Dc_Nfy_No = HelpDT.Rows(0)("Dc_Nfy_No")
                ELMEVEX_Delivery_Help.DispatchId = HelpDT.Rows(0)("Dispatch_Id")
                ELMEVEX_Delivery_Help.DISPATCH = HelpDT.Rows(0)("Dispatch_No")
                ELMEVEX_Delivery_Help.BillDate = HelpDT.Rows(0)("BillDate")
                ELMEVEX_Delivery_Help.DispatchIdName = HelpDT.Rows(0)("User_Name")
                ELMEVEX_Delivery_Help.Qty = HelpDT.Rows(0)("Total_Qty")
                ELMEVEX_Delivery_Help.remarks = HelpDT.Rows(0)("Remarks")
                ' Ret is set last, so an exception on any earlier field leaves it at its default.
                ' Unlike the challan lookups, the Catch block here does not set Ret.
                ELMEVEX_Delivery_Help.Ret = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
