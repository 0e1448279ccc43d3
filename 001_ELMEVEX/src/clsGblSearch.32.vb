' Each function opens a lookup dialog over dispatch, sales bill or delivery challan records and
' copies the returned rows into a result object for the caller. All four follow the same order:
' fill the StrColName, StrColCap and StrColWidth arrays, build HelpQry from a fixed SELECT plus
' the caller's StrCond, create the help form and call PopulateControls, show it only when that
' returns True, dispose it, then read rows from HelpDT. These fields live outside the functions,
' so each call overwrites what the previous call set. The multi-row variants use frmHelpmulti and
' return parallel arrays, while ELMEVEX_DISPATCH_Help uses frmHelp and returns the first row only.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "ELMEVEX_DISPATCH_HELP"
    ''' <summary>
    ''' Returns one entry per row of HelpDT in every array, all indexed alike, so entry i of DPNo,
    ''' DCNo, PLACE and DPDetailid all describe the same detail row.
    ''' </summary>
    Public Function ELMEVEX_DISPATCH_HelpNew(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_DISpatch_NO1_Help
        ' Each array gets 17 slots (indexes 0 to 16) but only 0 to 14 are filled, so the last two
        ' stay Nothing; name, caption and width at one index describe one column.
        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}

        StrColName(0) = "DP_Id"
        StrColName(1) = "Dispatch_No"
        StrColName(2) = "DC_Id"
        StrColName(3) = "Invno"
        StrColName(4) = "DC_No"
        StrColName(5) = "DP_Date"
        StrColName(6) = "Customer_id"
        StrColName(7) = "Customer_Name"
        StrColName(8) = "Driver_Contact_Number"
        StrColName(9) = "Total_Qty"
        StrColName(10) = "Place_of_Supply"
        StrColName(11) = "Remarks"
        StrColName(12) = "USERID"
        StrColName(13) = "Driver_Name"
        StrColName(14) = "Dispatch_Dtl_Id"

        StrColCap(0) = "DP Id"
        StrColCap(1) = "DP No"
        StrColCap(2) = "DC Id"
        ' Column Invno holds the query's 'DC' or 'Inv' marker, which is why its caption reads Type
        ' rather than matching the name.
        StrColCap(3) = "Type"
        StrColCap(4) = "INV/DC No"
        StrColCap(5) = "DP Date"
        StrColCap(6) = "Customer id"
        StrColCap(7) = "Customer Name"
        StrColCap(8) = "Driver Contact Number"
        StrColCap(9) = "Total Qty"
        StrColCap(10) = "Place of Supply"
        StrColCap(11) = "Remarks"
        StrColCap(12) = "USERID"
        StrColCap(13) = "Driver Name"
        StrColCap(14) = "Dispatch_Dtl_Id"

        StrColWidth(0) = 20
        StrColWidth(1) = 50
        StrColWidth(2) = 0
        StrColWidth(3) = 40
        StrColWidth(4) = 70
        StrColWidth(5) = 85
        StrColWidth(6) = 0
        StrColWidth(7) = 150
        StrColWidth(8) = 150
        StrColWidth(9) = 145
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 100
        StrColWidth(14) = 0

        ' One row per dispatch detail line, since the detail table is outer-joined to the header,
        ' so a dispatch with several lines appears several times and Dispatch_Dtl_Id tells them
        ' apart. Detail rows whose DC_NFY_ID is in ELMEVEX_DELIVERY_NFY_HEADER are left out.
        ' Driver name and contact are wrapped in isnull so the CStr calls below get '' rather than
        ' DBNull when no driver matches. Place_OF_Supply takes the branch address and falls back
        ' to the customer address. With SQL Server's default null concatenation, a null in any
        ' branch part makes the whole branch string null. DC_Id is matched against the challan ids
        ' when Type is 'DC' and against the sales bill ids otherwise (null included), as the CASE
        ' reads it, so the branch comes from that one header. Style 103 gives dd/mm/yyyy, exactly
        ' the 10 characters of varchar(10).
        HelpQry = "SELECT DS.Dispatch_Id as DP_Id,DS.Dispatch_No as DP_No,DC_Id,case when DD.Type='DC' then 'DC' else 'Inv' end as Invno,DC_No as DC_No,convert(varchar(10),Dis_Date,103) as DP_Date,DD.customer_id,cm.customer_name,isnull(UM.Driver_Contact_Number,'')as Driver_Contact_Number,DD.Total_Qty,case when DD.Type='DC' then isnull(BM.Address1 +','+ +BM.Address2  +','+ +BM.City,cm.Address1 +','+ +cm.Address2  +','+ +cm.City )else isnull(BM.Address1 +','+ +BM.Address2  +','+ +BM.City,cm.Address1 +','+ +cm.Address2  +','+ +cm.City ) end as Place_OF_Supply,DS.Remarks,DS.UserID,isnull(UM.Driver_Name,'')as  Driver_Name,Dispatch_Dtl_Id  FROM ELMEVEX_DISPATCH_ADC_HDR as DS  Left outer join ELMEVEX_Driver_Mst as UM on UM.Driver_ID=DS.UserID   left outer join ELMEVEX_DISPATCH_ADC_DTL as DD on DS.Dispatch_Id=DD.Dispatch_Id left outer join elmevex_delivery_chellan_header as DC on DD.DC_Id=DC.Delivery_Chellan_Id and DD.Type='DC'  left outer join elmevex_Sales_bill_header as SB on DD.DC_Id=SB.Sales_Bill_Id and isnull(DD.Type,'')<>'DC'  left outer join  elmevex_customer_mst as cm on cm.customer_id=DD.Customer_ID  left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id =DC.Branch_Id  or  BM.Branch_Id =SB.Branch_Id  where 1=1 AND DD.DC_NFY_ID NOT IN (SELECT dISTINCT Dc_Nfy_Id  FROM ELMEVEX_DELIVERY_NFY_HEADER) "
        ' StrCond is pasted as text right after the NOT IN filter, so a caller's condition must
        ' start with AND or OR and may use the aliases DS, UM, DD, DC, SB, cm and BM. For example,
        ' " AND DS.Dispatch_Id=12" keeps only that dispatch's detail rows, and an empty StrCond
        ' leaves the fixed filter unchanged.
        HelpQry = HelpQry & StrCond
        ' The leading space keeps ORDER BY apart from the condition text; the highest Dispatch_No
        ' comes first.
        HelpQry = HelpQry & " Order by DS.Dispatch_No Desc"
        Dim HelpObj As New frmHelpmulti(), Cnt As Integer
        ' The dialog appears only when PopulateControls returns True, but HelpDT is read below
        ' either way.
        If HelpObj.PopulateControls(1, "DISPATCH Help", 1, Trim(StrDeftext)) Then HelpObj.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' before HelpDT is read.
        HelpObj.Dispose()
        ' Only the copying below is inside Try; errors while building the query or inside the form
        ' reach the caller instead of the message box.
        Try
            ' With zero rows none of the result fields is assigned, and Ret is not set to True.
            If (HelpDT.Rows.Count <> 0) Then
                ' Cnt is the last index, not the count: 3 rows give Cnt = 2, and ReDim x(2) makes
                ' arrays with indexes 0, 1 and 2.
                Cnt = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_DISPATCH_HelpNew.DPNoid(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.DPNo(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.DCid(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.DCNo(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.CUS_Name(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.CUSId(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.UserId(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.BillDate(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.Driver_Name(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.PLACE(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.Qty(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.Driver_Contact_Number(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.remarks(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.Invno(Cnt)
                ReDim ELMEVEX_DISPATCH_HelpNew.DPDetailid(Cnt)
                For i As Integer = 0 To Cnt
                    ' Val reads the leading number from the value and returns a Double, so "45"
                    ' gives 45 and text with no leading digits gives 0.
                    ELMEVEX_DISPATCH_HelpNew.DPNoid(i) = Val(HelpDT.Rows(i)("DP_ID"))
                    ELMEVEX_DISPATCH_HelpNew.DPNo(i) = Val(HelpDT.Rows(i)("Dispatch_No"))
                    ELMEVEX_DISPATCH_HelpNew.Invno(i) = Trim(CStr(HelpDT.Rows(i)("Invno")))

                    ELMEVEX_DISPATCH_HelpNew.DCNo(i) = Val(HelpDT.Rows(i)("DC_No"))
                    ELMEVEX_DISPATCH_HelpNew.DCid(i) = Val(HelpDT.Rows(i)("DC_Id"))


                    ELMEVEX_DISPATCH_HelpNew.CUSId(i) = Val(HelpDT.Rows(i)("customer_id"))
                    ' customer_name comes from an outer join without isnull, so a detail row with
                    ' no matching customer makes CStr fail on DBNull, and the loop ends at that
                    ' row in the Catch.
                    ELMEVEX_DISPATCH_HelpNew.CUS_Name(i) = Trim(CStr(HelpDT.Rows(i)("customer_name")))

                    ELMEVEX_DISPATCH_HelpNew.UserId(i) = Val(HelpDT.Rows(i)("UserID"))
                    ELMEVEX_DISPATCH_HelpNew.BillDate(i) = Trim(CStr(HelpDT.Rows(i)("DP_Date")))
                    ELMEVEX_DISPATCH_HelpNew.Driver_Name(i) = Trim(CStr(HelpDT.Rows(i)("Driver_Name")))
                    ELMEVEX_DISPATCH_HelpNew.PLACE(i) = Trim(CStr(HelpDT.Rows(i)("place_of_supply")))
                    ELMEVEX_DISPATCH_HelpNew.Qty(i) = Val(HelpDT.Rows(i)("Total_Qty"))
                    ELMEVEX_DISPATCH_HelpNew.Driver_Contact_Number(i) = Trim(CStr(HelpDT.Rows(i)("Driver_Contact_Number")))
                    ' Remarks is joined with "" instead of passed to CStr, so a null remark
                    ' becomes an empty string rather than an error.
                    ELMEVEX_DISPATCH_HelpNew.remarks(i) = Trim(HelpDT.Rows(i)("Remarks") & "")
                    ' CLng needs whole-number text here; "105" gives 105, and a null id makes CStr
                    ' throw into the Catch.
                    ELMEVEX_DISPATCH_HelpNew.DPDetailid(i) = CLng(Trim(CStr(HelpDT.Rows(i)("Dispatch_Dtl_Id"))))
                Next
                ' Ret becomes True only after every row is copied, so a failure partway leaves it
                ' unset even though the earlier entries are filled.
                ELMEVEX_DISPATCH_HelpNew.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

#End Region
#Region "ELMEVEX_DISPATCH_HELP"
    ''' <summary>
    ''' Single-choice lookup over dispatch headers with no detail join: one row per header, and only
    ''' row 0 of HelpDT is copied into scalar fields of the result.
    ''' </summary>
    Public Function ELMEVEX_DISPATCH_Help(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_DISpatch_NO_Help
        ' StrColName and StrColWidth get 12 slots but StrColCap gets 11; indexes 0 to 10 are
        ' filled in all three and line up by index.
        StrColName = New Object(11) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(11) {}

        StrColName(0) = "Dispatch_Id"
        StrColName(1) = "Dispatch_No"

        StrColName(2) = "DP_Date"
        StrColName(3) = "USERID"
        StrColName(4) = "Driver_Name"
        StrColName(5) = "Driver_Contact_No"
        StrColName(6) = "Total_Qty"
        StrColName(7) = "Vehicle_NO"
        StrColName(8) = "Remarks"
        StrColName(9) = "DispathType"
        StrColName(10) = "Transport_Id"

        StrColCap(0) = "DP_Id"
        StrColCap(1) = "DP No"

        StrColCap(2) = "DP Date"
        StrColCap(3) = "USERID"
        StrColCap(4) = "Driver Name"
        StrColCap(5) = "Driver_Contact_No"
        StrColCap(6) = "Total Qty"
        StrColCap(7) = "Vehicle_NO"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "DispathType"
        StrColCap(10) = "Transport_Id"

        StrColWidth(0) = 0
        StrColWidth(1) = 75
        StrColWidth(2) = 75
        StrColWidth(3) = 0
        StrColWidth(4) = 200
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0

        ' Driver name and vehicle number are wrapped in isnull because both come from outer joins;
        ' style 103 still yields dd/mm/yyyy even though varchar(20) is wider than needed.
        HelpQry = "SELECT Dispatch_Id ,Dispatch_No ,convert(varchar(20),Dis_Date,103) as DP_Date,DS.UserID,isnull(UM.Driver_Name,'')as Driver_Name,DS.Driver_Contact_No,Total_Qty,isnull(tm.Vehicle_Number,'')as Vehicle_NO,Remarks,DispathType,Transport_Id FROM ELMEVEX_DISPATCH_ADC_HDR as DS  Left outer join ELMEVEX_Driver_Mst as UM on UM.Driver_ID=DS.UserID left outer join ELMEVEX_Transporter_Mst as TM on DS.Transport_Id=TM.Trans_Id where 1=1  "
        ' StrCond follows where 1=1, so it must start with AND or OR and may use the aliases DS,
        ' UM and TM; ordering by Dispatch_Id desc puts the highest id first.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Dispatch_Id desc"

        Dim HelpObj As New frmHelp(), Cnt As Integer
        ' Unlike the other three functions, this one passes an extra True argument to
        ' PopulateControls; the rest of the flow matches them.
        If HelpObj.PopulateControls(1, " DISPATCH Help", 1, Trim(StrDeftext), True) Then HelpObj.ShowDialog()
        HelpObj.Dispose()
        Try
            If (HelpDT.Rows.Count <> 0) Then
                Cnt = HelpDT.Rows.Count - 1
                ' Only the first row of HelpDT is returned. With Option Strict Off each value is
                ' converted on assignment, so the columns the query does not wrap in isnull and
                ' that may be null (Driver_Contact_No, Remarks, Transport_Id) are read through & "".
                ELMEVEX_DISPATCH_Help.Dispatch_Id = HelpDT.Rows(0)("Dispatch_Id")
                ELMEVEX_DISPATCH_Help.Dispatch_No = HelpDT.Rows(0)("Dispatch_No")
                ELMEVEX_DISPATCH_Help.UserId = HelpDT.Rows(0)("UserID")
                ELMEVEX_DISPATCH_Help.BillDate = HelpDT.Rows(0)("DP_Date")
                ELMEVEX_DISPATCH_Help.Driver_Name = HelpDT.Rows(0)("Driver_Name")
                ELMEVEX_DISPATCH_Help.Vechile = HelpDT.Rows(0)("Vehicle_NO")
                ELMEVEX_DISPATCH_Help.Qty = HelpDT.Rows(0)("Total_Qty")
                ELMEVEX_DISPATCH_Help.Driver_Contact_No = HelpDT.Rows(0)("Driver_Contact_No") & ""

                ELMEVEX_DISPATCH_Help.remarks = HelpDT.Rows(0)("Remarks") & ""
                ELMEVEX_DISPATCH_Help.Type = HelpDT.Rows(0)("DispathType")
                ' A null Transport_Id becomes "" and Val("") gives 0, while "7" gives 7, so
                ' callers see 0 when the dispatch has no transporter.
                ELMEVEX_DISPATCH_Help.Transport_Id = Val(HelpDT.Rows(0)("Transport_Id") & "")
                ' Set last, so any conversion failure in the assignments above skips it.
                ELMEVEX_DISPATCH_Help.Ret = True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

#End Region
#Region "ELMEVEX_Sales_NO_Help_Multi_NEW"
    ''' <summary>
    ''' Multi-select lookup over sales bills whose Dispatch flag is 'N', giving one grouped row per
    ''' bill with its summed detail quantity, returned as parallel arrays indexed like the rows of
    ''' HelpDT.
    ''' </summary>
    Public Function ELMEVEX_Sales_NO_Help_Multi_New1(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_Sales_NO_Help_Multi_New
        ' Each array gets 11 slots (0 to 10); indexes 0 to 9 are filled and index 10 stays
        ' Nothing.
        StrColName = New Object(10) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(10) {}

        StrColName(0) = "SalesId"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Sales_Bill_Date"
        StrColName(3) = "Company_Id"
        StrColName(4) = "Customer_Id"
        StrColName(5) = "Customer_Name"
        StrColName(6) = "Place_of_Supply"
        StrColName(7) = "Qty"
        StrColName(8) = "Phone"
        StrColName(9) = "Net_Amount"

        StrColCap(0) = "SalesId"
        StrColCap(1) = "Invoice No"
        StrColCap(2) = "Invoice Date"
        StrColCap(3) = "Company_Id"
        StrColCap(4) = "Customer_Id"
        StrColCap(5) = "Customer Name"
        StrColCap(6) = "Place_of_Supply"
        StrColCap(7) = "Qty"
        StrColCap(8) = "Phone"
        StrColCap(9) = "Net Amount"


        StrColWidth(0) = 20
        StrColWidth(1) = 75
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 250
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 80

        ' Each bill is joined to its detail lines and Quantity is summed, so a bill whose lines
        ' hold 2, 5 and 1 yields one row with Qty 8, while a bill with no lines gets a null sum.
        ' Place of supply and phone come from the branch and fall back to the customer through
        ' isnull.
        HelpQry = "select sbh.Sales_Bill_Id as SalesId,Sales_Bill_No,convert(varchar(20),Sales_Bill_Date,103) as SalesDate,SBH.Company_Id,CM.Customer_Id,CM.Customer_name,isnull (BM.Address1+','++BM.Address2+','++bm.City,CM.Address1 +','+ +Cm.Address2 +','+ +Cm.City) as Place_OF_Supply,sum(Quantity) as Qty,isnull( BM.Phone,cm.Phone),Sbh.Net_Amount  from ELMEVEX_SALES_BILL_header as Sbh left outer join ELMEVEX_SALES_BILL_DETAIL as SBD on SBD.Sales_Bill_Id=sbh.Sales_Bill_Id left outer join ELMEVEX_CUSTOMER_MST as cm on CM.Customer_Id=Sbh.Customer_Id  left outer join ELMEVEX_BRANCH_MST as BM on bm.Branch_Id=Sbh.Branch_Id where 1=1 and  SBH.Dispatch='N'  "

        ' GROUP BY lists every non-aggregated column, including each address and phone part used
        ' inside the isnull expressions, as SQL Server requires; any plain column added to the
        ' SELECT must be added here too.
        StrGroupBy = " group by sbh.Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,sbh.Company_Id,CM.Customer_Id,CM.Address1,Cm.Address2,Cm.City,CM.Customer_name,Cm.Phone,BM.Phone,Sbh.Net_Amount,BM.Address1,BM.Address2,bm.City   "

        StrOrderBy = "order by Sales_Bill_No desc "

        ' StrCond lands inside WHERE, before GROUP BY, so it filters detail lines before they are
        ' summed. StrOrderBy has no leading space and relies on the trailing spaces of StrGroupBy.
        HelpQry = HelpQry & StrCond & StrGroupBy & StrOrderBy

        Dim HelpObj As New frmHelpmulti(), Cnt As Integer
        ' frmHelpmulti is used again, so several bills can come back, one array entry each.
        If HelpObj.PopulateControls(1, "SI Help", 1, Trim(StrDefText)) Then HelpObj.ShowDialog()
        HelpObj.Dispose()
        Try
            If (HelpDT.Rows.Count <> 0) Then
                Cnt = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.DCNoid(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.DCNo(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.CompanyId(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.CustomerId(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.BillDate(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.Qty(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.Customer_name(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.Placeofsupply(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.phone(Cnt)
                ReDim ELMEVEX_Sales_NO_Help_Multi_New1.Net_Amount(Cnt)
                For i As Integer = 0 To Cnt

                    ' These cells are assigned without an explicit conversion, so with Option
                    ' Strict Off any conversion to the element type happens at run time, and a
                    ' value that cannot convert throws into the Catch.
                    ELMEVEX_Sales_NO_Help_Multi_New1.DCNoid(i) = HelpDT.Rows(i)("SalesId")
                    ELMEVEX_Sales_NO_Help_Multi_New1.DCNo(i) = HelpDT.Rows(i)("Sales_Bill_No")
                    ELMEVEX_Sales_NO_Help_Multi_New1.CompanyId(i) = HelpDT.Rows(i)("Company_Id")
                    ELMEVEX_Sales_NO_Help_Multi_New1.CustomerId(i) = HelpDT.Rows(i)("Customer_Id")
                    ELMEVEX_Sales_NO_Help_Multi_New1.BillDate(i) = HelpDT.Rows(i)("Sales_Bill_Date")
                    ELMEVEX_Sales_NO_Help_Multi_New1.Customer_name(i) = HelpDT.Rows(i)("Customer_Name")
                    ELMEVEX_Sales_NO_Help_Multi_New1.Placeofsupply(i) = HelpDT.Rows(i)("Place_of_Supply")
                    ' Qty and Net_Amount go through Val, so each arrives as a Double.
                    ELMEVEX_Sales_NO_Help_Multi_New1.Qty(i) = Val(HelpDT.Rows(i)("Qty"))
                    ELMEVEX_Sales_NO_Help_Multi_New1.phone(i) = Trim(HelpDT.Rows(i)("Phone"))
                    ELMEVEX_Sales_NO_Help_Multi_New1.Net_Amount(i) = Val(HelpDT.Rows(i)("Net_Amount"))
                Next
                ' Ret is set only after the loop finishes, as in the dispatch variant.
                ELMEVEX_Sales_NO_Help_Multi_New1.Ret = True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

#End Region
#Region "ELMEVEX_DC_NO_HELP_Multi_NEW"
    ''' <summary>
    ''' Multi-select lookup over delivery challans whose Dispatch flag is 'N', grouped to one row
    ''' per challan with its summed quantity, returned as parallel arrays like the sales bill
    ''' variant but without company id or amount.
    ''' </summary>
    Public Function ELMEVEX_DC_NO_Help_Multi_New1(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_DC_NO_Help_Multi_New
        ' Each array gets 11 slots; indexes 0 to 7 are filled and 8 to 10 stay Nothing.
        StrColName = New Object(10) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(10) {}

        StrColName(0) = "DC_Id"
        StrColName(1) = "Delivery_Chellan_No"
        StrColName(2) = "Delivery_Chellan_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Place_of_Supply"
        StrColName(6) = "Qty"
        StrColName(7) = "Phone"

        StrColCap(0) = "DC Id"
        StrColCap(1) = "DC No"
        StrColCap(2) = "DC Date"
        StrColCap(3) = "Customer Id"
        StrColCap(4) = "Customer Name"
        StrColCap(5) = "Place_of_Supply"
        StrColCap(6) = "Qty"
        StrColCap(7) = "Phone"

        StrColWidth(0) = 20
        StrColWidth(1) = 75
        StrColWidth(2) = 150
        StrColWidth(3) = 0
        StrColWidth(4) = 200
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0

        ' Same shape as the sales bill query: branch address and phone first, the customer's as
        ' fallback, and sum(Quantity) over the challan's detail lines, null when it has none.
        HelpQry = "select DC.Delivery_Chellan_Id as DC_Id,Delivery_Chellan_No as DC_No,cONVERT(VARCHAR(10),Delivery_Chellan_Date,103) as DC_Date,DC.Customer_Id,CM.CUSTOMER_NAME as Customer_Name,isnull(BM.Address1 +','+ +BM.Address2  +','+ +BM.City,cm.Address1 +','+ +cm.Address2  +','+ +cm.City ) as Place_OF_Supply,sum(Quantity) as Qty,isnull( BM.Phone,cm.Phone) as Phone from ELMEVEX_Delivery_Chellan_Header as DC left outer join  ELMEVEX_CUSTOMER_MST as CM on CM.Customer_ID=DC.Customer_Id left outer join ELMEVEX_Delivery_Chellan_Detail AS DD on DC.Delivery_Chellan_Id=DD.Delivery_Chellan_Id left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id =DC.Branch_Id  where 1=1 and dc.Dispatch='N'  "
        ' StrCond is appended before the GROUP BY added next, so it filters challan and detail
        ' rows before summing; it must start with AND or OR and may use the aliases DC, CM, DD and
        ' BM.
        HelpQry = HelpQry & StrCond
        ' GROUP BY lists every plain and address column read in the SELECT, and ordering by
        ' challan number puts the highest first.
        HelpQry = HelpQry & " group by DC.Delivery_Chellan_Id,Delivery_Chellan_No,Delivery_Chellan_Date,DC.Customer_Id,CM.CUSTOMER_NAME,cm.Address1 ,cm.Address2 ,cm.City ,cm.Phone ,BM.Phone,BM.Address1 ,BM.Address2 ,BM.City  order by Delivery_Chellan_No desc "

        Dim HelpObj As New frmHelpmulti(), Cnt As Integer
        If HelpObj.PopulateControls(1, "DC Help", 1, Trim(StrDefText)) Then HelpObj.ShowDialog()
        HelpObj.Dispose()
        Try
            If (HelpDT.Rows.Count <> 0) Then
                Cnt = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_DC_NO_Help_Multi_New1.DCNoid(Cnt)
                ReDim ELMEVEX_DC_NO_Help_Multi_New1.DCNo(Cnt)
                ReDim ELMEVEX_DC_NO_Help_Multi_New1.CustomerId(Cnt)
                ReDim ELMEVEX_DC_NO_Help_Multi_New1.BillDate(Cnt)
                ReDim ELMEVEX_DC_NO_Help_Multi_New1.Qty(Cnt)
                ReDim ELMEVEX_DC_NO_Help_Multi_New1.Customer_name(Cnt)
                ReDim ELMEVEX_DC_NO_Help_Multi_New1.Placeofsupply(Cnt)
                ReDim ELMEVEX_DC_NO_Help_Multi_New1.phone(Cnt)
                For i As Integer = 0 To Cnt

                    ELMEVEX_DC_NO_Help_Multi_New1.DCNoid(i) = HelpDT.Rows(i)("DC_Id")
                    ELMEVEX_DC_NO_Help_Multi_New1.DCNo(i) = HelpDT.Rows(i)("Delivery_Chellan_No")
                    ELMEVEX_DC_NO_Help_Multi_New1.CustomerId(i) = HelpDT.Rows(i)("Customer_Id")
                    ELMEVEX_DC_NO_Help_Multi_New1.BillDate(i) = HelpDT.Rows(i)("Delivery_Chellan_Date")
                    ELMEVEX_DC_NO_Help_Multi_New1.Customer_name(i) = HelpDT.Rows(i)("Customer_Name")
                    ELMEVEX_DC_NO_Help_Multi_New1.Placeofsupply(i) = HelpDT.Rows(i)("Place_of_Supply")
                    ' Only Qty is converted explicitly, through Val; the other cells are assigned
                    ' as they come and converted at run time.
                    ELMEVEX_DC_NO_Help_Multi_New1.Qty(i) = Val(HelpDT.Rows(i)("Qty"))
                    ELMEVEX_DC_NO_Help_Multi_New1.phone(i) = HelpDT.Rows(i)("Phone")
                Next
                ' Ret becomes True only once every challan row has been copied.
                ELMEVEX_DC_NO_Help_Multi_New1.Ret = True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

#End Region




End Class
End Namespace
