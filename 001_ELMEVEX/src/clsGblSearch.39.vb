' Shows a lookup dialog over sales bill headers and returns the chosen bill as an
' ELMEVEX_SalesBillType. The single function loads column arrays and HelpQry, which are declared
' outside it, adds the caller's filter and sort direction, and then opens frmHelp modally. After
' the dialog closes, the first row of HelpDT is copied field by field into a new result, and Ret
' records whether a bill was copied. Because the arrays, HelpQry and HelpDT live outside the
' function, these steps must run in this order, and each call overwrites whatever an earlier
' lookup left behind.
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Net.Mail

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Returns a new ELMEVEX_SalesBillType on every call. StrDefText is trimmed and handed to the
    ''' dialog, StrCond is appended to the where clause, and Orderby_Decending picks the sort
    ''' direction, defaulting to descending when the caller omits it.
    ''' </summary>
    Public Function ELMEVEX_SalesBillHelpForMaterialRetCustomer(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_SalesBillType
        ' ReDim without Preserve clears all three arrays, so every call rebuilds the full column
        ' list and nothing from a previous lookup survives. The same index ties a column's name,
        ' caption and width together.
        ReDim StrColName(67)
        ReDim StrColCap(67)
        ReDim StrColWidth(67)

        ' Array positions follow the select list in HelpQry. Index 3 is the converted
        ' Sales_Bill_Date, 5 is the customer name and 25 is the branch name, and the copy step
        ' below reads these three by position. Keep the arrays and the select list in the same
        ' order when adding or moving a column.
        StrColName(0) = "Sales_Bill_Id" : StrColCap(0) = "Bill Id" : StrColWidth(0) = 0
        ' Only five entries get a nonzero width: Bill No and Bill Date at 80, Customer Name at
        ' 150, and Total Amount and Net Amount at 100. Every other column carries width 0.
        StrColName(1) = "Sales_Bill_No" : StrColCap(1) = "Bill No" : StrColWidth(1) = 80
        StrColName(2) = "Prefix" : StrColCap(2) = "Prefix No" : StrColWidth(2) = 0
        ' Convert style 103 produces day/month/year text, so Sales_Bill_Date reaches the result as
        ' a string rather than a date. This entry holds the whole expression with its alias, not a
        ' bare column name.
        StrColName(3) = "Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date" : StrColCap(3) = "Bill Date" : StrColWidth(3) = 80
        StrColName(4) = "Customer_Id" : StrColCap(4) = "Customer Id" : StrColWidth(4) = 0
        StrColName(5) = "cm.Customer_Name" : StrColCap(5) = "Customer Name" : StrColWidth(5) = 150
        StrColName(6) = "Branch_Id" : StrColCap(6) = "Branch Id" : StrColWidth(6) = 0
        StrColName(7) = "Department" : StrColCap(7) = "Department" : StrColWidth(7) = 0
        StrColName(8) = "Order_Reference_No" : StrColCap(8) = "O.RefNo" : StrColWidth(8) = 0
        StrColName(9) = "Order_Reference_Date" : StrColCap(9) = "Order Reference Date" : StrColWidth(9) = 0
        StrColName(10) = "Total_Amount" : StrColCap(10) = "Total Amount" : StrColWidth(10) = 100
        StrColName(11) = "Discount_Amount" : StrColCap(11) = "Discount Amount" : StrColWidth(11) = 0
        StrColName(12) = "VAT_Amount" : StrColCap(12) = "VAT Amount" : StrColWidth(12) = 0
        StrColName(13) = "CST_Amount" : StrColCap(13) = "CST Amount" : StrColWidth(13) = 0
        StrColName(14) = "Net_Amount" : StrColCap(14) = "Net Amount" : StrColWidth(14) = 100
        StrColName(15) = "Update_Received_Amount" : StrColCap(15) = "Received Amount" : StrColWidth(15) = 0
        StrColName(16) = "Update_Credit_Note_Amount" : StrColCap(16) = "Cr.Note Amount" : StrColWidth(16) = 0
        StrColName(17) = "Remarks" : StrColCap(17) = "Remarks" : StrColWidth(17) = 0
        StrColName(18) = "Type" : StrColCap(18) = "Type" : StrColWidth(18) = 0
        StrColName(19) = "Consignee_Id" : StrColCap(19) = "Consignee_Id" : StrColWidth(19) = 0
        StrColName(20) = "Consignee_Name" : StrColCap(20) = "Consignee_Name" : StrColWidth(20) = 0
        StrColName(21) = "Consignee_Code" : StrColCap(21) = "Consignee_Code" : StrColWidth(21) = 0
        StrColName(22) = "CurrencyId" : StrColCap(22) = "CurrencyId" : StrColWidth(22) = 0
        StrColName(23) = "Currency" : StrColCap(23) = "Currency" : StrColWidth(23) = 0
        StrColName(24) = "CBranch_Id" : StrColCap(24) = "CBranch_Id" : StrColWidth(24) = 0
        StrColName(25) = "CBranch_Name" : StrColCap(25) = "Branch_Name" : StrColWidth(25) = 0
        StrColName(26) = "Commission" : StrColCap(26) = "Commission" : StrColWidth(26) = 0
        StrColName(27) = "EXCHANGE_RATE" : StrColCap(27) = "EXCHANGE_RATE" : StrColWidth(27) = 0
        StrColName(28) = "User_Name" : StrColCap(28) = "User_Name" : StrColWidth(28) = 0
        StrColName(29) = "SalesManId" : StrColCap(29) = "SalesManId" : StrColWidth(29) = 0
        StrColName(30) = "Warehouse_Id" : StrColCap(30) = "Warehouse_Id" : StrColWidth(30) = 0
        StrColName(31) = "Warehouse_Name" : StrColCap(31) = "Warehouse_Name" : StrColWidth(31) = 0
        StrColName(32) = "Bank_Id" : StrColCap(32) = "Bank_Id" : StrColWidth(32) = 0
        StrColName(33) = "Bank_Name" : StrColCap(33) = "Bank_Name" : StrColWidth(33) = 0
        StrColName(34) = "paymentTerms" : StrColCap(34) = "paymentTerms" : StrColWidth(34) = 0
        StrColName(35) = "CommAmt" : StrColCap(35) = "CommAmt" : StrColWidth(35) = 0
        StrColName(36) = "DiscId" : StrColCap(36) = "DiscId" : StrColWidth(36) = 0
        StrColName(37) = "BillDisc" : StrColCap(37) = "BillDisc" : StrColWidth(37) = 0
        StrColName(38) = "Address1" : StrColCap(38) = "Address1" : StrColWidth(38) = 0
        StrColName(39) = "Address2" : StrColCap(39) = "Address2" : StrColWidth(39) = 0
        StrColName(40) = "PoBox" : StrColCap(40) = "PoBox" : StrColWidth(40) = 0
        StrColName(41) = "City" : StrColCap(41) = "City" : StrColWidth(41) = 0
        StrColName(42) = "Country" : StrColCap(42) = "Country" : StrColWidth(42) = 0
        StrColName(43) = "Phone" : StrColCap(43) = "Phone" : StrColWidth(43) = 0
        StrColName(44) = "Email" : StrColCap(44) = "Email" : StrColWidth(44) = 0
        StrColName(45) = "WalkIN" : StrColCap(45) = "WalkIN" : StrColWidth(45) = 0
        StrColName(46) = "SBHDepart" : StrColCap(46) = "SBHDepart" : StrColWidth(46) = 0
        StrColName(47) = "RoundOffId" : StrColCap(47) = "RoundOffId" : StrColWidth(47) = 0
        StrColName(48) = "RoundOff" : StrColCap(48) = "RoundOff" : StrColWidth(48) = 0
        StrColName(49) = "RoundOffAmt" : StrColCap(49) = "RoundOffAmt" : StrColWidth(49) = 0
        StrColName(50) = "Paydetails" : StrColCap(50) = "Paydetails" : StrColWidth(50) = 0
        StrColName(51) = "PayMode" : StrColCap(51) = "PayMode" : StrColWidth(51) = 0
        StrColName(52) = "SCPerson" : StrColCap(52) = "SCPerson" : StrColWidth(52) = 0
        StrColName(53) = "SCContactNo" : StrColCap(53) = "SCContactNo" : StrColWidth(53) = 0
        StrColName(54) = "OrderedBy" : StrColCap(54) = "OrderedBy" : StrColWidth(54) = 0
        StrColName(55) = "DispatchedBy" : StrColCap(55) = "DispatchedBy" : StrColWidth(55) = 0
        StrColName(56) = "APPROVED" : StrColCap(56) = "APPROVED" : StrColWidth(56) = 0
        StrColName(57) = "ApprovedDate" : StrColCap(57) = "ApprovedDate" : StrColWidth(57) = 0
        StrColName(58) = "ApprovedBy" : StrColCap(58) = "ApprovedBy" : StrColWidth(58) = 0
        StrColName(59) = "ApprovedUser" : StrColCap(59) = "ApprovedUser" : StrColWidth(59) = 0
        StrColName(60) = "S_NatureofTrans" : StrColCap(60) = "S_NatureofTrans" : StrColWidth(60) = 0
        StrColName(61) = "S_Trans_Per" : StrColCap(61) = "S_Trans_Per" : StrColWidth(61) = 0
        StrColName(62) = "AccLedgerId" : StrColCap(62) = "AccLedgerId" : StrColWidth(62) = 0
        StrColName(63) = "SalesAccLedger" : StrColCap(63) = "SalesAccLedger" : StrColWidth(63) = 0
        StrColName(64) = "RegisterType" : StrColCap(64) = "RegisterType" : StrColWidth(64) = 0
        StrColName(65) = "statecode" : StrColCap(65) = "statecode" : StrColWidth(65) = 0
        StrColName(66) = "IGSTApplicable" : StrColCap(66) = "IGSTApplicable" : StrColWidth(66) = 0

        ' The left joins to elmevex_Sales_Bill_Detail and tbl_CustomerLog_dtl can repeat a bill
        ' once per detail or log row. Distinct folds these back to one row per bill, because only
        ' header-level columns are selected. Customer, currency and branch are inner joins through
        ' the where clause, so a bill with no match in any of them is left out. The isnull
        ' defaults give Trim and Val an empty string or 0 instead of DBNull.
        HelpQry = " select distinct sbh.Sales_Bill_Id,Sales_Bill_No,SBH.Prefix,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date," _
            & "SBH.Customer_Id,CM.Customer_Name,SBH.Branch_Id,SBH.Department,Order_Reference_No," _
            & " Convert(varchar(10),Order_Reference_Date,103) as Order_Reference_Date,convert(numeric(18,2),Total_Amount) as Total_Amount,SBH.Discount_Amount,SBH.VAT_Amount,CST_Amount," _
            & "convert(numeric(18,2),SBH.Net_Amount)as Net_Amount,Update_Received_Amount,SBH.Update_Credit_Note_Amount," _
            & "Remarks,SBH.Type,SBH.Consignee_Id, isnull(CO.Consignee_Name,'')as Consignee_Name ,isnull(CO.Consignee_Code,'')as Consignee_Code," _
            & "SBH.CurrencyId,Currency,SBH.CBranch_Id,BRL.Branch_Name,Commission,SBH.EXCHANGE_RATE," _
            & " isnull(UM.User_Name,'') as User_Name,SBH.SalesManId,isnull(SBH.Warehouse_Id,0) as Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name,SBH.Bank_Id,isnull(BR.Customer_Name,'') as Bank_Name," _
            & "isnull(paymentTerms,'') as paymentTerms,isnull(CommAmt,0) as CommAmt,isnull(SBH.DiscId,0) as DiscId,isnull(SBH.BillDisc,0) as BillDisc," _
            & "isnull(SBH.Address1,'') as Address1,isnull(SBH.Address2,'') as Address2," _
            & "isnull(SBH.PoBox,'') as PoBox,isnull(SBH.City,'') as City,isnull(SBH.Country,'') as Country,isnull(SBH.Phone,'') as Phone," _
            & "isnull(SBH.Email,'') as Email,isnull(SBH.WalkIN,'') as WalkIN," _
            & "isnull(SBH.SBHDepart,'') as SBHDepart ,isnull(RoundOffId,0) as RoundOffId ," _
            & "RoundOff,isnull(RoundOffAmt,0) as RoundOffAmt,Paydetails," _
            & "PayMode,isnull(SBH.SCPerson,'') as SCPerson, isnull(SBH.SCContactNo,'') as SCContactNo," _
            & "isnull(SBH.OrderedBy,'') as OrderedBy,isnull(SBH.DispatchedBy,'') as DispatchedBy,APPROVED,ApprovedDate,ApprovedBy," _
            & "isnull(UMMM.User_Name,'') as ApprovedUser ,isnull(S_NatureofTrans,'') as S_NatureofTrans ,isnull(S_Trans_Per,0) as S_Trans_Per,isnull(AccLedgerId,0) as AccLedgerId," _
            & " isnull(sl.Customer_Name,'')  as SalesAccLedger,isnull(cm.RegisterType,'') as RegisterType,isnull(cm.statecode,'') as  statecode,cm.IGSTApplicable  " _
            & "  From elmevex_sales_Bill_Header as SBH " _
            & "  left outer join elmevex_Sales_Bill_Detail as sbd on (sbh.Sales_Bill_Id=sbd.Sales_Bill_Id) " _
            & " left outer join TblConsigneeMaster as CO on CO.Consignee_Id=SBH.Consignee_Id " _
            & " left outer join ELMEVEX_USER_MST UM on SBH.SalesManId=UM.User_Id " _
            & " left outer join ELMEVEX_USER_MST as UMMM on UMMM.User_Id= SBH.ApprovedBy" _
            & " left outer join ELMEVEX_Customer_Mst BR on SBH.Bank_Id=BR.Customer_Id" _
            & " left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = SBH.Customer_Id" _
            & " left outer join ELMEVEX_USER_MST as UMM on CL.userID = UMM.User_Id" _
            & " left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on SBH.Warehouse_Id=WR.Warehouse_Id" _
            & " left outer join ELMEVEX_Customer_Mst as CMM on SBH.DiscId = CMM.Customer_Id" _
            & " left outer join ELMEVEX_Customer_Mst as sl on SBH.AccLedgerId = sl.Customer_Id," _
            & " ELMEVEX_Customer_Mst as CM,CurrencyMaster as CU,ELMEVEX_COMPANY_BRANCH as BRL " _
            & " where SBH.Customer_Id=CM.Customer_Id and" _
            & " SBH.CurrencyId=CU.CurrencyId and" _
            & " SBH.CBranch_Id=BRL.Branch_Id "

        ' StrCond is spliced in unchanged right after the last join condition and before Order by.
        ' It must therefore be empty or a complete predicate that starts with And, for example "
        ' and SBH.Customer_Id=5". A condition without the leading And would run straight into the
        ' previous predicate.
        HelpQry = HelpQry & StrCond

        ' Sorting uses sbh.Sales_Bill_Id, which is in the select list, as a distinct query
        ' requires. Sorting by the converted date would order the day/month/year text rather than
        ' the dates. Desc lists the highest bill id first.
        If Orderby_Decending = True Then
            HelpQry = HelpQry & " Order by SBH.Sales_Bill_Id Desc"
        Else
            HelpQry = HelpQry & " Order by SBH.Sales_Bill_Id Asc"
        End If

        ' Returninfo is created before the dialog opens, so it can be returned even when nothing
        ' is chosen. In that case its fields keep their defaults and Ret is never set to True.
        Dim Returninfo As New ELMEVEX_SalesBillType
        Dim F As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. When it returns False, the
        ' code falls straight through to reading HelpDT.
        If F.PopulateControls(1, " Sales Bill Help", 1, Trim(StrDefText), True) Then
            F.ShowDialog()
        End If
        ' The form is disposed whether or not it was shown. HelpDT is read only after this point,
        ' so the copy step uses no member of the form itself.
        F.Dispose()
        ' Any conversion failure while copying fields is shown in a message box. The partly filled
        ' Returninfo is still returned, with Ret set back to False.
        Try
            ' An empty HelpDT skips the whole copy, which is how a cancelled or empty lookup
            ' returns a result with Ret still unset.
            If HelpDT.Rows.Count <> 0 Then
                With Returninfo
                    .Ret = True
                    ' Only row 0 is copied. Val turns each value into a Double and yields 0 for
                    ' text with no leading digits, for example Val("12") is 12 while Val("") is 0.
                    .Sales_Bill_Id = Val(HelpDT.Rows(0).Item("Sales_Bill_Id"))
                    .Sales_Bill_No = Val(HelpDT.Rows(0).Item("Sales_Bill_No"))
                    ' Item(3), Item(5) and Item(25) are read by position, unlike the named reads
                    ' around them. Position 25 holds the column aliased Branch_Name in the query,
                    ' while the array entry at 25 is called CBranch_Name.
                    .Sales_Bill_Date = Trim(HelpDT.Rows(0).Item(3))
                    .Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id"))
                    .Customer_Name = Trim(HelpDT.Rows(0).Item(5))
                    .Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                    .Department = Trim(HelpDT.Rows(0).Item("Department"))
                    .Order_Reference_No = Trim(HelpDT.Rows(0).Item("Order_Reference_No"))
                    ' ToString here, and on Remarks and Prefix, turns a DBNull into an empty
                    ' string. Columns read through Trim without ToString and without an isnull
                    ' default, such as Department, Type, Currency, RoundOff, PayMode, APPROVED and
                    ' ApprovedDate, must hold a value. A DBNull in any of them makes the
                    ' conversion throw and sends control to the Catch.
                    .Order_Reference_Date = Trim(HelpDT.Rows(0).Item("Order_Reference_Date").ToString)
                    .Total_Amount = Val(HelpDT.Rows(0).Item("Total_Amount"))
                    .Discount_Amount = Val(HelpDT.Rows(0).Item("Discount_Amount"))
                    .VAT_Amount = Val(HelpDT.Rows(0).Item("VAT_Amount"))
                    .CST_Amount = Val(HelpDT.Rows(0).Item("CST_Amount"))

                    ' The query has already rounded Net_Amount to two decimals through the cast to
                    ' numeric(18,2), so 1000.456 arrives as 1000.46. Total_Amount is rounded the
                    ' same way.
                    .Net_Amount = Val(HelpDT.Rows(0).Item("Net_Amount"))

                    .Amount_Paid = Val(HelpDT.Rows(0).Item("Update_Received_Amount"))
                    .Credit_Note_Amount = Val(HelpDT.Rows(0).Item("Update_Credit_Note_Amount"))
                    ' Balance is the net amount minus both received and credited amounts. For a
                    ' net of 1000, 600 received and 150 on a credit note, the balance is 1000 -
                    ' (600 + 150) = 250. A bill credited and paid beyond its net gives a negative
                    ' balance, which is kept as is.
                    .Balance_Amount = (Val(HelpDT.Rows(0).Item("Net_Amount"))) - (Val(HelpDT.Rows(0).Item("Update_Received_Amount")) + Val(HelpDT.Rows(0).Item("Update_Credit_Note_Amount")))
                    .Remarks = Trim(HelpDT.Rows(0).Item("Remarks").ToString)
                    .Type = Trim(HelpDT.Rows(0).Item("Type"))
                    .Consignee_Id = Val(HelpDT.Rows(0).Item("Consignee_Id"))
                    .Consignee_Name = Trim(HelpDT.Rows(0).Item("Consignee_Name"))
                    ' Consignee_Code is read through Val, so the empty-string default from isnull
                    ' becomes 0. A code that starts with letters, such as "C12", also becomes 0.
                    .Consignee_Code = Val(HelpDT.Rows(0).Item("Consignee_Code"))
                    .Prefix = Trim(HelpDT.Rows(0).Item("Prefix").ToString)
                    .CurrencyId = Val(HelpDT.Rows(0).Item("CurrencyId"))
                    .Currency = Trim(HelpDT.Rows(0).Item("Currency"))
                    .CBranch_Id = Trim(HelpDT.Rows(0).Item("CBranch_Id"))
                    .CBranch_Name = Trim(HelpDT.Rows(0).Item(25))
                    .Commission = Val(HelpDT.Rows(0).Item("Commission"))

                    .EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))

                    ' User_Name is the salesman, taken from the UM join on SalesManId.
                    ' ApprovedUser further down comes from the separate UMMM join on ApprovedBy.
                    .User_Name = Trim(HelpDT.Rows(0).Item("User_Name"))
                    .SalesManId = Val(HelpDT.Rows(0).Item("SalesManId"))
                    .WarehouseName = Trim(HelpDT.Rows(0).Item("Warehouse_Name"))
                    .WarehouseID = Val(HelpDT.Rows(0).Item("Warehouse_Id"))
                    ' Bank_Name is looked up in the customer master through the BR join on
                    ' Bank_Id, so a bank here is a row of ELMEVEX_Customer_Mst. A bill with no
                    ' match gives an empty name while BankID keeps the header value.
                    .BankName = Trim(HelpDT.Rows(0).Item("Bank_Name"))
                    .BankID = Val(HelpDT.Rows(0).Item("Bank_Id"))
                    .paymentTerms = Trim(HelpDT.Rows(0).Item("paymentTerms"))
                    .CommAmt = Trim(HelpDT.Rows(0).Item("CommAmt"))
                    .DiscId = Val(HelpDT.Rows(0).Item("DiscId"))
                    .BillDisc = Val(HelpDT.Rows(0).Item("BillDisc"))
                    .Address1 = Trim(HelpDT.Rows(0).Item("Address1"))
                    .Address2 = Trim(HelpDT.Rows(0).Item("Address2"))
                    .PoBox = Trim(HelpDT.Rows(0).Item("PoBox"))
                    .City = Trim(HelpDT.Rows(0).Item("City"))
                    .Country = Trim(HelpDT.Rows(0).Item("Country"))
                    .Phone = Trim(HelpDT.Rows(0).Item("Phone"))
                    .Email = Trim(HelpDT.Rows(0).Item("Email"))
                    .WalkIN = Trim(HelpDT.Rows(0).Item("WalkIN"))
                    .Depart = Trim(HelpDT.Rows(0).Item("SBHDepart"))
                    .RoundOff = Trim(HelpDT.Rows(0).Item("RoundOff"))
                    .roundOffamt = Val(HelpDT.Rows(0).Item("RoundOffAmt"))
                    .RoundOffid = Val(HelpDT.Rows(0).Item("RoundOffId"))
                    .Paydetail = Trim(HelpDT.Rows(0).Item("Paydetails"))
                    .PayMode = Trim(HelpDT.Rows(0).Item("PayMode"))
                    .SCPerson = Trim(HelpDT.Rows(0).Item("SCPerson"))
                    .SCContactNo = Trim(HelpDT.Rows(0).Item("SCContactNo"))
                    .OrderedBy = Trim(HelpDT.Rows(0).Item("OrderedBy"))
                    .DispatchedBy = Trim(HelpDT.Rows(0).Item("DispatchedBy"))
                    .APPROVED = Trim(HelpDT.Rows(0).Item("APPROVED"))
                    .ApprovedDate = Trim(HelpDT.Rows(0).Item("ApprovedDate"))
                    .ApprovedBy = Val(HelpDT.Rows(0).Item("ApprovedBy"))
                    .Approveuser = Trim(HelpDT.Rows(0).Item("ApprovedUser"))
                    .S_NatureofTrans = Trim(HelpDT.Rows(0).Item("S_NatureofTrans"))
                    .S_Trans_Per = Val(HelpDT.Rows(0).Item("S_Trans_Per"))
                    .AccLedgerId = Val(HelpDT.Rows(0).Item("AccLedgerId"))
                    ' SalesAccLedger is also a customer master name, reached through the sl join
                    ' on AccLedgerId. It defaults to an empty string when no row matches.
                    .SalesAccLedger = Trim(HelpDT.Rows(0).Item("SalesAccLedger"))
                    ' RegisterType, statecode and IGSTApplicable come from the bill's customer row
                    ' CM, not from the sales bill header. IGSTApplicable is the only one of the
                    ' three selected without an isnull default.
                    .RegisterType = Trim(HelpDT.Rows(0).Item("RegisterType"))
                    .statecode = Trim(HelpDT.Rows(0).Item("statecode"))
                    .igstapplicable = Trim(HelpDT.Rows(0).Item("IGSTApplicable"))
                End With
            End If
        Catch ex As Exception
            ' Fields copied before the failing one keep their values, and only Ret is reset.
            ' Callers must check Ret rather than individual fields. The full exception text,
            ' including the stack trace, is shown in the message box.
            Returninfo.Ret = False
            MsgBox(ex.ToString)
        End Try
        ' Returninfo is returned on every path: after a copy, when no row was selected, and after
        ' a failed conversion.
        Return Returninfo
    End Function

End Class
End Namespace
