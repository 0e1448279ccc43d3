' Builds a sales-bill lookup. It sets the column names, captions and widths for a selection grid
' and assembles a SQL query over the sales bill header and its related masters. It then opens a
' frmHelp dialog and copies the first row found in HelpDT afterwards into an
' ELMEVEX_SalesBillType. StrColName, StrColCap, StrColWidth, HelpQry and HelpDT are not declared
' in the method, so they are state shared across the class. The arrays and HelpQry are set before
' the dialog opens, and HelpDT is read only after it has been disposed. Ret on the returned value
' tells whether the copy ran to the end.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog, StrCond is appended to the WHERE clause, and
    ''' Orderby_Decending picks the sort direction on Sales_Bill_Id. With all defaults the
    ''' base-filtered list is built with the highest bill id first.
    ''' </summary>
    Public Function ELMEVEX_SalesBillHelp_JV(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_SalesBillType
        ' ReDim without Preserve discards whatever an earlier lookup left in these shared arrays.
        ' An upper bound of 67 gives 68 slots; indexes 0 to 66 are filled below, one per column of
        ' the select list, so slot 67 keeps its default.
        ReDim StrColName(67)
        ReDim StrColCap(67)
        ReDim StrColWidth(67)

        ' Each index here names the column at the same position in HelpQry. Index 3 holds the
        ' whole Convert expression with its alias rather than a bare column name.
        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Prefix"
        StrColName(3) = "Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date"
        StrColName(4) = "Customer_Id"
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
        StrColName(28) = "User_Name"
        StrColName(29) = "SalesManId"
        StrColName(30) = "Warehouse_Id"
        StrColName(31) = "Warehouse_Name"
        StrColName(32) = "Bank_Id"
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
        ' This entry and index 25 both come back from the query under the name Branch_Name. Index
        ' 25 is the company branch from BRL, and this one is the bill's branch from the branch
        ' master.
        StrColName(66) = "Branch_Name"

        ' Captions follow the same indexes as the names. From index 19 on most simply repeat the
        ' column name, while index 66 is labelled Cus_Branch.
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


        ' Only five columns get a nonzero width: Bill No and Bill Date at 80, Customer Name at
        ' 150, and Total and Net Amount at 100 each, 510 in all. Every other width is 0, yet those
        ' columns are still selected and copied into the result below.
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

        ' The select list order must match StrColName, because some fields are read back by
        ' position (3, 5, 25 and 66). CM, CU and BRL are joined through the WHERE clause, so they act
        ' as inner joins: a bill with no matching customer, currency or company-branch row is not
        ' listed. The other tables are left joins, and most of their columns are wrapped in isnull
        ' so the reads below get '' or 0 instead of DBNull. Total and Net are cast to
        ' numeric(18,2), and both dates come back as dd/mm/yyyy text.
        HelpQry = " select distinct Sales_Bill_Id,Sales_Bill_No,SBH.Prefix,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date," _
         + "SBH.Customer_Id,CM.Customer_Name,SBH.Branch_Id,SBH.Department,Order_Reference_No, Convert(varchar(10),Order_Reference_Date,103) as " _
         + "Order_Reference_Date,convert(numeric(18,2),Total_Amount) as Total_Amount,SBH.Discount_Amount,SBH.VAT_Amount,CST_Amount,convert(numeric(18,2),SBH.Net_Amount)as Net_Amount,Update_Received_Amount,SBH.Update_Credit_Note_Amount" _
         + ",Remarks,SBH.Type,SBH.Consignee_Id, isnull(CO.Consignee_Name,'')as Consignee_Name ,isnull(CO.Consignee_Code,'')as Consignee_Code,SBH.CurrencyId,Currency,SBH.CBranch_Id,BRL.Branch_Name,Commission,SBH.EXCHANGE_RATE," _
         + " isnull(UM.User_Name,'') as User_Name,SBH.SalesManId,isnull(SBH.Warehouse_Id,0) as Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name,SBH.Bank_Id,isnull(BR.Customer_Name,'') as Bank_Name,isnull(paymentTerms,'') as paymentTerms,isnull(CommAmt,0) as CommAmt,isnull(SBH.DiscId,0) as DiscId,isnull(SBH.BillDisc,0) as BillDisc,isnull(SBH.Address1,'') as Address1,isnull(SBH.Address2,'') as Address2,isnull(SBH.PoBox,'') as PoBox,isnull(SBH.City,'') as City,isnull(SBH.Country,'') as Country,isnull(SBH.Phone,'') as Phone,isnull(SBH.Email,'') as Email,isnull(SBH.WalkIN,'') as WalkIN,isnull(SBH.SBHDepart,'') as SBHDepart " _
         + ",isnull(RoundOffId,0) as RoundOffId ,RoundOff,isnull(RoundOffAmt,0) as RoundOffAmt,Paydetails,PayMode,isnull(SBH.SCPerson,'') as SCPerson, isnull(SBH.SCContactNo,'') as SCContactNo,isnull(SBH.OrderedBy,'') as OrderedBy,isnull(SBH.DispatchedBy,'') as DispatchedBy,APPROVED" _
         + ",ApprovedDate,ApprovedBy,isnull(UMMM.User_Name,'') as ApprovedUser ,isnull(S_NatureofTrans,'') as S_NatureofTrans ,isnull(S_Trans_Per,0) as S_Trans_Per,isnull(AccLedgerId,0) as AccLedgerId, isnull(sl.Customer_Name,'')  as SalesAccLedger,Cancellation,CM.RegisterType,isnull(bm.Branch_Name,'') as Branch_Name  " _
         + " From elmevex_sales_Bill_Header as SBH" _
         + " left outer join TblConsigneeMaster as CO on CO.Consignee_Id=SBH.Consignee_Id " _
         + " left outer join ELMEVEX_USER_MST UM on SBH.SalesManId=UM.User_Id " _
         + " left outer join ELMEVEX_USER_MST as UMMM on UMMM.User_Id= SBH.ApprovedBy" _
         + " left outer join ELMEVEX_Customer_Mst BR on SBH.Bank_Id=BR.Customer_Id" _
         + " left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = SBH.Customer_Id" _
         + " left outer join ELMEVEX_USER_MST as UMM on CL.userID = UMM.User_Id" _
         + " left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on SBH.Warehouse_Id=WR.Warehouse_Id" _
         + " left outer join ELMEVEX_Customer_Mst as CMM on SBH.DiscId = CMM.Customer_Id  " _
         + "  left outer join elmevex_branch_mst as Bm on SBH.Branch_Id=bm.Branch_Id" _
         + " left outer join ELMEVEX_Customer_Mst as sl on SBH.AccLedgerId = sl.Customer_Id, ELMEVEX_Customer_Mst as CM,CurrencyMaster as CU,ELMEVEX_COMPANY_BRANCH as BRL " _
         + " where SBH.Customer_Id=CM.Customer_Id and SBH.CurrencyId=CU.CurrencyId and SBH.CBranch_Id=BRL.Branch_Id "

        ' StrCond is added straight after the last join condition with no connector, so a
        ' non-empty condition must bring its own leading "and", for example " and
        ' SBH.Customer_Id=12". An empty string keeps only the base filter. None of the CL or UMM
        ' columns are selected, so DISTINCT folds together the identical rows those joins can
        ' produce for one bill.
        HelpQry = HelpQry & StrCond

        ' Sorting is on the header id, not on bill number or date. True lists the highest id first
        ' and False the lowest.
        If Orderby_Decending = True Then
            HelpQry = HelpQry & " Order by SBH.Sales_Bill_Id desc"
        Else
            HelpQry = HelpQry & " Order by SBH.Sales_Bill_Id asc"
        End If

        ' A new form is created for each lookup, and the result is taken from HelpDT rather than
        ' from the form.
        Dim frmObj As New frmHelp
        Dim Ret As Boolean
        ' PopulateControls receives neither HelpQry nor the column arrays as arguments. When it
        ' returns False the dialog is never shown, but HelpDT is still read below.
        Ret = frmObj.PopulateControls(5, " Sales Bill Help", 1, Trim(StrDefText), True)
        If Ret = True Then
            frmObj.ShowDialog()
        End If
        ' Dispose runs whether or not the dialog was shown, and always before HelpDT is examined.
        frmObj.Dispose()
        Try
            ' HelpDT.Rows is read inside the Try, so a HelpDT that is Nothing ends in the Catch.
            ' With zero rows nothing is assigned to the result. When several rows are present,
            ' only row 0 is copied.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before any field. If a later read throws, Ret is set back to False,
                ' with only the fields before the failing line filled.
                ELMEVEX_SalesBillHelp_JV.Ret = True
                ELMEVEX_SalesBillHelp_JV.Sales_Bill_Id = Val(HelpDT.Rows(0)("Sales_Bill_Id"))
                ' Val keeps only the leading number of its text, so a bill number of "105A" gives
                ' 105 and one with no leading digits gives 0.
                ELMEVEX_SalesBillHelp_JV.Sales_Bill_No = Val(HelpDT.Rows(0)("Sales_Bill_No"))
                ELMEVEX_SalesBillHelp_JV.Sales_Bill_Date = Trim(HelpDT.Rows(0).Item(3))
                ELMEVEX_SalesBillHelp_JV.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ELMEVEX_SalesBillHelp_JV.Customer_Name = Trim(HelpDT.Rows(0).Item(5))
                ELMEVEX_SalesBillHelp_JV.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                ' Trim converts its argument to String, and converting DBNull to String throws. A
                ' NULL in a column selected without isnull, such as Department, Remarks or Type,
                ' therefore stops the copy and sends control to the Catch.
                ELMEVEX_SalesBillHelp_JV.Department = Trim(HelpDT.Rows(0)("Department"))
                ELMEVEX_SalesBillHelp_JV.Order_Reference_No = Trim(HelpDT.Rows(0)("Order_Reference_No"))
                ELMEVEX_SalesBillHelp_JV.Order_Reference_Date = Trim(HelpDT.Rows(0)("Order_Reference_Date"))
                ELMEVEX_SalesBillHelp_JV.Total_Amount = Val(HelpDT.Rows(0)("Total_Amount"))
                ELMEVEX_SalesBillHelp_JV.Discount_Amount = Val(HelpDT.Rows(0)("Discount_Amount"))
                ELMEVEX_SalesBillHelp_JV.VAT_Amount = Val(HelpDT.Rows(0)("VAT_Amount"))
                ELMEVEX_SalesBillHelp_JV.CST_Amount = Val(HelpDT.Rows(0)("CST_Amount"))
                ELMEVEX_SalesBillHelp_JV.Net_Amount = Val(HelpDT.Rows(0)("Net_Amount"))
                ' Amount_Paid and Credit_Note_Amount take the header's running totals, under field
                ' names that differ from the column names.
                ELMEVEX_SalesBillHelp_JV.Amount_Paid = Val(HelpDT.Rows(0)("Update_Received_Amount"))
                ELMEVEX_SalesBillHelp_JV.Credit_Note_Amount = Val(HelpDT.Rows(0)("Update_Credit_Note_Amount"))
                ' Balance is computed here rather than selected: Net minus the sum of received and
                ' credit-note amounts. For Net 1000.00, received 600 and credit note 150, Balance
                ' is 1000 - (600 + 150) = 250. Only Net was rounded to two decimals by the query.
                ELMEVEX_SalesBillHelp_JV.Balance_Amount = Val(HelpDT.Rows(0)("Net_Amount")) - (Val(HelpDT.Rows(0)("Update_Received_Amount")) + Val(HelpDT.Rows(0)("Update_Credit_Note_Amount")))
                ELMEVEX_SalesBillHelp_JV.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                ELMEVEX_SalesBillHelp_JV.Type = Trim(HelpDT.Rows(0)("Type"))
                ELMEVEX_SalesBillHelp_JV.Consignee_Id = Val(HelpDT.Rows(0)("Consignee_Id"))
                ELMEVEX_SalesBillHelp_JV.Consignee_Name = Trim(HelpDT.Rows(0)("Consignee_Name"))
                ' The query defaults Consignee_Code to the text '', but here it goes through Val.
                ' A code without leading digits, or the empty default when no consignee matches,
                ' therefore becomes 0.
                ELMEVEX_SalesBillHelp_JV.Consignee_Code = Val(HelpDT.Rows(0)("Consignee_Code"))
                ELMEVEX_SalesBillHelp_JV.Prefix = Trim(HelpDT.Rows(0)("Prefix"))
                ELMEVEX_SalesBillHelp_JV.CurrencyId = Val(HelpDT.Rows(0)("CurrencyId"))
                ELMEVEX_SalesBillHelp_JV.Currency = Trim(HelpDT.Rows(0)("Currency"))
                ELMEVEX_SalesBillHelp_JV.CBranch_Id = Trim(HelpDT.Rows(0)("CBranch_Id"))
                ' Position 25 is BRL.Branch_Name, the company branch matched through the WHERE
                ' clause. It is taken by position because position 66 carries the same column
                ' name.
                ELMEVEX_SalesBillHelp_JV.CBranch_Name = Trim(HelpDT.Rows(0).Item(25))
                ELMEVEX_SalesBillHelp_JV.Commission = Val(HelpDT.Rows(0)("Commission"))
                ELMEVEX_SalesBillHelp_JV.EXCHANGE_RATE = Val(HelpDT.Rows(0)("EXCHANGE_RATE"))
                ELMEVEX_SalesBillHelp_JV.User_Name = Trim(HelpDT.Rows(0)("User_Name"))
                ELMEVEX_SalesBillHelp_JV.SalesManId = Val(HelpDT.Rows(0)("SalesManId"))
                ELMEVEX_SalesBillHelp_JV.WarehouseName = Trim(HelpDT.Rows(0)("Warehouse_Name"))
                ELMEVEX_SalesBillHelp_JV.WarehouseID = Val(HelpDT.Rows(0)("Warehouse_Id"))
                ' Bank_Name is the customer-master name matched on Bank_Id and defaults to '' when
                ' no row matches. Bank_Id itself is selected without a default.
                ELMEVEX_SalesBillHelp_JV.BankName = Trim(HelpDT.Rows(0)("Bank_Name"))
                ELMEVEX_SalesBillHelp_JV.BankID = Val(HelpDT.Rows(0)("Bank_Id"))
                ELMEVEX_SalesBillHelp_JV.paymentTerms = Trim(HelpDT.Rows(0)("paymentTerms"))
                ELMEVEX_SalesBillHelp_JV.CommAmt = Trim(HelpDT.Rows(0)("CommAmt"))
                ELMEVEX_SalesBillHelp_JV.DiscId = Val(HelpDT.Rows(0)("DiscId"))
                ELMEVEX_SalesBillHelp_JV.BillDisc = Val(HelpDT.Rows(0)("BillDisc"))
                ELMEVEX_SalesBillHelp_JV.Address1 = Trim(HelpDT.Rows(0)("Address1"))
                ELMEVEX_SalesBillHelp_JV.Address2 = Trim(HelpDT.Rows(0)("Address2"))
                ELMEVEX_SalesBillHelp_JV.PoBox = Trim(HelpDT.Rows(0)("PoBox"))
                ELMEVEX_SalesBillHelp_JV.City = Trim(HelpDT.Rows(0)("City"))
                ELMEVEX_SalesBillHelp_JV.Country = Trim(HelpDT.Rows(0)("Country"))
                ELMEVEX_SalesBillHelp_JV.Phone = Trim(HelpDT.Rows(0)("Phone"))
                ELMEVEX_SalesBillHelp_JV.Email = Trim(HelpDT.Rows(0)("Email"))
                ELMEVEX_SalesBillHelp_JV.WalkIN = Trim(HelpDT.Rows(0)("WalkIN"))
                ' The field Depart is filled from SBHDepart, a column separate from the Department
                ' value read above.
                ELMEVEX_SalesBillHelp_JV.Depart = Trim(HelpDT.Rows(0)("SBHDepart"))
                ' RoundOff is copied as text while its id and amount are parsed as numbers. Only
                ' RoundOffId and RoundOffAmt are given defaults in the query.
                ELMEVEX_SalesBillHelp_JV.RoundOff = Trim(HelpDT.Rows(0)("RoundOff"))
                ELMEVEX_SalesBillHelp_JV.roundOffamt = Val(HelpDT.Rows(0)("RoundOffAmt"))
                ELMEVEX_SalesBillHelp_JV.RoundOffid = Val(HelpDT.Rows(0)("RoundOffId"))
                ELMEVEX_SalesBillHelp_JV.Paydetail = Trim(HelpDT.Rows(0)("Paydetails"))
                ELMEVEX_SalesBillHelp_JV.PayMode = Trim(HelpDT.Rows(0)("PayMode"))
                ELMEVEX_SalesBillHelp_JV.SCPerson = Trim(HelpDT.Rows(0)("SCPerson"))
                ELMEVEX_SalesBillHelp_JV.SCContactNo = Trim(HelpDT.Rows(0)("SCContactNo"))
                ELMEVEX_SalesBillHelp_JV.OrderedBy = Trim(HelpDT.Rows(0)("OrderedBy"))
                ELMEVEX_SalesBillHelp_JV.DispatchedBy = Trim(HelpDT.Rows(0)("DispatchedBy"))
                ELMEVEX_SalesBillHelp_JV.APPROVED = Trim(HelpDT.Rows(0)("APPROVED"))
                ELMEVEX_SalesBillHelp_JV.ApprovedDate = Trim(HelpDT.Rows(0)("ApprovedDate"))
                ' ApprovedBy is the approving user's id. Approveuser is that user's name from the
                ' UMMM join, which is '' when the id matches no user.
                ELMEVEX_SalesBillHelp_JV.ApprovedBy = Val(HelpDT.Rows(0)("ApprovedBy"))
                ELMEVEX_SalesBillHelp_JV.Approveuser = Trim(HelpDT.Rows(0)("ApprovedUser"))
                ELMEVEX_SalesBillHelp_JV.S_NatureofTrans = Trim(HelpDT.Rows(0)("S_NatureofTrans"))
                ELMEVEX_SalesBillHelp_JV.S_Trans_Per = Val(HelpDT.Rows(0)("S_Trans_Per"))
                ELMEVEX_SalesBillHelp_JV.AccLedgerId = Val(HelpDT.Rows(0)("AccLedgerId"))
                ' SalesAccLedger is the customer-master name matched on AccLedgerId and is '' when
                ' none matches. AccLedgerId itself defaults to 0 in the query.
                ELMEVEX_SalesBillHelp_JV.SalesAccLedger = Trim(HelpDT.Rows(0)("SalesAccLedger"))
                ELMEVEX_SalesBillHelp_JV.Cancellation = Trim(HelpDT.Rows(0)("Cancellation"))
                ELMEVEX_SalesBillHelp_JV.RegisterType = Trim(HelpDT.Rows(0)("RegisterType"))
                ' Position 66 is isnull(bm.Branch_Name,''), the bill's own branch. It shares its
                ' column name with position 25, so it too is read by index.
                ELMEVEX_SalesBillHelp_JV.BranchName = Trim(HelpDT.Rows(0).Item(66))
            End If
        Catch ex As Exception
            ' Any exception in the copy is shown to the user in full, and the partly filled
            ' structure is still returned, with Ret False.
            ELMEVEX_SalesBillHelp_JV.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function


End Class

End Namespace
