' Opens lookup dialogs for HSN codes and sales bills and returns the picked rows as typed results.
' Each method first fills the shared column arrays StrColName, StrColCap and StrColWidth and the
' shared query text HelpQry. It then has a help form load them through PopulateControls and shows
' the form modally. After the form is disposed, the method reads the shared HelpDT table, so those
' fields must be set before PopulateControls is called and HelpDT must outlive the form. The two
' HSN lookups take one code from the first row, while the sales bill lookup copies every row into
' parallel arrays.
Option Strict Off
Option Explicit On

#Region "Imports Directives"

#End Region
Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Lists distinct product HSN codes, joining product details to sales bill lines (SBD) and
    ''' sales bill headers (SBH). Both joins are left outer, so products that were never billed are
    ''' still listed unless StrCond filters on SBD or SBH columns.
    ''' </summary>
    Public Function ELMEVEX_HsnCodeHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_HsnCodeType

        ' One-element arrays give the grid a single PHSNCode column, 100 wide.
        StrColName = New Object(0) {}
        StrColCap = New Object(0) {}
        StrColWidth = New Object(0) {}

        StrColName(0) = "PHSNCode"
        StrColCap(0) = "PHSN Code"
        StrColWidth(0) = 100

        HelpQry = "select Distinct PHSNCode from ELMEVEX_Product_Details_MST as PDM " & _
                        "Left Outer Join elmevex_sales_Bill_Detail as  SBD on " & _
                         "(SBD.Product_Details_Id=PDM.Product_Details_Id)" & _
                          " Left Outer Join elmevex_sales_Bill_Header as SBH on " & _
                            "(SBH.Sales_Bill_Id = SBD.Sales_Bill_Id) "

        ' The query ends after the join clauses with no WHERE of its own, so a caller that filters
        ' must pass text that starts with the keyword, for example " where SBH.Customer_Id = 5".
        HelpQry = HelpQry + StrCond
        'Creating a Instance for the Help Form
        Dim FRM As New frmHelp

        ' The dialog is shown only when PopulateControls returns True, and the form is disposed
        ' right after that, so anything picked must already be in HelpDT.
        If FRM.PopulateControls(0, " Hsn Code Help", 0, Trim(StrDefText), True) = True Then FRM.ShowDialog()
        FRM.Dispose()
        Try

            ' Only row 0 is read. If HelpDT has no rows, Ret and PHSNCode keep their defaults, and
            ' callers can test Ret to tell a pick from no pick.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_HsnCodeHelp.Ret = True
                ELMEVEX_HsnCodeHelp.PHSNCode = Trim(HelpDT.Rows(0).Item("PHSNCode"))

            End If
        Catch ex As Exception
            ' Any error is shown as a message instead of being raised, for example a HelpDT that
            ' is Nothing or a database null that Trim cannot convert, and the result is returned
            ' as far as it was filled.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as ELMEVEX_HsnCodeHelp, but the joins run from product details through purchase
    ''' bill lines (PBD) to purchase bill headers (PBH), so StrCond can restrict codes by purchase
    ''' bill columns.
    ''' </summary>
    Public Function ELMEVEX_SellerHsnCodeHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_SellerHsnCodeType

        StrColName = New Object(0) {}
        StrColCap = New Object(0) {}
        StrColWidth = New Object(0) {}

        StrColName(0) = "PHSNCode"
        StrColCap(0) = "PHSN Code"
        StrColWidth(0) = 100

        HelpQry = "select Distinct PHSNCode from ELMEVEX_Product_Details_MST as PDM " &
                  "Left Outer Join Elmevex_PurchaseBill_Dtl as PBD on " &
                  "(PBD.Product_Details_Id = PDM.Product_Details_Id)" &
                  " Left Outer Join Elmevex_PurchaseBill_Hdr as PBH on " &
                  "(PBH.PurId = PBD.PurId )"

        ' As in the sales version, StrCond must supply its own WHERE keyword.
        HelpQry = HelpQry + StrCond
        'Creating a Instance for the Help Form
        Dim FRM As New frmHelp

        If FRM.PopulateControls(0, " Hsn Code Help", 0, Trim(StrDefText), True) = True Then FRM.ShowDialog()
        FRM.Dispose()
        Try

            ' With no rows, Ret stays at its default. Otherwise only the first row's code is
            ' returned.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_SellerHsnCodeHelp.Ret = True
                ELMEVEX_SellerHsnCodeHelp.PHSNCode = Trim(HelpDT.Rows(0).Item("PHSNCode"))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Multi-row sales bill lookup that builds a 36-column grid over sales bill headers and returns
    ''' one entry per HelpDT row in the parallel arrays of the result.
    ''' </summary>
    Public Function ELMEVEX_SalesBillHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_SalesBillTypeMulti
        ' The local shadows the type name and is what gets returned. When no rows come back, its
        ' arrays stay unallocated and Ret stays at its default.
        Dim ELMEVEX_SalesBillTypeMulti As ELMEVEX_SalesBillTypeMulti


        ' The name, caption and width arrays line up by index, so entry k of each describes the
        ' same grid column. Index 35 pairs the balance expression with the BalanceAmount caption.
        StrColName = New Object(36) {}
        StrColCap = New Object(36) {}
        StrColWidth = New Object(36) {}

        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Prefix"
        ' Style 103 formats the date as dd/mm/yyyy text under the same alias that HelpQry uses.
        StrColName(3) = "Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date"
        StrColName(4) = "Customer_Id"
        StrColName(5) = "Customer_Name"
        StrColName(6) = "Branch_Id"
        StrColName(7) = "Department"
        StrColName(8) = "Order_Reference_No"
        StrColName(9) = "Order_Reference_Date"
        StrColName(10) = "Total_Amount"
        StrColName(11) = "Discount_Amount"
        StrColName(12) = "VAT_Amount"
        StrColName(13) = "CST_Amount"
        StrColName(14) = "Net_Amount"
        StrColName(15) = "Update_Received_Amount"
        StrColName(16) = "Update_Credit_Note_Amount"
        StrColName(17) = "Remarks"
        StrColName(18) = "Type"
        StrColName(19) = "Consignee_Id"
        StrColName(20) = "Consignee_Name"
        StrColName(21) = "Consignee_Code"
        StrColName(22) = "CurrencyId"
        StrColName(23) = "Currency"
        StrColName(24) = "CBranch_Id"
        StrColName(25) = "CBranch_Name"
        StrColName(26) = "Commission"
        StrColName(27) = "EXCHANGE_RATE"
        StrColName(28) = "User_Name"
        StrColName(29) = "SalesManId"
        StrColName(30) = "Warehouse_Id"
        StrColName(31) = "Warehouse_Name"
        StrColName(32) = "Bank_Id"
        StrColName(33) = "Bank_Name"
        StrColName(34) = "Group_Id"
        StrColName(35) = " Net_Amount-(Update_Received_Amount+Update_Credit_Note_Amount)"

        StrColCap(0) = "Bill Id"
        StrColCap(1) = "Bill No"
        StrColCap(2) = "Prefix No"
        StrColCap(3) = "Bill Date"
        StrColCap(4) = "Customer Id"
        StrColCap(5) = "Customer Name"
        StrColCap(6) = "Branch Id"
        StrColCap(7) = "Department"
        StrColCap(8) = "O.RefNo"
        StrColCap(9) = "Order Reference Date"
        StrColCap(10) = "Total Amount"
        StrColCap(11) = "Discount Amount"
        StrColCap(12) = "VAT Amount"
        StrColCap(13) = "CST Amount"
        StrColCap(14) = "Net Amount"
        StrColCap(15) = "Received Amount"
        StrColCap(16) = "Cr.Note Amount"
        StrColCap(17) = "Remarks"
        StrColCap(18) = "Type"
        StrColCap(19) = "Consignee_Id"
        StrColCap(20) = "Consignee_Name"
        StrColCap(21) = "Consignee_Code"
        StrColCap(22) = "CurrencyId"
        StrColCap(23) = "Currency"
        StrColCap(24) = "CBranch_Id"
        StrColCap(25) = "Branch_Name"
        StrColCap(26) = "Commission"
        StrColCap(27) = "EXCHANGE_RATE"
        StrColCap(28) = "User_Name"
        StrColCap(29) = "SalesManId"
        StrColCap(30) = "Warehouse_Id"
        StrColCap(31) = "Warehouse_Name"
        StrColCap(32) = "Bank_Id"
        StrColCap(33) = "Bank_Name"
        StrColCap(34) = "Group_Id"
        StrColCap(35) = "BalanceAmount"


        ' Only Bill Id, Bill No, Bill Date, Customer Name, Total Amount and BalanceAmount get a
        ' nonzero width. All other columns are loaded with width 0.
        StrColWidth(0) = 20
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 100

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
        StrColWidth(35) = 100


        ' Customer, currency and branch are inner-joined through the comma list and the WHERE
        ' clause, so a bill without a match in any of them is not listed. Consignee, salesman,
        ' bank and warehouse are left outer joins whose missing values become '' or 0 through
        ' ISNULL. BalanceAmount is net minus received plus credit-note amounts, with nulls counted
        ' as 0: net 1000, received 400 and credit note 100 give 500.
        HelpQry = " select Sales_Bill_Id,Sales_Bill_No,SBH.Prefix,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,SBH.Customer_Id," & _
        "CM.Customer_Name,SBH.Branch_Id,SBH.Department,Order_Reference_No, " & _
        "Convert(varchar(10),Order_Reference_Date,103) as Order_Reference_Date,Total_Amount,SBH.Discount_Amount,SBH.VAT_Amount,CST_Amount,SBH.Net_Amount,Update_Received_Amount," & _
            "SBH.Update_Credit_Note_Amount,Remarks,SBH.Type,SBH.Consignee_Id, " & _
            "isnull(CO.Consignee_Name,'')as Consignee_Name ,isnull(CO.Consignee_Code,'')as Consignee_Code," & _
            "SBH.CurrencyId,Currency,SBH.CBranch_Id,BRL.Branch_Name,Commission,SBH.EXCHANGE_RATE, " & _
            "isnull(UM.User_Name,'') as User_Name," & _
            "SBH.SalesManId,isnull(SBH.Warehouse_Id,0) as Warehouse_Id," & _
            "isnull(WR.Warehouse_Name,'') as Warehouse_Name,SBH.Bank_Id," & _
            "isnull(BR.Customer_Name,'') as Bank_Name,CM.Group_Id," & _
            "isnull((isnull(Net_Amount,0)-(isnull(Update_Received_Amount,0)+isnull(Update_Credit_Note_Amount,0))),0) " & _
            " as BalanceAmount " & _
            " From elmevex_sales_Bill_Header as SBH left outer join TblConsigneeMaster as CO" & _
            " on CO.Consignee_Id=SBH.Consignee_Id " & _
            " left outer join ELMEVEX_USER_MST UM on SBH.SalesManId=UM.User_Id " & _
            " left outer join ELMEVEX_Customer_Mst BR on SBH.Bank_Id=BR.Customer_Id" & _
            " left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on SBH.Warehouse_Id=WR.Warehouse_Id," & _
        " ELMEVEX_Customer_Mst as CM,CurrencyMaster as CU,ELMEVEX_COMPANY_BRANCH as BRL " & _
             " where SBH.Customer_Id=CM.Customer_Id and SBH.CurrencyId=CU.CurrencyId and SBH.CBranch_Id=BRL.Branch_Id "


        ' The query already ends inside a WHERE clause, so StrCond must begin with AND, for
        ' example " and SBH.Customer_Id = 5". It has to be added before the ORDER BY that follows.
        HelpQry = HelpQry + StrCond
        ' The default True lists the highest Sales_Bill_Id first.
        If Orderby_Decending = True Then
            HelpQry = HelpQry + " Order by SBH.Sales_Bill_Id Desc"
        Else
            HelpQry = HelpQry + " Order by SBH.Sales_Bill_Id Asc"
        End If

        'Creating a Instance for the Help Form
        Dim FRM As New frmHelpmulti

        If FRM.PopulateControls(1, " Sales Bill Help", 1, Trim(StrDefText)) = True Then FRM.ShowDialog()
        FRM.Dispose()
        Try

            If HelpDT.Rows.Count <> 0 Then

                'Declaring Array Size
                Dim Upperbound As Integer
                ' Three rows give Upperbound 2 and arrays of three elements, so index i in every
                ' array refers to the same bill.
                Upperbound = HelpDT.Rows.Count - 1

                ReDim ELMEVEX_SalesBillTypeMulti.Sales_Bill_Id(Upperbound)

                ReDim ELMEVEX_SalesBillTypeMulti.Sales_Bill_No(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Sales_Bill_Date(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Customer_Id(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Customer_Name(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Branch_Id(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Department(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Order_Reference_No(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Order_Reference_Date(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Total_Amount(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Discount_Amount(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.VAT_Amount(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.CST_Amount(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Net_Amount(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Amount_Paid(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Credit_Note_Amount(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Balance_Amount(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Remarks(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Type(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Consignee_Id(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Consignee_Name(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Consignee_Code(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Prefix(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.CurrencyId(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Currency(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.CBranch_Id(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.CBranch_Name(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.Commission(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.EXCHANGE_RATE(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.User_Name(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.SalesManId(Upperbound)

                ReDim ELMEVEX_SalesBillTypeMulti.WarehouseName(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.WarehouseID(Upperbound)

                ReDim ELMEVEX_SalesBillTypeMulti.BankName(Upperbound)
                ReDim ELMEVEX_SalesBillTypeMulti.BankID(Upperbound)

                ReDim ELMEVEX_SalesBillTypeMulti.GroupId(Upperbound)

                'Populating the Fields from the Help Data Table

                Dim i As Integer
                For i = 0 To Upperbound

                    ELMEVEX_SalesBillTypeMulti.Sales_Bill_Id(i) = Val(HelpDT.Rows(i).Item("Sales_Bill_Id"))
                    ELMEVEX_SalesBillTypeMulti.Sales_Bill_No(i) = Val(HelpDT.Rows(i).Item("Sales_Bill_No"))
                    ' Read by ordinal 3, which is the formatted date column. Reordering the SELECT
                    ' list would change what this line and Item(25) pick up.
                    ELMEVEX_SalesBillTypeMulti.Sales_Bill_Date(i) = Trim(HelpDT.Rows(i).Item(3))
                    ELMEVEX_SalesBillTypeMulti.Customer_Id(i) = Val(HelpDT.Rows(i).Item("Customer_Id"))
                    ELMEVEX_SalesBillTypeMulti.Customer_Name(i) = Trim(HelpDT.Rows(i).Item("Customer_Name"))
                    ELMEVEX_SalesBillTypeMulti.Branch_Id(i) = Val(HelpDT.Rows(i).Item("Branch_Id"))
                    ' ToString turns a database null into an empty string before Trim. Fields read
                    ' without it rely on ISNULL in the query or on the column not being null;
                    ' otherwise the conversion throws and the Catch below reports it.
                    ELMEVEX_SalesBillTypeMulti.Department(i) = Trim(HelpDT.Rows(i).Item("Department").ToString)
                    ELMEVEX_SalesBillTypeMulti.Order_Reference_No(i) = Trim(HelpDT.Rows(i).Item("Order_Reference_No").ToString)
                    ELMEVEX_SalesBillTypeMulti.Order_Reference_Date(i) = Trim(HelpDT.Rows(i).Item("Order_Reference_Date").ToString)
                    ELMEVEX_SalesBillTypeMulti.Total_Amount(i) = Val(HelpDT.Rows(i).Item("Total_Amount"))
                    ELMEVEX_SalesBillTypeMulti.Discount_Amount(i) = Val(HelpDT.Rows(i).Item("Discount_Amount"))
                    ELMEVEX_SalesBillTypeMulti.VAT_Amount(i) = Val(HelpDT.Rows(i).Item("VAT_Amount"))
                    ELMEVEX_SalesBillTypeMulti.CST_Amount(i) = Val(HelpDT.Rows(i).Item("CST_Amount"))
                    ELMEVEX_SalesBillTypeMulti.Net_Amount(i) = Val(HelpDT.Rows(i).Item("Net_Amount"))
                    ELMEVEX_SalesBillTypeMulti.Amount_Paid(i) = Val(HelpDT.Rows(i).Item("Update_Received_Amount"))
                    ' The Balance_Amount assigned next scales Net_Amount by EXCHANGE_RATE before
                    ' subtracting the received and credit-note amounts. With net 1000, rate 2,
                    ' received 400 and credit note 100, it is 2000 - 500 = 1500, unlike the
                    ' query's BalanceAmount column (500), which is not read back.
                    ELMEVEX_SalesBillTypeMulti.Credit_Note_Amount(i) = Val(HelpDT.Rows(i).Item("Update_Credit_Note_Amount"))
                    'Balace Amount is EXCH_NETAMOUT - EXCH_RECEIVED - AND CREDIT NT MSG BOX NON DOMESTIC CUSTOMER
                    ELMEVEX_SalesBillTypeMulti.Balance_Amount(i) = (Val(HelpDT.Rows(i).Item("Net_Amount")) * Val(HelpDT.Rows(i).Item("EXCHANGE_RATE"))) - (Val(HelpDT.Rows(i).Item("Update_Received_Amount")) + Val(HelpDT.Rows(i).Item("Update_Credit_Note_Amount")))
                    ELMEVEX_SalesBillTypeMulti.Remarks(i) = Trim(HelpDT.Rows(i).Item("Remarks").ToString)
                    ELMEVEX_SalesBillTypeMulti.Type(i) = Trim(HelpDT.Rows(i).Item("Type"))
                    ELMEVEX_SalesBillTypeMulti.Consignee_Id(i) = Val(HelpDT.Rows(i).Item("Consignee_Id"))
                    ELMEVEX_SalesBillTypeMulti.Consignee_Name(i) = Trim(HelpDT.Rows(i).Item("Consignee_Name"))
                    ' Val keeps only a leading number, so a code such as "12AB" becomes 12 and one
                    ' that starts with letters becomes 0.
                    ELMEVEX_SalesBillTypeMulti.Consignee_Code(i) = Val(HelpDT.Rows(i).Item("Consignee_Code"))
                    ELMEVEX_SalesBillTypeMulti.Prefix(i) = Trim(HelpDT.Rows(i).Item("Prefix"))
                    ELMEVEX_SalesBillTypeMulti.CurrencyId(i) = Val(HelpDT.Rows(i).Item("CurrencyId"))
                    ELMEVEX_SalesBillTypeMulti.Currency(i) = Trim(HelpDT.Rows(i).Item("Currency"))
                    ' CBranch_Id is stored as trimmed text converted from the column value, not
                    ' through Val like the other IDs.
                    ELMEVEX_SalesBillTypeMulti.CBranch_Id(i) = Trim(HelpDT.Rows(i).Item("CBranch_Id"))
                    ' Position 25 is BRL.Branch_Name in the SELECT list.
                    ELMEVEX_SalesBillTypeMulti.CBranch_Name(i) = Trim(HelpDT.Rows(i).Item(25))
                    ELMEVEX_SalesBillTypeMulti.Commission(i) = Val(HelpDT.Rows(i).Item("Commission"))
                    ELMEVEX_SalesBillTypeMulti.EXCHANGE_RATE(i) = Val(HelpDT.Rows(i).Item("EXCHANGE_RATE"))
                    ELMEVEX_SalesBillTypeMulti.User_Name(i) = Trim(HelpDT.Rows(i).Item("User_Name"))
                    ELMEVEX_SalesBillTypeMulti.SalesManId(i) = Val(HelpDT.Rows(i).Item("SalesManId"))
                    ELMEVEX_SalesBillTypeMulti.WarehouseName(i) = Trim(HelpDT.Rows(i).Item("Warehouse_Name"))
                    ELMEVEX_SalesBillTypeMulti.WarehouseID(i) = Val(HelpDT.Rows(i).Item("Warehouse_Id"))
                    ELMEVEX_SalesBillTypeMulti.BankName(i) = Trim(HelpDT.Rows(i).Item("Bank_Name"))
                    ELMEVEX_SalesBillTypeMulti.BankID(i) = Val(HelpDT.Rows(i).Item("Bank_Id"))
                    ELMEVEX_SalesBillTypeMulti.GroupId(i) = Val(HelpDT.Rows(i).Item("Group_Id"))
                Next i

                ' Ret is set only after every row has been copied, so an error partway through the
                ' loop leaves Ret at its default even though the arrays are already allocated.
                ELMEVEX_SalesBillTypeMulti.Ret = True

            End If

        Catch ex As Exception
            ' Errors are shown instead of being raised, and the function still returns the result
            ' as far as it was filled.
            MsgBox(ex.ToString)
        End Try
        Return ELMEVEX_SalesBillTypeMulti
    End Function
End Class
End Namespace
