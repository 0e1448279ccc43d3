' Opens search dialogs for sales orders, order product lines and sales bills, and returns the rows
' the user picked. Every method follows the same sequence: fill the shared StrColName, StrColCap
' and StrColWidth arrays, build the SQL text in the shared HelpQry, open a help form, dispose it,
' then copy rows from the shared HelpDT table into a result structure. The arrays and HelpQry are
' overwritten on each call, so they hold only the most recent search's layout and query. The
' single-pick method reads only the first row of HelpDT. The multi-pick methods copy every row
' into parallel arrays, where index i in each array comes from row i.
Imports ADODB
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Returns one order. StrDefText is trimmed and passed to the dialog, and StrCond is spliced
    ''' into the WHERE clause. Ret is True only when HelpDT has at least one row after the dialog
    ''' closes.
    ''' </summary>
    Public Function ELMEVEX_DC_Order_NoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_OrderType
        ReDim StrColName(8)
        ReDim StrColCap(8)
        ReDim StrColWidth(8)

        StrColName(0) = "Order_Id"
        StrColName(1) = "Order_No"
        StrColName(2) = "Order_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Customer_Code"
        StrColName(6) = "PO_Order_Ref_No"
        StrColName(7) = "PO_Order_Ref_Date"

        StrColCap(0) = "Order_Id"
        StrColCap(1) = "Order No"
        StrColCap(2) = "Order Date"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "Customer Name"
        StrColCap(5) = "Customer Code"
        StrColCap(6) = "PO_Order_Ref_No"
        StrColCap(7) = "PO_Order_Ref_Date"

        ' Width 0 goes to the Order_Id, Customer_Id and Customer_Code columns, which are still
        ' read back from HelpDT below.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 150
        StrColWidth(7) = 80

        ' The join to ELMEVEX_SalesOrder_Dtl returns one row per detail line, and every selected
        ' column comes from the header or customer tables. DISTINCT therefore folds an order with
        ' three lines into a single row, and orders with no detail lines never appear. Style 103
        ' turns the dates into dd/mm/yyyy text. isnull makes a missing prefix_order_no an empty
        ' string.
        HelpQry = "SELECT distinct PH.Order_ID,isnull(prefix_order_no,'') as Order_NO,Convert(varchar(10),Order_DATE,103) as Order_Date,PH.Customer_Id,Customer_Name,Customer_Code, " & _
                  " Cust_PO_Ref as PO_Order_Ref_No,Convert(varchar(10),Cust_PO_Ref_dt,103) as PO_Order_Ref_Date " & _
                  " FROM ELMEVEX_SalesOrder_HDR AS PH,ELMEVEX_SalesOrder_Dtl as PD,ELMEVEX_Customer_MST AS SM WHERE PH.Order_Id=PD.Order_Id " & _
                  " and PH.Customer_Id = SM.Customer_Id  "

        ' StrCond is added straight after the last join predicate, so a non-empty condition must
        ' begin with a space and "and". With the empty default, the query is unchanged.
        HelpQry = HelpQry & StrCond
        ' Order_No is text, so the descending sort is alphabetical: "SO-9" is listed above
        ' "SO-10".
        HelpQry = HelpQry & " Order by Order_No Desc"

        Dim soh As New clsGblSearch.ELMEVEX_OrderType
        Dim frmh As New frmHelp

        ' The dialog is shown only when PopulateControls returns True. In either case, HelpDT is
        ' read afterwards.
        If frmh.PopulateControls(1, " Order Help", 1, Trim(StrDefText), True) Then
            frmh.ShowDialog()
        End If
        ' The form is disposed before the result is read, so the selection must already be in
        ' HelpDT at this point.
        frmh.Dispose()
        Try
            ' The row count acts as the condition. Zero leaves soh at its initial values, with Ret
            ' not set to True.
            If HelpDT.Rows.Count Then
                soh.Ret = True
                ' Only row 0 is used, even if HelpDT holds more rows.
                soh.Order_Id = Val(HelpDT.Rows(0)("Order_Id"))
                soh.Order_No = Trim(HelpDT.Rows(0)("Order_No"))
                soh.Order_Date = Trim(HelpDT.Rows(0)("Order_Date"))
                soh.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                soh.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                soh.Customer_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
                ' The query does not wrap the PO reference columns in isnull, so .ToString turns a
                ' DBNull into an empty string before Trim.
                soh.Cust_PO_Ref = Trim(HelpDT.Rows(0)("PO_Order_Ref_No").ToString)
                soh.Cust_PO_Ref_dt = Trim(HelpDT.Rows(0)("PO_Order_Ref_Date").ToString)

            End If
        Catch ex As Exception
            ' The error text is shown to the user and soh is still returned. Any fields assigned
            ' before the failing line keep their values, with Ret False.
            soh.Ret = False
            MsgBox(ex.ToString)
        End Try
        ' The function returns soh by assigning it to the function name.
        ELMEVEX_DC_Order_NoHelp = soh
    End Function
    ''' <summary>
    ''' Multi-select variant returning parallel arrays, with one element per HelpDT row. It adds
    ''' branch, round-off, IGST, branch id and bill discount columns to the single-order search.
    ''' </summary>
    Public Function ELMEVEX_DC_Order_NoHelp_Multi(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_OrderTypeMulti
        Dim i As Long = 0

        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)

        StrColName(0) = "Order_Id"
        StrColName(1) = "Order_No"
        StrColName(2) = "Order_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Branch_Name"
        StrColName(6) = "Customer_Code"
        StrColName(7) = "PO_Order_Ref_No"
        StrColName(8) = "PO_Order_Ref_Date"
        StrColName(9) = "RoundOff"
        StrColName(10) = "RoundOffAmt"
        StrColName(11) = "Igstapplicable"
        StrColName(12) = "Branch_Id"
        StrColName(13) = "BillDisc"

        StrColCap(0) = "Order_Id"
        StrColCap(1) = "Order No"
        StrColCap(2) = "Order Date"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "Customer Name"
        StrColCap(5) = "Branch Name"
        StrColCap(6) = "Customer Code"
        StrColCap(7) = "PO_Order_Ref_No"
        StrColCap(8) = "PO_Order_Ref_Date"
        StrColCap(9) = "RoundOff"
        StrColCap(10) = "RoundOffAmt"
        StrColCap(11) = "Igstapplicable"
        StrColCap(12) = "Branch_Id"
        StrColCap(13) = "BillDisc"

        ' Zero-width columns are still copied into the result arrays. Index 12 (Branch_Id) and
        ' index 13 (BillDisc) are two examples.
        StrColWidth(0) = 20
        StrColWidth(1) = 60
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 160
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0

        ' The left outer join keeps orders whose Branch_Id matches no branch row, and isnull gives
        ' them an empty Branch_Name. RoundOffAmt and BillDisc default to 0 when NULL. DISTINCT
        ' again folds the per-detail-line rows into one row per order.
        HelpQry = "SELECT distinct PH.Order_ID,isnull(prefix_order_no,'') as Order_NO,Convert(varchar(10),Order_DATE,103) as Order_Date,PH.Customer_Id,Customer_Name,isnull(Branch_Name,'')as Branch_Name,Customer_Code, " & _
                  " Cust_PO_Ref as PO_Order_Ref_No,Convert(varchar(10),Cust_PO_Ref_dt,103) as PO_Order_Ref_Date,RoundOff,isnull(RoundOffAmt,0) as RoundOffAmt,sm.igstapplicable,PH.Branch_Id,isnull(PH.BillDisc,0) as BillDisc   " & _
                  " FROM ELMEVEX_SalesOrder_HDR AS PH left outer join  Elmevex_branch_Mst  as BM on PH.Branch_Id = BM.Branch_Id,ELMEVEX_SalesOrder_Dtl as PD,ELMEVEX_Customer_MST AS SM WHERE PH.Order_Id=PD.Order_Id " & _
                  " and PH.Customer_Id = SM.Customer_Id "

        HelpQry = HelpQry & StrCond
        ' The sort is numeric on PH.Order_ID, largest first, unlike the text sort in the
        ' single-order search.
        HelpQry = HelpQry & " Order by PH.Order_ID Desc"

        Dim som As New clsGblSearch.ELMEVEX_OrderTypeMulti
        Dim frmh As New frmHelpmulti

        If frmh.PopulateControls(1, " Order Help", 1, Trim(StrDefText)) Then
            frmh.ShowDialog()
        End If
        frmh.Dispose()
        Try
            ' Any non-zero row count enters this block. Each ReDim uses Rows.Count - 1 as the
            ' upper bound, so with 3 rows every array gets slots 0 to 2.
            If HelpDT.Rows.Count Then
                ReDim som.Order_Id(HelpDT.Rows.Count - 1)
                ReDim som.Order_No(HelpDT.Rows.Count - 1)
                ReDim som.Order_Date(HelpDT.Rows.Count - 1)
                ReDim som.Customer_Id(HelpDT.Rows.Count - 1)
                ReDim som.Customer_Name(HelpDT.Rows.Count - 1)
                ReDim som.Branch_Name(HelpDT.Rows.Count - 1)
                ReDim som.Customer_Code(HelpDT.Rows.Count - 1)
                ReDim som.Cust_PO_Ref(HelpDT.Rows.Count - 1)
                ReDim som.Cust_PO_Ref_dt(HelpDT.Rows.Count - 1)
                ReDim som.roundoff(HelpDT.Rows.Count - 1)
                ReDim som.roundOffAmt(HelpDT.Rows.Count - 1)
                ReDim som.IGSTApplicable(HelpDT.Rows.Count - 1)
                ReDim som.Branch_Id(HelpDT.Rows.Count - 1)
                ReDim som.BillDisc(HelpDT.Rows.Count - 1)
                ' Each iteration fills slot i of every array from row i, which keeps all fourteen
                ' arrays aligned by index.
                For i = 0 To HelpDT.Rows.Count - 1
                    som.Order_Id(i) = Val(HelpDT.Rows(i)("Order_Id"))
                    som.Order_No(i) = Trim(HelpDT.Rows(i)("Order_No"))
                    som.Order_Date(i) = Trim(HelpDT.Rows(i)("Order_Date"))
                    som.Customer_Id(i) = Val(HelpDT.Rows(i)("Customer_Id"))
                    som.Customer_Name(i) = Trim(HelpDT.Rows(i)("Customer_Name"))
                    ' Branch_Name can be trimmed without a null check because the query already
                    ' replaced NULL with an empty string.
                    som.Branch_Name(i) = Trim(HelpDT.Rows(i)("Branch_Name"))
                    som.Customer_Code(i) = Val(HelpDT.Rows(i)("Customer_Code"))
                    som.Cust_PO_Ref(i) = Trim(HelpDT.Rows(i)("PO_Order_Ref_No"))
                    som.Cust_PO_Ref_dt(i) = Trim(HelpDT.Rows(i)("PO_Order_Ref_Date"))
                    som.roundoff(i) = Trim(HelpDT.Rows(i)("RoundOff"))
                    som.roundOffAmt(i) = Val(HelpDT.Rows(i)("RoundOffAmt"))
                    som.IGSTApplicable(i) = Trim(HelpDT.Rows(i)("IGSTApplicable"))
                    som.Branch_Id(i) = Val(HelpDT.Rows(i)("Branch_Id"))
                    som.BillDisc(i) = Val(HelpDT.Rows(i)("BillDisc"))

                Next
                ' Ret is set only after every row is copied. If an exception occurs partway, Ret
                ' is left unset while some arrays are partly filled.
                som.Ret = True
            End If
        Catch ex As Exception
            ' Unlike the single-order search, this handler does not assign Ret; it only shows the
            ' error text.
            MsgBox(ex.ToString)
        End Try
        ELMEVEX_DC_Order_NoHelp_Multi = som
    End Function
    ''' <summary>
    ''' Multi-select search over sales bills, returning parallel arrays with one element per HelpDT
    ''' row.
    ''' </summary>
    Public Function ELMEVEX_DC_SalesInvHelp_Multi(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_SalesBillTypeMulti
        Dim i As Long = 0

        ReDim StrColName(11)
        ReDim StrColCap(11)
        ReDim StrColWidth(11)

        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Sales_Bill_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Order_Reference_No"
        StrColName(6) = "Order_Reference_Date"
        StrColName(7) = "InvoiceType"
        StrColName(8) = "RoundOff"
        StrColName(9) = "RoundOffAmt"
        StrColName(10) = "Branch_Name"
        StrColName(11) = "Net_Amount"

        StrColCap(0) = "Sales_Bill_Id"
        StrColCap(1) = "Sales Inv No"
        StrColCap(2) = "Sales Inv Date"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "Customer Name"
        StrColCap(5) = "Order_Reference_No"
        StrColCap(6) = "Order_Reference_Date"
        StrColCap(7) = "InvoiceType"
        StrColCap(8) = "RoundOff"
        StrColCap(9) = "RoundOffAmt"
        StrColCap(10) = "Customer Branch"
        StrColCap(11) = "Net Amount"


        StrColWidth(0) = 20
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 200
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 180
        StrColWidth(11) = 70
        ' A bill appears only if at least one of its detail rows has Delivery_Chellan_Detail_Id =
        ' 0. DISTINCT then gives one row per bill. The left join with isnull keeps bills that have
        ' no matching branch, showing an empty branch name.
        HelpQry = "Select distinct SBH.Sales_Bill_Id,Sales_Bill_No,convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,SBH.Customer_Id,CM.Customer_Name,Order_Reference_No, " & _
        " convert(varchar(10),Order_Reference_Date,103) as Order_Reference_Date,SBH.InvoiceType,RoundOff,isnull(RoundOffAmt,0) as RoundOffAmt,isnull(TBM.Branch_Name,'') as Branch_Name, Net_Amount " & _
        " From Elmevex_Sales_Bill_Header SBH " & _
        " Left outer join ELMEVEX_BRANCH_MST as TBM on (TBM.Branch_Id = SBH.Branch_Id),Elmevex_Sales_Bill_Detail SBD,ELMEVEX_Customer_MST CM Where SBH.Sales_Bill_Id=SBD.Sales_Bill_Id and SBH.Customer_Id=CM.Customer_Id and Delivery_Chellan_Detail_Id=0"
        HelpQry = HelpQry & StrCond
        ' Sales_Bill_No is sorted descending as stored in the table, not by date.
        HelpQry = HelpQry & " Order by Sales_Bill_No Desc"

        Dim som As New clsGblSearch.ELMEVEX_SalesBillTypeMulti
        Dim frmh As New frmHelpmulti

        If frmh.PopulateControls(1, " Sales Bill Help", 1, Trim(StrDefText)) Then
            frmh.ShowDialog()
        End If
        frmh.Dispose()
        Try
            ' The arrays are sized from the row count, so their upper bound is Rows.Count - 1.
            If HelpDT.Rows.Count Then
                ReDim som.Sales_Bill_Id(HelpDT.Rows.Count - 1)
                ReDim som.Sales_Bill_No(HelpDT.Rows.Count - 1)
                ReDim som.Sales_Bill_Date(HelpDT.Rows.Count - 1)
                ReDim som.Customer_Id(HelpDT.Rows.Count - 1)
                ReDim som.Customer_Name(HelpDT.Rows.Count - 1)
                ReDim som.Order_Reference_No(HelpDT.Rows.Count - 1)
                ReDim som.Order_Reference_Date(HelpDT.Rows.Count - 1)
                ReDim som.InvoiceType(HelpDT.Rows.Count - 1)
                ReDim som.roundOff(HelpDT.Rows.Count - 1)
                ReDim som.roundOffamt(HelpDT.Rows.Count - 1)
                ReDim som.Branch_Name(HelpDT.Rows.Count - 1)
                ReDim som.Net_Amount(HelpDT.Rows.Count - 1)

                For i = 0 To HelpDT.Rows.Count - 1
                    som.Sales_Bill_Id(i) = Val(HelpDT.Rows(i)("Sales_Bill_Id"))
                    som.Sales_Bill_No(i) = Trim(HelpDT.Rows(i)("Sales_Bill_No"))
                    som.Sales_Bill_Date(i) = Trim(HelpDT.Rows(i)("Sales_Bill_Date"))
                    som.Customer_Id(i) = Val(HelpDT.Rows(i)("Customer_Id"))
                    som.Customer_Name(i) = Trim(HelpDT.Rows(i)("Customer_Name"))
                    som.Order_Reference_No(i) = Trim(HelpDT.Rows(i)("Order_Reference_No"))
                    som.Order_Reference_Date(i) = Trim(HelpDT.Rows(i)("Order_Reference_Date"))
                    som.InvoiceType(i) = Trim(HelpDT.Rows(i)("InvoiceType"))
                    ' DataRow name lookup falls back to a case-insensitive match, so "roundOff"
                    ' and "roundOffamt" find the RoundOff and RoundOffAmt columns.
                    som.roundOff(i) = Trim(HelpDT.Rows(i)("roundOff"))
                    som.roundOffamt(i) = Val(HelpDT.Rows(i)("roundOffamt"))
                    som.Branch_Name(i) = Trim(HelpDT.Rows(i)("Branch_Name"))
                    som.Net_Amount(i) = Trim(HelpDT.Rows(i)("Net_Amount"))

                Next
                ' Ret becomes True only after all rows are copied. A zero row count or an
                ' exception leaves it unset.
                som.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ELMEVEX_DC_SalesInvHelp_Multi = som
    End Function

    ''' <summary>
    ''' Multi-select search over sales order detail lines that still have quantity left to deliver.
    ''' Each chosen line comes back as one index across fourteen parallel arrays.
    ''' </summary>
    Public Function ELMEVEX_SalesOrder_Product_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_SalesOrderProductType
        ReDim StrColName(15)
        ReDim StrColCap(15)
        ReDim StrColWidth(15)

        StrColName(0) = "Category_Id"
        StrColName(1) = "Category_Description"
        StrColName(2) = "Product_Details_Id"
        StrColName(3) = "Product_Details_Description"
        StrColName(4) = "UOM_Id"
        StrColName(5) = "UOM_Description"
        StrColName(6) = "Order_Qty"
        StrColName(7) = "Rate"
        StrColName(8) = "Order_Dtl_ID"
        StrColName(9) = "Order_Id"
        StrColName(10) = "Product_Id"
        StrColName(11) = "Update_DC_Qty"
        StrColName(12) = "Qty_On_Hand"
        StrColName(13) = "Cust_PO_Ref"
        StrColCap(0) = "Category_Id"
        StrColCap(1) = "Category_Description"
        StrColCap(2) = "Product_Details_Id"
        StrColCap(3) = "Product_Details_Description"
        StrColCap(4) = "UOM_Id"
        StrColCap(5) = "UOM_Description"
        StrColCap(6) = "Order_Qty"
        StrColCap(7) = "Rate"
        StrColCap(8) = "Order_Dtl_ID"
        StrColCap(9) = "Order_Id"
        StrColCap(10) = "Product_Id"
        StrColCap(11) = "Update_DC_Qty"
        StrColCap(12) = "Qty_On_Hand"
        StrColCap(13) = "Cust_PO_Ref"
        StrColWidth(0) = 18
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 200
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0

        ' The joins attach each order line to its header, product, unit and category. Order_Qty >
        ' Update_DC_Qty keeps only lines with quantity remaining. For example, a line with 10
        ' ordered and 4 updated is listed, while 10 and 10 is excluded. Cust_PO_Ref comes from the
        ' header, so lines of the same order share it.
        HelpQry = "select Distinct PDM.Category_Id,PCM.Category_Description,PDM.Product_Details_Id,PDM.Product_Details_Description, " & _
                    " PD.UOM_Id, UOMM.UOM_Description, PD.Order_Qty, PD.Rate, PD.Order_Dtl_ID, PD.Order_Id, PD.Product_Id, Update_DC_Qty, " & _
                    "PDM.Qty_On_Hand,PH.Cust_PO_Ref " & _
                    " from ELMEVEX_SalesOrder_Hdr as PH,ELMEVEX_Product_Details_MST as PDM,ELMEVEX_UOM_MST as UOMM,ELMEVEX_PRODUCT_CATEGORY_MST as PCM,ELMEVEX_SalesOrder_Dtl as PD " & _
                    " where(PD.Order_Id = PH.Order_Id) " & _
                    " and PD.Product_Id = PDM.Product_Details_Id " & _
                    " and PD.UOM_Id = UOMM.UOM_Id " & _
                    " and PDM.Category_Id = PCM.Category_Id " & _
                    " and Order_Qty>Update_DC_Qty  "
        HelpQry = HelpQry & StrCond
        ' Products are listed in reverse alphabetical order of description.
        HelpQry = HelpQry & " Order by Product_Details_Description Desc"

        Dim pd As New ELMEVEX_SalesOrderProductType
        Dim frmh As New frmHelpmulti

        ' This search passes 3 as the first PopulateControls argument, where the order and bill
        ' searches pass 1.
        If frmh.PopulateControls(3, " Product Help", 1, Trim(StrDefText)) Then frmh.ShowDialog()
        frmh.Dispose()
        Try
            If HelpDT.Rows.Count Then
                ReDim pd.Category_Id(HelpDT.Rows.Count - 1)
                ReDim pd.Category_Description(HelpDT.Rows.Count - 1)
                ReDim pd.Product_Details_Id(HelpDT.Rows.Count - 1)
                ReDim pd.Product_Details_Description(HelpDT.Rows.Count - 1)
                ReDim pd.UOM_Id(HelpDT.Rows.Count - 1)
                ReDim pd.UOM_Description(HelpDT.Rows.Count - 1)
                ReDim pd.Order_Qty(HelpDT.Rows.Count - 1)
                ReDim pd.Rate(HelpDT.Rows.Count - 1)
                ReDim pd.Order_Dtl_ID(HelpDT.Rows.Count - 1)
                ReDim pd.Order_Id(HelpDT.Rows.Count - 1)
                ReDim pd.Product_Id(HelpDT.Rows.Count - 1)
                ReDim pd.Update_DC_Qty(HelpDT.Rows.Count - 1)
                ReDim pd.Qty_On_Hand(HelpDT.Rows.Count - 1)
                ReDim pd.Cust_PO_Ref(HelpDT.Rows.Count - 1)
                ' Numeric columns go through Val and text columns through Trim. The result for row
                ' i lands at index i of every array.
                For i As Integer = 0 To HelpDT.Rows.Count - 1
                    pd.Category_Id(i) = Val(HelpDT.Rows(i)("Category_Id"))
                    pd.Category_Description(i) = Trim(HelpDT.Rows(i)("Category_Description"))
                    pd.Product_Details_Id(i) = Val(HelpDT.Rows(i)("Product_Details_Id"))
                    pd.Product_Details_Description(i) = Trim(HelpDT.Rows(i)("Product_Details_Description"))
                    pd.UOM_Id(i) = Val(HelpDT.Rows(i)("UOM_Id"))
                    pd.UOM_Description(i) = Trim(HelpDT.Rows(i)("UOM_Description"))
                    pd.Order_Qty(i) = Val(HelpDT.Rows(i)("Order_Qty"))
                    pd.Rate(i) = Val(HelpDT.Rows(i)("Rate"))
                    pd.Order_Dtl_ID(i) = Val(HelpDT.Rows(i)("Order_Dtl_ID"))
                    pd.Order_Id(i) = Val(HelpDT.Rows(i)("Order_Id"))
                    pd.Product_Id(i) = Val(HelpDT.Rows(i)("Product_Id"))
                    pd.Update_DC_Qty(i) = Val(HelpDT.Rows(i)("Update_DC_Qty"))
                    ' Qty_On_Hand comes from the product master, so it is the same for every order
                    ' line of the same product.
                    pd.Qty_On_Hand(i) = Val(HelpDT.Rows(i)("Qty_On_Hand"))
                    pd.Cust_PO_Ref(i) = Trim(HelpDT.Rows(i)("Cust_PO_Ref"))
                Next
                ' Ret is set only after every selected row has been copied successfully.
                pd.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The structure is returned even when nothing was selected or the copy failed. Callers
        ' should test Ret before reading the arrays.
        ELMEVEX_SalesOrder_Product_Help = pd
    End Function

End Class
End Namespace
