' Lets the user pick a sales bill or delivery challan from a search dialog and returns the picked
' row as a typed record. Each function follows the same sequence. It refills the shared
' StrColName, StrColCap and StrColWidth arrays and builds SQL text in HelpQry from a fixed join
' plus the caller's StrCond. It then opens a frmHelp dialog, disposes it, and copies the first row
' of HelpDT into its return value. The column arrays, HelpQry and HelpDT are shared rather than
' passed, so these steps must run in this order and only one search at a time. Two functions read
' e-way bill details, and two read sales bill headers; the second header search adds a state-code
' and amount filter.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Math
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.VBMath
Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Returns the e-way bill and transport details of a sales bill chosen by the user. Ret is set
    ''' True only when HelpDT holds a row after the dialog closes, and StrDefText is trimmed and
    ''' handed to the dialog as its starting text.
    ''' </summary>
    Public Function ELMEVEX_Sales_Eway(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_EwaybillDetails

        ' ReDim discards earlier contents, so entries left by a previous search do not carry over.
        ' Only indexes 0 to 15 are filled, and any higher index keeps its default value.
        ReDim StrColName(16)
        ReDim StrColCap(15)
        ReDim StrColWidth(16)

        StrColName(0) = "SalesBillId"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "AckNo"
        StrColName(3) = "Irn"
        StrColName(4) = "E_InvoiceStatus"
        StrColName(5) = "E_WaybillStatus"
        StrColName(6) = "TransId"
        StrColName(7) = "TransName"

        StrColName(8) = "TransMode"

        StrColName(9) = "Distance"

        StrColName(10) = "TransDocNo"
        StrColName(11) = "TransDocDt"
        StrColName(12) = "VehNo"
        StrColName(13) = "VehType"
        StrColName(14) = "EwbNo"
        StrColName(15) = "Customer_Name"


        StrColCap(0) = "SalesBillId"
        StrColCap(1) = "Sales_Bill_No"
        StrColCap(2) = "AckNo"
        StrColCap(3) = "Irn"
        StrColCap(4) = "E_InvoiceStatus"
        StrColCap(5) = "E_WaybillStatus"
        StrColCap(6) = "TransId"
        StrColCap(7) = "TransName"

        StrColCap(8) = "TransMode"
        StrColCap(9) = "Distance"
        StrColCap(10) = "TransDocNo"
        StrColCap(11) = "TransDocDt"
        StrColCap(12) = "VehNo"
        StrColCap(13) = "VehType"
        StrColCap(14) = "EwbNo"
        StrColCap(15) = "Customer Name"


        ' Only the bill number (100), the e-way bill number (100) and the customer name (300) get
        ' a non-zero width. The other columns get width 0 but are still fetched by the query, so
        ' the reads below can find them by name.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(15) = 300

        ' The inner joins list a bill only when it has a row in TBL_SALES_E_Invoice_E_WAY, in
        ' EwbDtls and in the customer master. The branch join is outer and adds no selected
        ' column, so it matters only to a StrCond that filters on bm. Distance is taken from
        ' EwbDtls through the Eb alias.
        HelpQry = " select SalesBillId,Sales_Bill_No,AckNo,Irn,E_InvoiceStatus,E_WaybillStatus,TransId,TransName,TransMode,Eb.Distance as Distance,TransDocNo,TransDocDt,VehNo,VehType,EwbNo,Customer_Name " & _
                  " from TBL_SALES_E_Invoice_E_WAY as SE inner join ELMEVEX_Sales_Bill_Header as Sb on SB.Sales_Bill_Id=SE.SalesBillId " & _
                  " inner join EwbDtls as Eb on Eb.Sales_Bill_Id=Sb.Sales_Bill_Id  " & _
                  " inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=SB.Customer_Id  " & _
                  " LEFT OUTER JOIN ELMEVEX_BRANCH_MST AS bm ON bM.Branch_Id=SB.Branch_Id where 1=1"
        ' StrCond is pasted in raw right after "where 1=1", which has no trailing space here, so
        ' it must begin with a space and "and". For example, " and SB.Branch_Id=2" yields "where
        ' 1=1 and SB.Branch_Id=2 Order by SalesBillId Desc". An empty StrCond leaves only 1=1, so
        ' every joined row is listed.
        HelpQry += StrCond

        ' Sorting by id descending puts the highest, most recently created ids at the top of the
        ' list.
        HelpQry += " Order by SalesBillId Desc"

        Dim frmObj As New frmHelp
        ' The dialog is shown only if PopulateControls returns True; otherwise the code goes
        ' straight on to read HelpDT.
        If frmObj.PopulateControls(1, "Sales Bill HELP", 1, Trim(StrDefText), True) = True Then
            frmObj.ShowDialog()
        End If
        ' The form is disposed before the result is read, which works because the selection is
        ' taken from HelpDT and not from the form.
        frmObj.Dispose()

        Try
            ' No row means nothing was picked, so the return value keeps its defaults and Ret is
            ' not set.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_Sales_Eway.Ret = True
                ' Val keeps only a leading number, so "125" becomes 125 and a non-numeric value
                ' becomes 0.
                ELMEVEX_Sales_Eway.SalesBillId = Val(HelpDT.Rows(0)("SalesBillId"))

                ' Trim converts each field to a string. A database NULL in any of these columns
                ' cannot be converted and throws, which lands in the Catch below.
                ELMEVEX_Sales_Eway.Sales_Bill_No = Trim(HelpDT.Rows(0)("Sales_Bill_No"))
                ELMEVEX_Sales_Eway.AckNo = Trim(HelpDT.Rows(0)("AckNo"))
                ELMEVEX_Sales_Eway.Irn = Trim(HelpDT.Rows(0)("Irn"))
                ELMEVEX_Sales_Eway.E_InvoiceStatus = Trim(HelpDT.Rows(0)("E_InvoiceStatus"))
                ELMEVEX_Sales_Eway.E_WaybillStatus = Trim(HelpDT.Rows(0)("E_WaybillStatus"))

                ELMEVEX_Sales_Eway.TransId = Trim(HelpDT.Rows(0)("TransId"))
                ELMEVEX_Sales_Eway.TransMode = Trim(HelpDT.Rows(0)("TransMode"))
                ELMEVEX_Sales_Eway.TransName = Trim(HelpDT.Rows(0)("TransName"))
                ELMEVEX_Sales_Eway.Distance = Trim(HelpDT.Rows(0)("Distance"))

                ELMEVEX_Sales_Eway.TransDocDt = Trim(HelpDT.Rows(0)("TransDocDt"))
                ELMEVEX_Sales_Eway.TransDocNo = Trim(HelpDT.Rows(0)("TransDocNo"))
                ELMEVEX_Sales_Eway.VehNo = Trim(HelpDT.Rows(0)("VehNo"))
                ELMEVEX_Sales_Eway.VehType = Trim(HelpDT.Rows(0)("VehType"))
                ELMEVEX_Sales_Eway.EwbNo = Trim(HelpDT.Rows(0)("EwbNo"))
                ELMEVEX_Sales_Eway.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))

            End If
        Catch ex As Exception
            ' Any failure while copying fields shows the full exception text. The function still
            ' returns whatever fields were filled before the failure.
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Follows the same flow as the sales bill e-way search, but over delivery challans. The
    ''' challan id comes back in SalesBillId and its number in Delivery_Chellan_No.
    ''' </summary>
    Public Function ELMEVEX_DC_Eway(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_EwaybillDetails

        ReDim StrColName(16)
        ReDim StrColCap(16)
        ReDim StrColWidth(16)

        StrColName(0) = "SalesBillId"
        StrColName(1) = "Delivery_Chellan_No"
        StrColName(2) = "AckNo"
        StrColName(3) = "Irn"
        StrColName(4) = "E_InvoiceStatus"
        StrColName(5) = "E_WaybillStatus"
        StrColName(6) = "TransId"
        StrColName(7) = "TransName"

        StrColName(8) = "TransMode"

        StrColName(9) = "Distance"

        StrColName(10) = "TransDocNo"
        StrColName(11) = "TransDocDt"
        StrColName(12) = "VehNo"
        StrColName(13) = "VehType"
        StrColName(14) = "EwbNo"
        StrColName(15) = "Customer_Name"


        StrColCap(0) = "SalesBillId"
        StrColCap(1) = "Delivery_Chellan_No"
        StrColCap(2) = "AckNo"
        StrColCap(3) = "Irn"
        StrColCap(4) = "E_InvoiceStatus"
        StrColCap(5) = "E_WaybillStatus"
        StrColCap(6) = "TransId"
        StrColCap(7) = "TransName"

        StrColCap(8) = "TransMode"
        StrColCap(9) = "Distance"
        StrColCap(10) = "TransDocNo"
        StrColCap(11) = "TransDocDt"
        StrColCap(12) = "VehNo"
        StrColCap(13) = "VehType"
        StrColCap(14) = "EwbNo"
        StrColCap(15) = "Customer Name"


        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(15) = 300


        ' TBL_SALES_E_Invoice_E_WAY.SalesBillId is joined to Delivery_Chellan_Id, so for these
        ' rows that column holds the challan id. E-way details come from DCEwbDtls, and
        ' E_InvoiceStatus is the literal empty string, so that field is always blank for challans.
        HelpQry = "select SalesBillId,Delivery_Chellan_No,AckNo,Irn,'' as E_InvoiceStatus,E_WaybillStatus,TransId,TransName,TransMode,Eb.Distance as Distance, " & _
                  " TransDocNo,TransDocDt,VehNo,VehType,EwbNo,Customer_Name from TBL_SALES_E_Invoice_E_WAY As SE " & _
                  " inner join ELMEVEX_Delivery_Chellan_Header as DH on DH.Delivery_Chellan_Id=SE.SalesBillId" & _
                  " inner join DCEwbDtls as Eb on Eb.Delivery_Chellan_Id=DH.Delivery_Chellan_Id " & _
                  " inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=DH.Customer_Id " & _
                  " LEFT OUTER JOIN ELMEVEX_BRANCH_MST AS bm ON bM.Branch_Id=DH.Branch_Id" & _
                  " where 1=1 "
        ' The query text already ends in a space here, but StrCond still has to start with "and"
        ' to follow "where 1=1".
        HelpQry += StrCond

        HelpQry += " Order by SalesBillId Desc"

        Dim frmObj As New frmHelp
        If frmObj.PopulateControls(1, "Delivery Challan HELP", 1, Trim(StrDefText), True) = True Then
            frmObj.ShowDialog()
        End If
        frmObj.Dispose()

        Try
            ' An empty HelpDT leaves the result at its defaults, and Ret is not set to True.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_DC_Eway.Ret = True
                ELMEVEX_DC_Eway.SalesBillId = Val(HelpDT.Rows(0)("SalesBillId"))
                ELMEVEX_DC_Eway.Delivery_Chellan_No = Trim(HelpDT.Rows(0)("Delivery_Chellan_No"))

                ELMEVEX_DC_Eway.AckNo = Trim(HelpDT.Rows(0)("AckNo"))
                ELMEVEX_DC_Eway.Irn = Trim(HelpDT.Rows(0)("Irn"))
                ELMEVEX_DC_Eway.E_InvoiceStatus = Trim(HelpDT.Rows(0)("E_InvoiceStatus"))
                ELMEVEX_DC_Eway.E_WaybillStatus = Trim(HelpDT.Rows(0)("E_WaybillStatus"))
                ELMEVEX_DC_Eway.TransId = Trim(HelpDT.Rows(0)("TransId"))
                ELMEVEX_DC_Eway.TransMode = Trim(HelpDT.Rows(0)("TransMode"))
                ELMEVEX_DC_Eway.TransName = Trim(HelpDT.Rows(0)("TransName"))
                ELMEVEX_DC_Eway.Distance = Trim(HelpDT.Rows(0)("Distance"))

                ELMEVEX_DC_Eway.TransDocDt = Trim(HelpDT.Rows(0)("TransDocDt"))
                ELMEVEX_DC_Eway.TransDocNo = Trim(HelpDT.Rows(0)("TransDocNo"))
                ELMEVEX_DC_Eway.VehNo = Trim(HelpDT.Rows(0)("VehNo"))
                ELMEVEX_DC_Eway.VehType = Trim(HelpDT.Rows(0)("VehType"))
                ELMEVEX_DC_Eway.EwbNo = Trim(HelpDT.Rows(0)("EwbNo"))
                ELMEVEX_DC_Eway.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))


            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Returns header fields of a sales bill picked from a list of bills. Every join is outer, so
    ''' bills without e-invoice or e-way data are included. Orderby_Decending chooses newest-first
    ''' ordering by Sales_Bill_Id (the default) or ascending order.
    ''' </summary>
    Public Function ELMEVEX_SalesBillHeaderHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_SalesBillHeaderType

        ReDim StrColName(70)
        ReDim StrColCap(70)
        ReDim StrColWidth(70)

        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        ' This entry holds the full Convert expression with its alias. Style 103 renders the date
        ' as dd/mm/yyyy text.
        StrColName(2) = "Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "cm.Customer_Name"
        StrColName(5) = "Cancellation"
        StrColName(6) = "Update_Received_Amount"
        StrColName(7) = "E_InvoiceStatus"
        StrColName(8) = "Branch_Name"
        StrColName(9) = "Order_Reference_No"
        StrColName(10) = "Net_Amount"
        StrColName(11) = "E_WaybillStatus"
        StrColName(12) = "Update_Credit_Note_Amount"

        StrColCap(0) = "Bill Id"
        StrColCap(1) = "Bill No"
        StrColCap(2) = "Bill Date"
        StrColCap(3) = "Customer Id"
        StrColCap(4) = "Customer Name"
        StrColCap(5) = "Cancellation"
        StrColCap(6) = "Update_Received_Amount"
        StrColCap(7) = "E_InvoiceStatus"
        StrColCap(8) = "Branch Name"
        StrColCap(9) = "Order Ref No"
        StrColCap(10) = "NetAmount"
        StrColCap(11) = "E_WaybillStatus"
        StrColCap(12) = "Update_Credit_Note_Amount"

        ' Bill number, date, customer name, branch name, order reference and net amount get a
        ' width; every other column gets width 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 120
        StrColWidth(9) = 80
        StrColWidth(10) = 150
        StrColWidth(11) = 0
        StrColWidth(12) = 0

        ' tbl_CustomerLog_dtl and ELMEVEX_USER_MST add no selected column, yet a customer with
        ' several log rows would repeat each bill; distinct folds those identical repeats
        ' together. These joins narrow the list only when StrCond filters on CL or UMM.
        ' Branch_Name and Order_Reference_No pass through isnull, so the Trim calls below get an
        ' empty string rather than NULL.
        HelpQry = " select distinct Sales_Bill_Id,Sales_Bill_No,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date," & _
                  "SBH.Customer_Id,CM.Customer_Name,Cancellation,Update_Received_Amount,E_InvoiceStatus,isnull(Branch_Name ,'') as Branch_Name,isnull(Order_Reference_No,'') as Order_Reference_No,Net_Amount,E_WaybillStatus,Update_Credit_Note_Amount " & _
                   " From elmevex_sales_Bill_Header as SBH " & _
                   " left outer join ELMEVEX_Customer_Mst as cm on  SBH.Customer_Id=CM.Customer_Id" & _
                   " left outer  join TBL_SALES_E_Invoice_E_WAY On Sales_Bill_Id=SalesBillId  " & _
                   " left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = SBH.Customer_Id " & _
                   "left outer join ELMEVEX_USER_MST as UMM on CL.userID = UMM.User_Id  " & _
                   "LEFT OUTER JOIN ELMEVEX_BRANCH_MST AS bm ON bM.Branch_Id=sbh.Branch_Id " & _
                   "where 1=1 "
        ' StrCond must start with a space and "and" to extend "where 1=1 ".
        HelpQry += StrCond
        ' True lists the highest bill ids first; False lists them in ascending order.
        If Orderby_Decending = True Then
            HelpQry += " Order by SBH.Sales_Bill_Id desc"
        Else
            HelpQry += " Order by SBH.Sales_Bill_Id asc"
        End If


        Dim frmObj As New frmHelp
        If frmObj.PopulateControls(1, " Sales Bill Help", 1, Trim(StrDefText), True) = True Then
            frmObj.ShowDialog()
        End If
        frmObj.Dispose()

        Try
            ' An empty HelpDT leaves the result at its defaults, and Ret is not set to True.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_SalesBillHeaderHelp.Ret = True
                ELMEVEX_SalesBillHeaderHelp.Sales_Bill_Id = Val(HelpDT.Rows(0)("Sales_Bill_Id"))
                ' Val keeps only the leading numeric part of Sales_Bill_No: "1042" stays 1042,
                ' while text before the digits yields 0.
                ELMEVEX_SalesBillHeaderHelp.Sales_Bill_No = Val(HelpDT.Rows(0)("Sales_Bill_No"))
                ' Columns 2 and 4 are read by position, meaning the formatted bill date and the
                ' customer name. Reordering the select list would change what lands in these
                ' fields.
                ELMEVEX_SalesBillHeaderHelp.Sales_Bill_Date = Trim(HelpDT.Rows(0)(2))
                ELMEVEX_SalesBillHeaderHelp.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ELMEVEX_SalesBillHeaderHelp.Customer_Name = Trim(HelpDT.Rows(0)(4))
                ELMEVEX_SalesBillHeaderHelp.Cancellation = Trim(HelpDT.Rows(0)("Cancellation"))
                ELMEVEX_SalesBillHeaderHelp.Amount_Paid = Val(HelpDT.Rows(0)("Update_Received_Amount"))
                ' The e-invoice join is outer, so both status columns can be NULL. ToString turns
                ' DBNull into an empty string before Trim, which a bare Trim would reject.
                ELMEVEX_SalesBillHeaderHelp.E_InvoiceStatus = Trim(HelpDT.Rows(0)("E_InvoiceStatus").ToString)
                ELMEVEX_SalesBillHeaderHelp.Net_Amount = Val(HelpDT.Rows(0)("Net_Amount"))

                ELMEVEX_SalesBillHeaderHelp.E_WaybillStatus = Trim(HelpDT.Rows(0)("E_WaybillStatus").ToString)

                ELMEVEX_SalesBillHeaderHelp.Update_Credit_Note_Amount = Trim(HelpDT.Rows(0)("Update_Credit_Note_Amount"))

                ELMEVEX_SalesBillHeaderHelp.CusBranchName = Trim(HelpDT.Rows(0)("Branch_Name"))
                ELMEVEX_SalesBillHeaderHelp.OrederRefNo = Trim(HelpDT.Rows(0)("Order_Reference_No"))

            End If
        Catch ex As Exception
            ' Ret is cleared so that a failure part-way through does not report a pick, even
            ' though earlier fields may already be filled.
            MsgBox(ex.ToString)
            ELMEVEX_SalesBillHeaderHelp.Ret = False
        End Try

    End Function
    ''' <summary>
    ''' Shows the same pick-list as ELMEVEX_SalesBillHeaderHelp with fewer columns, limited to bills
    ''' whose net amount passes a state-dependent threshold. Branch name, order reference and credit
    ''' note amount are not read, so those fields keep their defaults.
    ''' </summary>
    Public Function ELMEVEX_SalesBillHeaderHelpNew(Optional ByVal StrDefText As String = "",
                                               Optional ByVal StrCond As String = "",
                                               Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_SalesBillHeaderType

        ' Only indexes 0 to 9 are filled; the remaining slots keep their defaults.
        ReDim StrColName(69)
        ReDim StrColCap(69)
        ReDim StrColWidth(69)

        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "cm.Customer_Name"
        StrColName(5) = "Cancellation"
        StrColName(6) = "Update_Received_Amount"
        StrColName(7) = "E_InvoiceStatus"
        StrColName(8) = "Net_Amount"
        StrColName(9) = "E_WaybillStatus"

        StrColCap(0) = "Bill Id"
        StrColCap(1) = "Bill No"
        StrColCap(2) = "Bill Date"
        StrColCap(3) = "Customer Id"
        StrColCap(4) = "Customer Name"
        StrColCap(5) = "Cancellation"
        StrColCap(6) = "Update_Received_Amount"
        StrColCap(7) = "E_InvoiceStatus"
        StrColCap(8) = "NetAmount"
        StrColCap(9) = "E_WaybillStatus"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 200
        StrColWidth(9) = 0

        ' "Net_Amount >= CASE" keeps a row only when some WHEN matches. Each match returns
        ' Net_Amount itself, while an unmatched CASE is NULL and fails the comparison. The three
        ' Temp tables are read with select *, so each must hold one column and at most one row,
        ' and missing state codes count as 0. Example: if TempStatecodeID holds 33, a branch in 33
        ' with a customer in 29 needs Net_Amount above ETempGSTAmountValue. A branch in 29 with a
        ' customer in 33 uses ETempIGSTAmountValue. A branch in 27 with a customer in 29 matches
        ' no WHEN and is never listed.
        HelpQry = " select distinct Sales_Bill_Id,Sales_Bill_No,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,SBH.Customer_Id,CM.Customer_Name,Cancellation,Update_Received_Amount,E_InvoiceStatus,Net_Amount,E_WaybillStatus" & _
                  " From elmevex_sales_Bill_Header as SBH  left outer join ELMEVEX_Customer_Mst as cm on  SBH.Customer_Id=CM.Customer_Id" & _
                  " left outer  join TBL_SALES_E_Invoice_E_WAY On Sales_Bill_Id=SalesBillId  " & _
                  " left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = SBH.Customer_Id " & _
                  "left outer join ELMEVEX_USER_MST as UMM on CL.userID = UMM.User_Id" & _
                    " LEFT OUTER JOIN ELMEVEX_BRANCH_MST AS bm ON bM.Branch_Id=sbh.Branch_Id " & _
                  " where 1=1 and  Net_Amount >=Case " & _
                  " when isnull(bm.STATECODE,0)=(select * from TempStatecodeID) and isnull(CM.StateCode,0)=(select * from TempStatecodeID) and Net_Amount >(select * from ETempGSTAmountValue)then Net_Amount" & _
                  " when isnull(bm.STATECODE,0)=(select * from TempStatecodeID) and isnull(CM.StateCode,0)<>(select * from TempStatecodeID) and Net_Amount >(select * from ETempGSTAmountValue)then Net_Amount" & _
                  " when isnull(bm.STATECODE,0)<>(select * from TempStatecodeID) and isnull(CM.StateCode,0)=(select * from TempStatecodeID)  AND isnull(bm.STATECODE,0)<> 0 and Net_Amount >(select * from ETempIGSTAmountValue)then Net_Amount" &
                  " when isnull(bm.STATECODE,0)=isnull(CM.StateCode,0) and isnull(CM.StateCode,0)<>(select * from TempStatecodeID)  AND isnull(bm.STATECODE,0)<> 0 and Net_Amount >(select * from ETempIGSTAmountValue)then Net_Amount" &
                  " when isnull(bm.STATECODE,0)=0 and isnull(CM.StateCode,0)<>(select * from TempStatecodeID) and Net_Amount >(select * from ETempIGSTAmountValue)then Net_Amount" &
                  " when isnull(bm.STATECODE,0)=0 and isnull(CM.StateCode,0)=(select * from TempStatecodeID) and Net_Amount >(select * from ETempGSTAmountValue)then Net_Amount end "
        ' StrCond follows the closing "end " of the CASE, so it must start with "and" to add to
        ' the filter.
        HelpQry += StrCond
        If Orderby_Decending = True Then
            HelpQry += " Order by SBH.Sales_Bill_Id desc"
        Else
            HelpQry += " Order by SBH.Sales_Bill_Id asc"
        End If


        Dim frmObj As New frmHelp
        If frmObj.PopulateControls(1, " Sales Bill Help", 1, Trim(StrDefText), True) = True Then
            frmObj.ShowDialog()
        End If
        frmObj.Dispose()

        Try
            ' An empty HelpDT leaves the result at its defaults, and Ret is not set to True.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_SalesBillHeaderHelpNew.Ret = True
                ELMEVEX_SalesBillHeaderHelpNew.Sales_Bill_Id = Val(HelpDT.Rows(0)("Sales_Bill_Id"))
                ELMEVEX_SalesBillHeaderHelpNew.Sales_Bill_No = Val(HelpDT.Rows(0)("Sales_Bill_No"))
                ' Position 2 is the formatted date and position 4 the customer name, matching the
                ' select order above.
                ELMEVEX_SalesBillHeaderHelpNew.Sales_Bill_Date = Trim(HelpDT.Rows(0)(2))
                ELMEVEX_SalesBillHeaderHelpNew.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ELMEVEX_SalesBillHeaderHelpNew.Customer_Name = Trim(HelpDT.Rows(0)(4))
                ELMEVEX_SalesBillHeaderHelpNew.Cancellation = Trim(HelpDT.Rows(0)("Cancellation"))
                ELMEVEX_SalesBillHeaderHelpNew.Amount_Paid = Val(HelpDT.Rows(0)("Update_Received_Amount"))
                ELMEVEX_SalesBillHeaderHelpNew.E_InvoiceStatus = Trim(HelpDT.Rows(0)("E_InvoiceStatus").ToString)
                ELMEVEX_SalesBillHeaderHelpNew.Net_Amount = Val(HelpDT.Rows(0)("Net_Amount"))

                ELMEVEX_SalesBillHeaderHelpNew.E_WaybillStatus = Trim(HelpDT.Rows(0)("E_WaybillStatus").ToString)

            End If
        Catch ex As Exception
            ' Clearing Ret on error keeps callers from treating a partly copied result as a
            ' selection.
            MsgBox(ex.ToString)
            ELMEVEX_SalesBillHeaderHelpNew.Ret = False
        End Try

    End Function
End Class
End Namespace
