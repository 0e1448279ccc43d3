' Opens a modal lookup dialog for sales orders, customer purchase orders or branches, and returns
' the chosen row as a typed result. Each function first fills the class-level StrColName,
' StrColCap and StrColWidth arrays and the HelpQry text. It then creates frmHelp, calls
' PopulateControls, and shows the dialog only if that call returns True. After the form is
' disposed, it copies the first row of the shared HelpDT table into its result and sets Ret to
' True. If the table is empty, the result is left as created, and any read error is shown in a
' message box and returns Ret False. Because these members are shared class state, each lookup
' overwrites the previous setup, so a lookup's setup must be complete before its form is created.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch
#Region "SO Order Type"
#End Region
    ''' <summary>
    ''' Looks up a sales order from ELMEVEX_SalesOrder_HDR. StrDefText is trimmed and passed to
    ''' PopulateControls. StrCond is added to the query's WHERE clause, and an empty StrCond lists
    ''' every order that passes the base joins.
    ''' </summary>
    Public Function ELMEVEX_Order_NoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_OrderType
        StrColName = New Object(45) {}
        StrColCap = New Object(45) {}
        StrColWidth = New Object(45) {}

        ' Index i of StrColName, StrColCap and StrColWidth describes the same column, and indexes
        ' 0 to 40 follow the SELECT list position by position. For example, index 21 is
        ' BRL.Branch_Name, which is why the copy code below can read it as Item(21).
        StrColName(0) = "Order_No"
        StrColName(1) = "Order_Date"
        StrColName(2) = "Customer_Code"
        StrColName(3) = "Customer_Name"
        StrColName(4) = "Net_Amount"
        StrColName(5) = "Customer_Id"
        StrColName(6) = "Delivery_Date"
        StrColName(7) = "cust_po_ref"
        StrColName(8) = "PO_Order_Ref_Date"
        StrColName(9) = "Branch"
        StrColName(10) = "Order_Id"
        StrColName(11) = "Remarks"
        StrColName(12) = "Total_Amount"
        StrColName(13) = "Discount_Amount"
        StrColName(14) = "VAT_Amount"
        StrColName(15) = "CST_Amount"
        StrColName(16) = "CurrencyId"
        StrColName(17) = "Currency"
        StrColName(18) = "EXCHANGE_RATE"
        StrColName(19) = "Branch_Id"
        StrColName(20) = "CBranch_Id"
        StrColName(21) = "CBranch_Name"
        StrColName(22) = "User_Name"
        StrColName(23) = "User_Id"
        StrColName(24) = "Approve"
        StrColName(25) = "ApproveDate"
        StrColName(26) = "ApproveBy"
        StrColName(27) = "DutyAmt"
        StrColName(28) = "So_TransType"
        StrColName(29) = "SoInvoiceType"
        StrColName(30) = "PIRef_No"
        StrColName(31) = "PIRef_Date"
        StrColName(32) = "LPO_Id"
        StrColName(33) = "RoundOff"
        StrColName(34) = "RoundOffAmt"
        StrColName(35) = "PORefId"
        StrColName(36) = "RegisterType"
        StrColName(37) = "IGSTApplicable"
        StrColName(38) = "Round_off_status"
        StrColName(39) = "depart_id"
        StrColName(40) = "departmentName"

        ' Index 7 is captioned PO_Order_Ref_No, although it holds the cust_po_ref column.
        StrColCap(0) = "Order No"
        StrColCap(1) = "Order Date"
        StrColCap(2) = "Customer Code"
        StrColCap(3) = "Customer Name"
        StrColCap(4) = "Net Amount"
        StrColCap(5) = "Customer Id"
        StrColCap(6) = "Delivery_Date"
        StrColCap(7) = "PO_Order_Ref_No"
        StrColCap(8) = "PO_Order_Ref_Date"
        StrColCap(9) = "Branch"
        StrColCap(10) = "Order Id"
        StrColCap(11) = "Remarks"
        StrColCap(12) = "Total Amount"
        StrColCap(13) = "Discount Amount"
        StrColCap(14) = "VAT Amount"
        StrColCap(15) = "CST Amount"
        StrColCap(16) = "CurrencyId"
        StrColCap(17) = "Currency"
        StrColCap(18) = "EXCHANGE_RATE"
        StrColCap(19) = "Branch_Id"
        StrColCap(20) = "CBranch_Id"
        StrColCap(21) = "CBranch_Name"
        StrColCap(22) = "User_Name"
        StrColCap(23) = "User_Id"
        StrColCap(24) = "Approve"
        StrColCap(25) = "ApproveDate"
        StrColCap(26) = "ApproveBy"
        StrColCap(27) = "DutyAmt"
        StrColCap(28) = "So_TransType"
        StrColCap(29) = "SoInvoiceType"
        StrColCap(30) = "PIRef_No"
        StrColCap(31) = "PIRef_Date"
        StrColCap(32) = "LPO_Id"
        StrColCap(33) = "RoundOff"
        StrColCap(34) = "RoundOffAmt"
        StrColCap(35) = "PORefId"
        StrColCap(36) = "RegisterType"
        StrColCap(37) = "IGSTApplicable"
        StrColCap(38) = "Round_off_status"
        StrColCap(39) = "depart_id"
        StrColCap(40) = "departmentName"


        ' Only indexes 0, 1 and 3 to 8 get a nonzero width. Every other column has width 0,
        ' including Order_Id and Customer_Id, which the result is built from.
        StrColWidth(0) = 100
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 200
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 100
        StrColWidth(7) = 100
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
        StrColWidth(39) = 0
        StrColWidth(40) = 0

        ' Convert with style 103 turns each date into day/month/year text of up to 10 characters,
        ' so the dates come back as strings, not date values. The comma-joined tables are matched
        ' in WHERE, so an order is listed only when its customer, currency and company branch rows
        ' exist. The salesman, department and branch joins are outer, and isnull gives '' or 0
        ' when they find no row. The department column falls back to the header's depart_name when
        ' no department row matches.
        HelpQry = " SELECT isnull(Order_NO,'') as Order_NO ,Convert(varchar(10),Order_DATE,103) as Order_Date,Customer_Code,Customer_Name,NET_AMOUNT,PH.Customer_Id, Convert(varchar(10),Delivery_Date,103) as Delivery_Date,isnull(ph.cust_po_ref,'') as cust_po_ref,Convert(varchar(10),Cust_PO_Ref_dt,103) as PO_Order_Ref_Date,  isnull(bm.Branch_Name,'') as Branch,Order_ID,REMARKS,TOTAL_AMOUNT, DISCOUNT_AMOUNT,VAT_AMOUNT,CST_AMOUNT,PH.CurrencyId,Currency,EXCHANGE_RATE,PH.Branch_Id,PH.CBranch_Id,BRL.Branch_Name,isnull(TUM.User_Name,'') as User_Name,isnull(TUM.User_Id,0) as User_Id ,PH.Approve,Convert(varchar(10),PH.ApproveDate,103) as ApproveDate,PH.ApproveBy,PH.DutyAmt,PH.So_TransType,PH.SoInvoiceType,PH.PIRef_No,Convert(varchar(10),PH.PIRef_Date,103) as PIRef_Date ,PH.LPO_Id,ph.RoundOff,isnull(ph.RoundOffAmt,0) as RoundOffAmt,PORefId,sm.RegisterType,ISNULL(ph.IGSTApplicable,'N') AS  IGSTApplicable,ph.Round_off_status,Ph.depart_id ,isnull(Dm.DEPARTMENT_Description,Ph.depart_name) as department  FROM ELMEVEX_SalesOrder_HDR AS PH  LEft outer join ELMEVEX_USER_MST as TUM on (PH.SalesMan_Id=TUM.User_Id ) left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = PH .Customer_Id left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id  left outer join ELMEVEX_DEPARTMENT_MST as DM on DM.DEPARTMENT_Id = PH.depart_id  left outer join ELMEVEX_BRANCH_MST as bm on PH.Branch_Id=bm.Branch_Id ,ELMEVEX_COMPANY_BRANCH as BRL,ELMEVEX_Customer_MST AS SM,CurrencyMaster as CU WHERE PH.Customer_Id = SM.Customer_Id and PH.CurrencyId=CU.CurrencyId and PH.CBranch_Id=BRL.Branch_Id "
        ' StrCond lands right after the last WHERE condition and before ORDER BY, so it must begin
        ' with AND and must not carry its own ORDER BY.
        HelpQry &= StrCond
        ' Rows are listed with the highest Order_ID first.
        HelpQry &= " Order by Order_ID Desc"
        Dim Ret As New ELMEVEX_OrderType
        Dim CtrFrm As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Either way the form is
        ' disposed and HelpDT is read afterwards, so the result depends only on what HelpDT holds
        ' at that point.
        If CtrFrm.PopulateControls(0, "Order Help", 1, Trim(StrDefText), True) Then
            CtrFrm.ShowDialog()
        End If
        CtrFrm.Dispose()
        Try
            ' Only row 0 is read. An empty HelpDT skips the copy, and Ret keeps its initial
            ' values.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set True before the fields are copied. If a later read throws, the Catch
                ' sets it back to False.
                Ret.Ret = True
                ' Val parses the leading number of the field's text and gives 0 when there is
                ' none; for example, Val("12 A") is 12.
                Ret.Order_Id = Val(HelpDT.Rows(0).Item("Order_Id"))
                Ret.Order_No = Trim(HelpDT.Rows(0).Item("Order_No"))
                Ret.Order_Date = Trim(HelpDT.Rows(0).Item("Order_Date"))
                Ret.Customer_Code = Trim(HelpDT.Rows(0).Item("Customer_Code"))
                Ret.Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name"))
                Ret.Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id"))
                ' Fields read through ToString turn a database null into an empty string before
                ' Trim. The other Trim calls convert the raw value directly, so a null there
                ' raises an error, which the Catch turns into Ret False.
                Ret.Remarks = Trim(HelpDT.Rows(0).Item("REMARKS").ToString)
                Ret.Total_Amount = Val(HelpDT.Rows(0).Item("TOTAL_AMOUNT"))
                Ret.Discount_Amount = Val(HelpDT.Rows(0).Item("DISCOUNT_AMOUNT"))
                Ret.VAT_Amount = Val(HelpDT.Rows(0).Item("VAT_AMOUNT"))
                Ret.CST_Amount = Val(HelpDT.Rows(0).Item("CST_AMOUNT"))
                Ret.Net_Amount = Val(HelpDT.Rows(0).Item("NET_AMOUNT"))
                Ret.Branch = Trim(HelpDT.Rows(0).Item("Branch"))
                Ret.Delivery_Date = Trim(HelpDT.Rows(0).Item("Delivery_Date").ToString)
                Ret.Cust_PO_Ref = Trim(HelpDT.Rows(0).Item("cust_po_ref").ToString)
                Ret.Cust_PO_Ref_dt = Trim(HelpDT.Rows(0).Item("PO_Order_Ref_Date").ToString)
                Ret.CurrencyId = Val(HelpDT.Rows(0).Item("CurrencyId"))
                Ret.Currency = Trim(HelpDT.Rows(0).Item("Currency"))
                Ret.EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))
                Ret.Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                Ret.CBranch_Id = Val(HelpDT.Rows(0).Item("CBranch_Id"))
                ' From here on most columns are read by position, which works only while HelpDT
                ' follows the SELECT order above. Position 21 is the company branch name, 24 to 26
                ' are approval, 27 is DutyAmt, 28 to 31 are the type and PI reference, 32 to 37
                ' cover LPO, round-off, PORefId, register type and the IGST flag, and 39 and 40
                ' are the department.
                Ret.CBranch_Name = Trim(HelpDT.Rows(0).Item(21))
                Ret.User_Name = Trim(HelpDT.Rows(0).Item("User_Name"))
                Ret.User_Id = Val(HelpDT.Rows(0).Item("User_Id"))
                Ret.Approve = Trim(HelpDT.Rows(0).Item(24))
                Ret.ApproveDate = Trim(HelpDT.Rows(0).Item(25).ToString)
                Ret.Approve_By = Val(HelpDT.Rows(0).Item(26))
                Ret.So_TransType = Trim(HelpDT.Rows(0).Item(28))
                Ret.SoInvoiceType = Trim(HelpDT.Rows(0).Item(29))
                Ret.PIRef_No = Trim(HelpDT.Rows(0).Item(30).ToString)
                Ret.PIRef_Date = Trim(HelpDT.Rows(0).Item(31).ToString)
                Ret.LPO_Id = Val(HelpDT.Rows(0).Item(32))
                Ret.DutyAmt = Val(HelpDT.Rows(0).Item(27))
                Ret.RoundOff = Trim(HelpDT.Rows(0).Item(33))
                Ret.RoundoffAmt = Val(HelpDT.Rows(0).Item(34))
                Ret.PORefId = Val(HelpDT.Rows(0).Item(35))
                Ret.registertype = Trim(HelpDT.Rows(0).Item(36))
                Ret.igstapplicable = Trim(HelpDT.Rows(0).Item(37))
                ' Position 38 is the one column in this group read by name.
                Ret.RoundOffstatus = Trim(HelpDT.Rows(0).Item("Round_off_status"))
                Ret.Departid = Val(HelpDT.Rows(0).Item(39))
                Ret.Department = Trim(HelpDT.Rows(0).Item(40))
            End If
        Catch ex As Exception
            Ret.Ret = False
            ' Any read error is shown to the user, and Ret comes back False.
            MsgBox(ex.ToString)
        End Try
        ' Ret is returned in every case, so callers must check Ret.Ret before trusting the other
        ' fields.
        Return Ret
    End Function
    ''' <summary>
    ''' Looks up a customer purchase order from ELMEVEX_Customer_PO_Hdr, using the same flow as the
    ''' sales order lookup. It has 19 listed columns, at indexes 0 to 18, that match this SELECT
    ''' list in order.
    ''' </summary>
    Public Function ELMEVEX_CUSTOMER_Order_NoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CUS_Order_Type
        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}

        StrColName(0) = "Order_No"
        StrColName(1) = "Order_Id"
        StrColName(2) = "Order_Date"
        StrColName(3) = "Customer_Name"
        StrColName(4) = "Customer_Id"
        StrColName(5) = "Delivery_Date"
        StrColName(6) = "Branch"
        StrColName(7) = "Cus_Branchid"
        StrColName(8) = "Remarks"
        StrColName(9) = "Total_Amount"
        StrColName(10) = "Discount_Amount"
        StrColName(11) = "VAT_Amount"
        StrColName(12) = "SGSTAmt"
        StrColName(13) = "IGSTAmt"
        StrColName(14) = "Net_Amount"
        StrColName(15) = "User_Name"
        StrColName(16) = "User_Id"
        StrColName(17) = "Approve"
        StrColName(18) = "Closed"

        StrColCap(0) = "Order_No"
        StrColCap(1) = "Order_Id"
        StrColCap(2) = "Order_Date"
        StrColCap(3) = "Customer_Name"
        StrColCap(4) = "Customer_Id"
        StrColCap(5) = "Delivery_Date"
        StrColCap(6) = "Branch"
        StrColCap(7) = "Cus_Branchid"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "Total_Amount"
        StrColCap(10) = "Discount_Amount"
        StrColCap(11) = "VAT_Amount"
        StrColCap(12) = "SGSTAmt"
        StrColCap(13) = "IGSTAmt"
        StrColCap(14) = "Net_Amout"
        StrColCap(15) = "User_Name"
        StrColCap(16) = "User_Id"
        StrColCap(17) = "Approve"
        StrColCap(18) = "Closed"

        ' Indexes 0, 1, 3 and 5 to 8 get nonzero widths, and the rest are 0.
        StrColWidth(0) = 100
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 200
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 100
        StrColWidth(7) = 100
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

        ' WHERE 1=1 gives StrCond a condition to follow, so StrCond can always start with AND.
        ' Every join is outer, so orders appear even without a creator, customer or branch row,
        ' and isnull gives '' or 0 for the user and branch.
        HelpQry = "SELECT isnull(Order_NO,'') as Order_NO ,Order_ID,Convert(varchar(10),Order_DATE,103) as Order_Date,Customer_Name,PH.Customer_Id,Convert(varchar(10),Delivery_Date,103) as Delivery_Date,isnull(bm.Branch_Name,'') as Branch,REMARKS,TOTAL_AMOUNT,DISCOUNT_AMOUNT,VAT_AMOUNT,SGSTAmt,IGSTAmt,NET_AMOUNT,isnull(UM.User_Name,'') as User_Name,isnull(UM.User_Id,0) as User_Id,Approve,Closed  FROM ELMEVEX_Customer_PO_Hdr AS PH LEft outer join ELMEVEX_CUSTOMER_USER_MST as UM on (PH.Created_by=UM.User_Id ) left outer join ELMEVEX_Customer_MST as CL on CL.Customer_Id = PH .Customer_Id left outer join ELMEVEX_BRANCH_MST as bm on PH.Cus_Branchid=bm.Branch_Id WHERE 1=1 "
        HelpQry &= StrCond
        HelpQry &= " Order by Order_ID Desc"
        Dim Ret As New ELMEVEX_CUS_Order_Type
        Dim CtrFrm As New frmHelp
        If CtrFrm.PopulateControls(0, "PO Customer Order Help", 1, Trim(StrDefText), True) Then
            CtrFrm.ShowDialog()
        End If
        CtrFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Only the order, customer, remark, amount and delivery fields are copied. The
                ' branch, SGST and IGST amounts, user, Approve and Closed columns are in HelpDT
                ' but are not put into Ret.
                Ret.Ret = True
                Ret.Order_Id = Val(HelpDT.Rows(0).Item("Order_Id"))
                Ret.Order_No = Trim(HelpDT.Rows(0).Item("Order_No"))
                Ret.Order_Date = Trim(HelpDT.Rows(0).Item("Order_Date"))
                Ret.Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id"))
                Ret.Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name"))
                Ret.Remarks = Trim(HelpDT.Rows(0).Item("REMARKS").ToString)
                Ret.Total_Amount = Val(HelpDT.Rows(0).Item("TOTAL_AMOUNT"))
                Ret.Discount_Amount = Val(HelpDT.Rows(0).Item("DISCOUNT_AMOUNT"))
                Ret.VAT_Amount = Val(HelpDT.Rows(0).Item("VAT_AMOUNT"))
                Ret.Net_Amount = Val(HelpDT.Rows(0).Item("NET_AMOUNT"))
                ' Delivery_Date goes through ToString, so a null date becomes an empty string
                ' rather than an error.
                Ret.Delivery_Date = Trim(HelpDT.Rows(0).Item("Delivery_Date").ToString)
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function


    ''' <summary>
    ''' Looks up a branch from ELMEVEX_BRANCH_MST using three columns. Branch_Id has width 0 and the
    ''' two name columns get 350 each. PopulateControls is called here with 1 and 0 where the order
    ''' lookups pass 0 and 1.
    ''' </summary>
    Public Function ELMEVEX_deliveryathelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_deliveryatType
        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}

        StrColName(0) = "Branch_Id"
        StrColName(1) = "Branch_Name"
        StrColName(2) = "Contact_Person"

        StrColCap(0) = "Branch_Id"
        StrColCap(1) = "Branch_Name"
        StrColCap(2) = "Contact_Person"

        StrColWidth(0) = 0
        StrColWidth(1) = 350
        StrColWidth(2) = 350

        ' As with the order lookups, WHERE 1=1 means StrCond must begin with AND.
        HelpQry = " select Branch_Id,Branch_Name,Contact_Person  from ELMEVEX_BRANCH_MST where 1=1 "
        HelpQry &= StrCond
        ' Rows are sorted by Branch_Name rather than by id.
        HelpQry &= " Order by Branch_Name "
        Dim Ret As New ELMEVEX_deliveryatType
        Dim CtrFrm As New frmHelp
        If CtrFrm.PopulateControls(1, "Customer Branch Help", 0, Trim(StrDefText), True) Then
            CtrFrm.ShowDialog()
        End If
        CtrFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                ' Only Branch_Id and Branch_Name are returned, and Contact_Person is not copied.
                Ret.Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                Ret.Branch_Name = Trim(HelpDT.Rows(0).Item("Branch_Name"))
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

End Class
End Namespace
