' Looks up a sales bill header through a modal help dialog and returns the chosen bill as one
' ELMEVEX_SalesBillType value. ELMEVEX_SalesBillHelp first fills the class-level StrColName,
' StrColCap and StrColWidth arrays index by index. It then builds the SQL text in HelpQry from a
' fixed join plus the caller's condition and sort order. The arrays and HelpQry are set before
' frmHelp is created, and HelpDT is read only after the dialog has closed and been disposed; its
' first row is then copied field by field into the result. Option Strict Off lets DataRow items,
' which are typed Object, go straight into Trim and Val and into typed fields without explicit
' casts.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "Sales Bill"
    ''' <summary>
    ''' StrDefText is trimmed and handed to the dialog as its starting text. When HelpDT has no
    ''' rows, no field is assigned, and the function returns the default value of
    ''' ELMEVEX_SalesBillType, so callers must test Ret before using any other field.
    ''' </summary>
    Function ELMEVEX_SalesBillHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_SalesBillType
        ' ReDim with an upper bound of 69 gives 70 slots per array. Only indices 0 to 68 are
        ' filled below, so slot 69 keeps its default. Index n means the same column in all three
        ' arrays, and the order of StrColName matches the select list in HelpQry entry for entry.
        ReDim StrColName(69)
        ReDim StrColCap(69)
        ReDim StrColWidth(69)
        ' Slot 0 is the bill's key. Its width below is 0, and its value is what Sales_Bill_Id
        ' receives after the dialog closes.
        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Prefix"
        ' Unlike the entries around it, this one is a full SQL expression with an alias. Style 103
        ' renders the date as day/month/year text, so the value reaches callers as a string rather
        ' than a date.
        StrColName(3) = "Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date"
        StrColName(4) = "Customer_Id"
        ' The cm alias is needed because ELMEVEX_Customer_Mst is joined several times (CM, BR,
        ' CMM, sl), which would make an unqualified Customer_Name ambiguous.
        StrColName(5) = "cm.Customer_Name"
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
        ' User_Name comes from the UM join on SalesManId. It is the salesman's name, not the name
        ' of whoever is running the lookup.
        StrColName(28) = "User_Name"
        StrColName(29) = "SalesManId"
        StrColName(30) = "Warehouse_Id"
        StrColName(31) = "Warehouse_Name"
        StrColName(32) = "Bank_Id"
        ' Bank_Name is read from the customer master through Bank_Id. That same table also
        ' supplies the customer, discount and sales ledger rows.
        StrColName(33) = "Bank_Name"
        StrColName(34) = "paymentTerms"
        StrColName(35) = "CommAmt"
        StrColName(36) = "DiscId"
        StrColName(37) = "BillDisc"
        StrColName(38) = "Address1"
        StrColName(39) = "Address2"
        StrColName(40) = "PoBox"
        StrColName(41) = "City"
        StrColName(42) = "Country"
        StrColName(43) = "Phone"
        StrColName(44) = "Email"
        StrColName(45) = "WalkIN"
        StrColName(46) = "SBHDepart"
        StrColName(47) = "RoundOffId"
        StrColName(48) = "RoundOff"
        StrColName(49) = "RoundOffAmt"
        StrColName(50) = "Paydetails"
        StrColName(51) = "PayMode"
        StrColName(52) = "SCPerson"
        StrColName(53) = "SCContactNo"
        StrColName(54) = "OrderedBy"
        StrColName(55) = "DispatchedBy"
        StrColName(56) = "APPROVED"
        StrColName(57) = "ApprovedDate"
        StrColName(58) = "ApprovedBy"
        StrColName(59) = "ApprovedUser"
        StrColName(60) = "S_NatureofTrans"
        StrColName(61) = "S_Trans_Per"
        StrColName(62) = "AccLedgerId"
        StrColName(63) = "SalesAccLedger"
        StrColName(64) = "Cancellation"
        StrColName(65) = "RegisterType"
        StrColName(66) = "Branch_Name"
        StrColName(67) = "IGSTApplicable"
        StrColName(68) = "SalesInvoice"
        ' Index 66 is captioned Cus_Branch but holds Branch_Name, the bill's own branch from
        ' elmevex_branch_mst.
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
        StrColCap(25) = "CBranch_Name"
        StrColCap(26) = "Commission"
        StrColCap(27) = "EXCHANGE_RATE"
        StrColCap(28) = "User_Name"
        StrColCap(29) = "SalesManId"
        StrColCap(30) = "Warehouse_Id"
        StrColCap(31) = "Warehouse_Name"
        StrColCap(32) = "Bank_Id"
        StrColCap(33) = "Bank_Name"
        StrColCap(34) = "paymentTerms"
        StrColCap(35) = "CommAmt"
        StrColCap(36) = "DiscId"
        StrColCap(37) = "BillDisc"
        StrColCap(38) = "Address1"
        StrColCap(39) = "Address2"
        StrColCap(40) = "PoBox"
        StrColCap(41) = "City"
        StrColCap(42) = "Country"
        StrColCap(43) = "Phone"
        StrColCap(44) = "Email"
        StrColCap(45) = "WalkIN"
        StrColCap(46) = "SBHDepart"
        StrColCap(47) = "RoundOffId"
        StrColCap(48) = "RoundOff"
        StrColCap(49) = "RoundOffAmt"
        StrColCap(50) = "Paydetails"
        StrColCap(51) = "PayMode"
        StrColCap(52) = "SCPerson"
        StrColCap(53) = "SCContactNo"
        StrColCap(54) = "OrderedBy"
        StrColCap(55) = "DispatchedBy"
        StrColCap(56) = "APPROVED"
        StrColCap(57) = "ApprovedDate"
        StrColCap(58) = "ApprovedBy"
        StrColCap(59) = "ApprovedUser"
        StrColCap(60) = "S_NatureofTrans"
        StrColCap(61) = "S_Trans_Per"
        StrColCap(62) = "AccLedgerId"
        StrColCap(63) = "SalesAccLedger"
        StrColCap(64) = "Cancellation"
        StrColCap(65) = "RegisterType"
        StrColCap(66) = "Cus_Branch"
        StrColCap(67) = "IGSTApplicable"
        StrColCap(68) = "SalesInvoice"
        ' Only indices 1, 3, 5, 10 and 14 (bill number, date, customer name, total and net amount)
        ' get a nonzero width. Every other column is kept in the data with width 0.
        StrColWidth(0) = 0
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
        StrColWidth(14) = 100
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
        StrColWidth(41) = 0
        StrColWidth(42) = 0
        StrColWidth(43) = 0
        StrColWidth(44) = 0
        StrColWidth(45) = 0
        StrColWidth(46) = 0
        StrColWidth(47) = 0
        StrColWidth(48) = 0
        StrColWidth(49) = 0
        StrColWidth(50) = 0
        StrColWidth(51) = 0
        StrColWidth(52) = 0
        StrColWidth(53) = 0
        StrColWidth(54) = 0
        StrColWidth(55) = 0
        StrColWidth(56) = 0
        StrColWidth(57) = 0
        StrColWidth(58) = 0
        StrColWidth(59) = 0
        StrColWidth(60) = 0
        StrColWidth(61) = 0
        StrColWidth(62) = 0
        StrColWidth(63) = 0
        StrColWidth(64) = 0
        StrColWidth(65) = 0
        StrColWidth(66) = 0
        StrColWidth(67) = 0
        StrColWidth(68) = 0

        ' Customer, currency and billing branch are linked through the comma list and the WHERE
        ' clause, so they act as inner joins: a bill whose Customer_Id, CurrencyId or CBranch_Id
        ' has no matching row is left out. The other lookups are left outer joins, mostly wrapped
        ' in isnull, so a missing consignee, warehouse, bank, approver or ledger gives 0 or an
        ' empty string instead of dropping the bill. DISTINCT collapses duplicate rows that a
        ' one-to-many join such as the customer log can produce.
        HelpQry = " select distinct Sales_Bill_Id,Sales_Bill_No,SBH.Prefix,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,SBH.Customer_Id,CM.Customer_Name,SBH.Branch_Id,SBH.Department,Order_Reference_No," & _
                  " Convert(varchar(10),Order_Reference_Date,103) as Order_Reference_Date,convert(numeric(18,2),Total_Amount) as Total_Amount,SBH.Discount_Amount,SBH.VAT_Amount,CST_Amount,convert(numeric(18,2),SBH.Net_Amount)as Net_Amount," & _
                  "Update_Received_Amount,SBH.Update_Credit_Note_Amount,Remarks,SBH.Type,SBH.Consignee_Id, isnull(CO.Consignee_Name,'')as Consignee_Name ,isnull(CO.Consignee_Code,'')as Consignee_Code,SBH.CurrencyId,Currency,SBH.CBranch_Id,isnull(brl.branch_name,'')as CBranch_Name,Commission,SBH.EXCHANGE_RATE," & _
                  " isnull(UM.User_Name,'') as User_Name,SBH.SalesManId,isnull(SBH.Warehouse_Id,0) as Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name,SBH.Bank_Id,isnull(BR.Customer_Name,'') as Bank_Name,isnull(paymentTerms,'') as paymentTerms,isnull(CommAmt,0) as CommAmt,isnull(SBH.DiscId,0) as DiscId," & _
                  "isnull(SBH.BillDisc,0) as BillDisc,isnull(SBH.Address1,'') as Address1,isnull(SBH.Address2,'') as Address2,isnull(SBH.PoBox,'') as PoBox,isnull(SBH.City,'') as City,isnull(SBH.Country,'') as Country,isnull(SBH.Phone,'') as Phone," & _
                  "isnull(SBH.Email,'') as Email,isnull(SBH.WalkIN,'') as WalkIN,isnull(SBH.SBHDepart,'') as SBHDepart ,isnull(RoundOffId,0) as RoundOffId ,RoundOff,isnull(RoundOffAmt,0) as RoundOffAmt,Paydetails,PayMode,isnull(SBH.SCPerson,'') as SCPerson," & _
                  " isnull(SBH.SCContactNo,'') as SCContactNo,isnull(SBH.OrderedBy,'') as OrderedBy,isnull(SBH.DispatchedBy,'') as DispatchedBy,APPROVED,ApprovedDate,ApprovedBy,isnull(UMMM.User_Name,'') as ApprovedUser ,isnull(S_NatureofTrans,'') as S_NatureofTrans ,isnull(S_Trans_Per,0) as S_Trans_Per,isnull(AccLedgerId,0) as AccLedgerId," & _
                  " isnull(sl.Customer_Name,'')  as SalesAccLedger,Cancellation,CM.RegisterType,isnull(bm.Branch_Name,'') as Branch_Name,sbh.IGSTApplicable,sbh.SalesInvoice   " & _
                  " From elmevex_sales_Bill_Header as SBH left outer join" & _
                  " TblConsigneeMaster as CO on CO.Consignee_Id=SBH.Consignee_Id " & _
                  " left outer join ELMEVEX_USER_MST UM on SBH.SalesManId=UM.User_Id " & _
                  " left outer join ELMEVEX_USER_MST as UMMM on UMMM.User_Id= SBH.ApprovedBy" & _
                  " left outer join ELMEVEX_Customer_Mst BR on SBH.Bank_Id=BR.Customer_Id" & _
                  " left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = SBH.Customer_Id" & _
                  " left outer join ELMEVEX_USER_MST as UMM on CL.userID = UMM.User_Id" & _
                  " left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on SBH.Warehouse_Id=WR.Warehouse_Id" & _
                  " left outer join ELMEVEX_Customer_Mst as CMM on SBH.DiscId = CMM.Customer_Id " & _
                  "   left outer join elmevex_branch_mst as Bm on SBH.Branch_Id=bm.Branch_Id" & _
                  " left outer join ELMEVEX_Customer_Mst as sl on SBH.AccLedgerId = sl.Customer_Id" & _
                  ", ELMEVEX_Customer_Mst as CM,CurrencyMaster as CU,ELMEVEX_COMPANY_BRANCH as BRL " & _
                  " where SBH.Customer_Id=CM.Customer_Id and SBH.CurrencyId=CU.CurrencyId and SBH.CBranch_Id=BRL.Branch_Id "

        ' StrCond is pasted as raw SQL right after the last fixed WHERE term and before ORDER BY.
        ' It must be empty or start with a connector. For example, " and SBH.Customer_Id=5" limits
        ' the list to one customer. Columns that exist in several joined tables need their alias.
        HelpQry = HelpQry + StrCond
        ' The default True puts the highest Sales_Bill_Id first. The sort uses the numeric id
        ' because Sales_Bill_Date is day/month/year text, and its string order is not date order.
        If Orderby_Decending Then
            HelpQry = HelpQry & " Order by SBH.Sales_Bill_Id desc"
        Else
            HelpQry = HelpQry & " Order by SBH.Sales_Bill_Id asc"
        End If

        ' ShowDialog is modal, so nothing after it runs until the user closes the form. Dispose
        ' then releases the form before HelpDT is examined.
        Dim h As New frmHelp
        ' If PopulateControls returns False, the dialog is never shown. The HelpDT check below
        ' still runs, so the result then depends on whatever rows HelpDT already holds.
        If h.PopulateControls(1, " Sales Bill Help", 1, Trim(StrDefText), True) Then h.ShowDialog()
        h.Dispose()
        Try
            ' Only row 0 is used. If HelpDT is Nothing, reading Rows throws and control goes to
            ' the Catch path.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before any field is copied. If a later line throws, the Catch block
                ' sets Ret back to False.
                ELMEVEX_SalesBillHelp.Ret = True
                ELMEVEX_SalesBillHelp.Sales_Bill_Id = Val(HelpDT.Rows(0).Item("Sales_Bill_Id"))
                ' Val reads leading digits only. "125" gives 125, "12A" gives 12 and "A12" gives
                ' 0, so a bill number that does not start with a digit becomes 0.
                ELMEVEX_SalesBillHelp.Sales_Bill_No = Val(HelpDT.Rows(0).Item("Sales_Bill_No"))
                ' Items 3 and 5 are read by position. They rely on Sales_Bill_Date and
                ' CM.Customer_Name staying fourth and sixth in the select list, and moving either
                ' column changes what these fields receive.
                ELMEVEX_SalesBillHelp.Sales_Bill_Date = Trim(HelpDT.Rows(0).Item(3))
                ELMEVEX_SalesBillHelp.Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id"))
                ELMEVEX_SalesBillHelp.Customer_Name = Trim(HelpDT.Rows(0).Item(5))
                ELMEVEX_SalesBillHelp.Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                ELMEVEX_SalesBillHelp.Department = Trim(HelpDT.Rows(0).Item("Department"))
                ELMEVEX_SalesBillHelp.Order_Reference_No = Trim(HelpDT.Rows(0).Item("Order_Reference_No"))
                ' Appending "" is the usual VB guard that turns a DBNull value into an empty
                ' string before Trim. ApprovedDate below uses the same guard.
                ELMEVEX_SalesBillHelp.Order_Reference_Date = Trim(HelpDT.Rows(0).Item("Order_Reference_Date") & "")
                ELMEVEX_SalesBillHelp.Total_Amount = Val(HelpDT.Rows(0).Item("Total_Amount"))
                ELMEVEX_SalesBillHelp.Discount_Amount = Val(HelpDT.Rows(0).Item("Discount_Amount"))
                ELMEVEX_SalesBillHelp.VAT_Amount = Val(HelpDT.Rows(0).Item("VAT_Amount"))
                ELMEVEX_SalesBillHelp.CST_Amount = Val(HelpDT.Rows(0).Item("CST_Amount"))
                ELMEVEX_SalesBillHelp.Net_Amount = Val(HelpDT.Rows(0).Item("Net_Amount"))
                ELMEVEX_SalesBillHelp.Amount_Paid = Val(HelpDT.Rows(0).Item("Update_Received_Amount"))
                ELMEVEX_SalesBillHelp.Credit_Note_Amount = Val(HelpDT.Rows(0).Item("Update_Credit_Note_Amount"))
                ' Balance is worked out here from three row values. For example, net 1000.00 with
                ' 600.00 received and 150.00 in credit notes gives 1000 − (600 + 150) = 250.
                ' Net_Amount was cast to numeric(18,2) in the query, so the net part carries at
                ' most two decimals.
                ELMEVEX_SalesBillHelp.Balance_Amount = Val(HelpDT.Rows(0).Item("Net_Amount")) - (Val(HelpDT.Rows(0).Item("Update_Received_Amount")) + Val(HelpDT.Rows(0).Item("Update_Credit_Note_Amount")))
                ELMEVEX_SalesBillHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                ELMEVEX_SalesBillHelp.Type = Trim(HelpDT.Rows(0).Item("Type"))
                ELMEVEX_SalesBillHelp.Consignee_Id = Val(HelpDT.Rows(0).Item("Consignee_Id"))
                ELMEVEX_SalesBillHelp.Consignee_Name = Trim(HelpDT.Rows(0).Item("Consignee_Name"))
                ' The query returns Consignee_Code as text, with isnull giving '' when it is
                ' missing. Val keeps only a leading number, so both a missing code and a code such
                ' as "C01" give 0.
                ELMEVEX_SalesBillHelp.Consignee_Code = Val(HelpDT.Rows(0).Item("Consignee_Code"))
                ELMEVEX_SalesBillHelp.Prefix = Trim(HelpDT.Rows(0).Item("Prefix"))
                ELMEVEX_SalesBillHelp.CurrencyId = Val(HelpDT.Rows(0).Item("CurrencyId"))
                ELMEVEX_SalesBillHelp.Currency = Trim(HelpDT.Rows(0).Item("Currency"))
                ' CBranch_Id goes through Trim as text, unlike the other ids, which go through
                ' Val. The conversion to the field's type is left to late binding.
                ELMEVEX_SalesBillHelp.CBranch_Id = Trim(HelpDT.Rows(0).Item("CBranch_Id"))
                ELMEVEX_SalesBillHelp.CBranch_Name = Trim(HelpDT.Rows(0).Item("CBranch_Name"))
                ELMEVEX_SalesBillHelp.Commission = Val(HelpDT.Rows(0).Item("Commission"))
                ELMEVEX_SalesBillHelp.EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))
                ELMEVEX_SalesBillHelp.User_Name = Trim(HelpDT.Rows(0).Item("User_Name"))
                ELMEVEX_SalesBillHelp.SalesManId = Val(HelpDT.Rows(0).Item("SalesManId"))
                ELMEVEX_SalesBillHelp.WarehouseName = Trim(HelpDT.Rows(0).Item("Warehouse_Name"))
                ' Warehouse_Id is wrapped in isnull(...,0) in the query, so a bill with no
                ' warehouse yields 0 here.
                ELMEVEX_SalesBillHelp.WarehouseID = Val(HelpDT.Rows(0).Item("Warehouse_Id"))
                ELMEVEX_SalesBillHelp.BankName = Trim(HelpDT.Rows(0).Item("Bank_Name"))
                ELMEVEX_SalesBillHelp.BankID = Val(HelpDT.Rows(0).Item("Bank_Id"))
                ELMEVEX_SalesBillHelp.paymentTerms = Trim(HelpDT.Rows(0).Item("paymentTerms"))
                ELMEVEX_SalesBillHelp.CommAmt = Trim(HelpDT.Rows(0).Item("CommAmt"))
                ELMEVEX_SalesBillHelp.DiscId = Val(HelpDT.Rows(0).Item("DiscId"))
                ELMEVEX_SalesBillHelp.BillDisc = Val(HelpDT.Rows(0).Item("BillDisc"))
                ELMEVEX_SalesBillHelp.Address1 = Trim(HelpDT.Rows(0).Item("Address1"))
                ELMEVEX_SalesBillHelp.Address2 = Trim(HelpDT.Rows(0).Item("Address2"))
                ELMEVEX_SalesBillHelp.PoBox = Trim(HelpDT.Rows(0).Item("PoBox"))
                ELMEVEX_SalesBillHelp.City = Trim(HelpDT.Rows(0).Item("City"))
                ELMEVEX_SalesBillHelp.Country = Trim(HelpDT.Rows(0).Item("Country"))
                ELMEVEX_SalesBillHelp.Phone = Trim(HelpDT.Rows(0).Item("Phone"))
                ELMEVEX_SalesBillHelp.Email = Trim(HelpDT.Rows(0).Item("Email"))
                ELMEVEX_SalesBillHelp.WalkIN = Trim(HelpDT.Rows(0).Item("WalkIN"))
                ELMEVEX_SalesBillHelp.Depart = Trim(HelpDT.Rows(0).Item("SBHDepart"))
                ELMEVEX_SalesBillHelp.RoundOff = Trim(HelpDT.Rows(0).Item("RoundOff"))
                ELMEVEX_SalesBillHelp.roundOffamt = Val(HelpDT.Rows(0).Item("RoundOffAmt"))
                ELMEVEX_SalesBillHelp.RoundOffid = Val(HelpDT.Rows(0).Item("RoundOffId"))
                ELMEVEX_SalesBillHelp.Paydetail = Trim(HelpDT.Rows(0).Item("Paydetails"))
                ELMEVEX_SalesBillHelp.PayMode = Trim(HelpDT.Rows(0).Item("PayMode"))
                ELMEVEX_SalesBillHelp.SCPerson = Trim(HelpDT.Rows(0).Item("SCPerson"))
                ELMEVEX_SalesBillHelp.SCContactNo = Trim(HelpDT.Rows(0).Item("SCContactNo"))
                ELMEVEX_SalesBillHelp.OrderedBy = Trim(HelpDT.Rows(0).Item("OrderedBy"))
                ELMEVEX_SalesBillHelp.DispatchedBy = Trim(HelpDT.Rows(0).Item("DispatchedBy"))
                ELMEVEX_SalesBillHelp.APPROVED = Trim(HelpDT.Rows(0).Item("APPROVED"))
                ELMEVEX_SalesBillHelp.ApprovedDate = Trim(HelpDT.Rows(0).Item("ApprovedDate") & "")
                ' ApprovedBy is the approver's user id. The matching name arrives separately as
                ' ApprovedUser from the UMMM join on that id, and it is an empty string when no
                ' user row matches.
                ELMEVEX_SalesBillHelp.ApprovedBy = Val(HelpDT.Rows(0).Item("ApprovedBy"))
                ELMEVEX_SalesBillHelp.Approveuser = Trim(HelpDT.Rows(0).Item("ApprovedUser"))
                ELMEVEX_SalesBillHelp.S_NatureofTrans = Trim(HelpDT.Rows(0).Item("S_NatureofTrans"))
                ELMEVEX_SalesBillHelp.S_Trans_Per = Val(HelpDT.Rows(0).Item("S_Trans_Per"))
                ELMEVEX_SalesBillHelp.AccLedgerId = Val(HelpDT.Rows(0).Item("AccLedgerId"))
                ' SalesAccLedger is the customer master name for AccLedgerId. A bill with no
                ' ledger gets id 0 and an empty name through the isnull wrappers.
                ELMEVEX_SalesBillHelp.SalesAccLedger = Trim(HelpDT.Rows(0).Item("SalesAccLedger"))
                ELMEVEX_SalesBillHelp.Cancellation = Trim(HelpDT.Rows(0).Item("Cancellation"))
                ELMEVEX_SalesBillHelp.RegisterType = Trim(HelpDT.Rows(0).Item("RegisterType"))
                ' BranchName is the bill's own branch (Branch_Id through elmevex_branch_mst).
                ' CBranch_Name is different: it comes from ELMEVEX_COMPANY_BRANCH through
                ' CBranch_Id.
                ELMEVEX_SalesBillHelp.BranchName = Trim(HelpDT.Rows(0).Item("Branch_Name"))
                ELMEVEX_SalesBillHelp.igstapplicable = Trim(HelpDT.Rows(0).Item("IGSTApplicable"))
                ELMEVEX_SalesBillHelp.SalesInvoice = Trim(HelpDT.Rows(0).Item("SalesInvoice"))
            End If
        Catch ex As Exception
            ' The error is only shown to the user. The function still returns normally, with
            ' Ret set to False.
            ELMEVEX_SalesBillHelp.Ret = False
            ' ex.ToString shows the exception type and stack trace, not just the message. Fields
            ' copied before the failing line keep their values in the returned structure, so only
            ' Ret tells whether the result is complete.
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region

End Class
End Namespace
