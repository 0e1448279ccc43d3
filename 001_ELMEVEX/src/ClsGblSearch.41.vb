' Builds lookup dialogs over accounting transactions and purchase orders, and turns the user's
' choice into a typed result. Each function first fills the class-wide column arrays StrColName,
' StrColCap and StrColWidth and the query text HelpQry. It then opens a help form, disposes it,
' and reads HelpDT to fill its return value. Both functions follow that order: set up the shared
' state, call PopulateControls, and only then read HelpDT. The bill function copies every row of
' HelpDT into parallel arrays, while the purchase order function copies only the first row.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Multi-row bill allocation lookup over View_AccountingTransaction. StrCond is appended
    ''' directly after "where 1=1", so it must be empty or begin with " and". Orderby_Decending
    ''' picks the date sort direction and defaults to newest first.
    ''' </summary>
    Public Function ELMEVEX_Bill_allocationHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_BillAllocationTypeMulti

        ' ReDim without Preserve discards whatever the previous lookup left in these shared
        ' arrays. Each array gets 21 slots (0 to 20), and the code below fills only 0 to 17.
        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)


        ' Index i of StrColName, StrColCap and StrColWidth describes the same column, and the
        ' names match the columns selected in HelpQry. Adding a column therefore means touching
        ' all three arrays and the query at the same index.
        StrColName(0) = "VoucherId"
        StrColName(1) = "VoucherDtlId"
        StrColName(2) = "VoucherNo"
        StrColName(3) = "VoucherDate"
        StrColName(4) = "RefBillNo"
        StrColName(5) = "Ledgername"
        StrColName(6) = "LedgerId"
        StrColName(7) = "VoucherTypeId"
        StrColName(8) = "VoucherType"
        StrColName(9) = "CompanyId"
        StrColName(10) = "ComBranchId"
        StrColName(11) = "BalanceAmount"
        StrColName(12) = "CreditAmt"
        StrColName(13) = "DebitAmt"
        StrColName(14) = "Type"
        StrColName(15) = "Fiscal_Year"
        StrColName(16) = "Total_Amount"
        StrColName(17) = "RecievedAmount"

        StrColCap(0) = "VoucherId"
        StrColCap(1) = "VoucherDtlId"
        StrColCap(2) = "VoucherNo"
        StrColCap(3) = "VoucherDate"
        StrColCap(4) = "RefBillNo"
        StrColCap(5) = "Ledgername"
        StrColCap(6) = "LedgerId"
        StrColCap(7) = "VoucherTypeId"
        StrColCap(8) = "VoucherType"
        StrColCap(9) = "CompanyId"
        StrColCap(10) = "ComBranchId"
        StrColCap(11) = "BalanceAmount"
        StrColCap(12) = "CreditAmt"
        StrColCap(13) = "DebitAmt"
        StrColCap(14) = "Type"
        StrColCap(15) = "Fiscal_Year"
        StrColCap(16) = "Total_Amount"
        StrColCap(17) = "RecievedAmount"

        ' Width entries pair with StrColName by index. The id columns and the raw credit and debit
        ' columns get 0, while VoucherNo, Ledgername, VoucherType and the amount columns get
        ' nonzero widths.
        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 200
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 50
        StrColWidth(15) = 0
        StrColWidth(16) = 100
        StrColWidth(17) = 100



        ' VoucherDate is returned as text in style 103 (dd/mm/yyyy). The "where 1=1" lets StrCond
        ' add any number of " and ..." clauses, or none, without special handling for the first
        ' one.
        HelpQry = " select VoucherId,VoucherDtlId,VoucherNo,convert(varchar(15),VoucherDate,103) as VoucherDate,RefBillNo,Ledgername,LedgerId,VoucherTypeId,VoucherType,CompanyId,ComBranchId, " & _
                  " BalanceAmount,CreditAmt,DebitAmt,Type,Fiscal_Year,Total_Amount,RecievedAmount  " & _
                  " from View_AccountingTransaction  where 1=1 "

        HelpQry = HelpQry & StrCond
        ' Sorting converts the underlying date column with style 112 (yyyymmdd) rather than using
        ' the 103 text, because dd/mm/yyyy strings compare by day first and would not sort in date
        ' order.
        HelpQry = HelpQry & " Order by convert(varchar(15),VoucherDate,112)" & If(Orderby_Decending, " Desc", " Asc")

        Dim FRM As New frmHelpmulti
        ' The dialog is shown only when PopulateControls returns True. The form is disposed either
        ' way before HelpDT is read.
        If FRM.PopulateControls(3, " Allocated Bill Help", 1, Trim(StrDefText)) = True Then FRM.ShowDialog()
        FRM.Dispose()
        Try
            ' When HelpDT is empty the copy is skipped, and this function never sets Ret.
            If HelpDT.Rows.Count <> 0 Then
                Dim SNo As Integer
                ' SNo is the last index, not the count. With 3 rows SNo is 2, and each ReDim below
                ' gives arrays of 3 elements (indices 0 to 2), so array slots line up one to one
                ' with rows.
                SNo = HelpDT.Rows.Count - 1
                Dim i As Integer
                ReDim ELMEVEX_Bill_allocationHelpMulti.VoucherNo(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.VoucherId(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.VoucherDtlId(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.VoucherDate(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.VoucherTypeId(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.VoucherType(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.CompanyId(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.ComBranchId(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.Ledgername(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.LedgerId(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.CreditAmt(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.DebitAmt(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.RefBillNo(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.Fiscal_Year(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.TotalAmount(SNo)
                ReDim ELMEVEX_Bill_allocationHelpMulti.RecievedAmount(SNo)
                For i = 0 To SNo
                    ' Text fields use Trim(value & ""), where concatenating with "" turns a DBNull
                    ' field into an empty string. Numeric fields go through Val, which reads the
                    ' leading number of the value.
                    ELMEVEX_Bill_allocationHelpMulti.VoucherNo(i) = Trim(HelpDT.Rows(i)!VoucherNo & "")
                    ELMEVEX_Bill_allocationHelpMulti.VoucherId(i) = Val(HelpDT.Rows(i)!VoucherId)
                    ELMEVEX_Bill_allocationHelpMulti.VoucherDtlId(i) = Val(HelpDT.Rows(i)!VoucherDtlId)
                    ELMEVEX_Bill_allocationHelpMulti.VoucherDate(i) = Trim(HelpDT.Rows(i)!VoucherDate & "")
                    ELMEVEX_Bill_allocationHelpMulti.VoucherTypeId(i) = Val(HelpDT.Rows(i)!VoucherTypeId)
                    ELMEVEX_Bill_allocationHelpMulti.VoucherType(i) = Trim(HelpDT.Rows(i)!VoucherType & "")
                    ELMEVEX_Bill_allocationHelpMulti.CompanyId(i) = Val(HelpDT.Rows(i)!CompanyId)
                    ELMEVEX_Bill_allocationHelpMulti.ComBranchId(i) = Val(HelpDT.Rows(i)!ComBranchId)
                    ELMEVEX_Bill_allocationHelpMulti.Ledgername(i) = Trim(HelpDT.Rows(i)!Ledgername & "")
                    ELMEVEX_Bill_allocationHelpMulti.LedgerId(i) = Val(HelpDT.Rows(i)!LedgerId)
                    ELMEVEX_Bill_allocationHelpMulti.CreditAmt(i) = Val(HelpDT.Rows(i)!CreditAmt)
                    ELMEVEX_Bill_allocationHelpMulti.DebitAmt(i) = Val(HelpDT.Rows(i)!DebitAmt)
                    ELMEVEX_Bill_allocationHelpMulti.RefBillNo(i) = Trim(HelpDT.Rows(i)!RefBillNo & "")
                    ELMEVEX_Bill_allocationHelpMulti.Fiscal_Year(i) = Trim(HelpDT.Rows(i)!Fiscal_Year & "")
                    ' The query column Total_Amount feeds the member TotalAmount; the two names
                    ' differ.
                    ELMEVEX_Bill_allocationHelpMulti.TotalAmount(i) = Val(HelpDT.Rows(i)!Total_Amount)
                    ELMEVEX_Bill_allocationHelpMulti.RecievedAmount(i) = Val(HelpDT.Rows(i)!RecievedAmount)
                Next
                ' Ret is set only after every row has been copied. If any conversion throws,
                ' control jumps to the catch and Ret is not set here.
                ELMEVEX_Bill_allocationHelpMulti.Ret = True
            End If
        Catch EX As Exception
            ' The full exception text is shown to the user and not rethrown, so the caller gets
            ' back whatever was filled before the failure.
            MsgBox(EX.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Purchase order lookup that returns a single selected order. StrCond is appended after the
    ''' join conditions in WHERE, so it must be empty or begin with " and".
    ''' </summary>
    Public Function ELMEVEX_POHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POType
        ' 36 slots (0 to 35), all filled below, one for each column the query selects.
        ReDim StrColName(35)
        ReDim StrColCap(35)
        ReDim StrColWidth(35)

        ' Index 4 reads the Customer_Name column, but its caption says Supplier Name. That is
        ' because suppliers come from ELMEVEX_CUSTOMER_MST joined on SUPPLIER_ID.
        StrColName(0) = "PO_Id"
        StrColName(1) = "PO_No"
        StrColName(2) = "PO_Date"
        StrColName(3) = "Supplier_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Customer_Code"
        StrColName(6) = "Remarks"
        StrColName(7) = "Total_Amount"
        StrColName(8) = "Discount_Amount"
        StrColName(9) = "VAT_Amount"
        StrColName(10) = "CST_Amount"
        StrColName(11) = "Net_Amount"
        StrColName(12) = "CurrencyId"
        StrColName(13) = "Currency"
        StrColName(14) = "Branch_Id"
        StrColName(15) = "Branch_Name"
        StrColName(16) = "AmountinAED"
        StrColName(17) = "EXCHANGE_RATE"
        StrColName(18) = "Remarks2"
        StrColName(19) = "Remarks3"
        StrColName(20) = "PaymentTerms"
        StrColName(21) = "Reamrks4"
        StrColName(22) = "Delivery_date"
        StrColName(23) = "ExciseAmt"
        StrColName(24) = "PoType"
        StrColName(25) = "ShipTo"
        StrColName(26) = "ShipToName"
        StrColName(27) = "RoundOff"
        StrColName(28) = "RoundOffAmt"
        StrColName(29) = "ApprovedDate"
        StrColName(30) = "APPROVED"
        StrColName(31) = "ApprovedBy"
        StrColName(32) = "User_Name"
        StrColName(33) = "Round_off_status"
        StrColName(34) = "RegisterType"
        StrColName(35) = "Fiscal_Year"


        StrColCap(0) = "PO Id"
        StrColCap(1) = "PO No"
        StrColCap(2) = "PO Date"
        StrColCap(3) = "Supplier Id"
        StrColCap(4) = "Supplier Name"
        StrColCap(5) = "Supplier Code"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "Total Amount"
        StrColCap(8) = "Discount Amount"
        StrColCap(9) = "VAT Amount"
        StrColCap(10) = "CST Amount"
        StrColCap(11) = "Net Amount"
        StrColCap(12) = "CurrencyId"
        StrColCap(13) = "Currency"
        StrColCap(14) = "Branch_Id"
        StrColCap(15) = "Branch_Name"
        StrColCap(16) = "AmountinAED"
        StrColCap(17) = "EXCHANGE_RATE"
        StrColCap(18) = "Remarks2"
        StrColCap(19) = "Remarks3"
        StrColCap(20) = "PaymentTerms"
        StrColCap(21) = "Reamrks4"
        StrColCap(22) = "Delivery date"
        StrColCap(23) = "ExciseAmt"
        StrColCap(24) = "PoType"
        StrColCap(25) = "ShipTo"
        StrColCap(26) = "ShipToName"
        StrColCap(27) = "RoundOff"
        StrColCap(28) = "RoundOffAmt"
        StrColCap(29) = "ApprovedDate"
        StrColCap(30) = "APPROVED"
        StrColCap(31) = "ApprovedBy"
        StrColCap(32) = "User_Name"
        StrColCap(33) = "Round_off_status"
        StrColCap(34) = "RegisterType"
        StrColCap(35) = "Fiscal_Year"

        ' Only PO No, PO Date, supplier name, total, discount, net amount, currency and exchange
        ' rate get a nonzero width.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 0
        StrColWidth(13) = 80
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 80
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


        ' PH is listed last in the comma-separated FROM list because the LEFT OUTER JOINs bind to
        ' the table just before them, and their ON clauses refer to PH. The inner match conditions
        ' in WHERE drop any order whose supplier, currency or company branch has no matching row.
        ' The isnull calls turn a missing warehouse, approving user or fiscal year into ''.
        HelpQry = "SELECT PO_ID,PO_NO,Convert(varchar(10),PO_DATE,103) as PO_DATE,PH.SUPPLIER_ID,Customer_Name,Customer_Code,REMARKS,TOTAL_AMOUNT, " & _
                    "DISCOUNT_AMOUNT,VAT_AMOUNT,CST_AMOUNT,NET_AMOUNT,PH.CurrencyId,Currency,BRL.Branch_Id,BRL.Branch_Name,AmountinAED,EXCHANGE_RATE,Remarks2,Remarks3,PaymentTerms,Reamrks4,Convert(varchar(10),Delivery_date,103) as Delivery_date,ExciseAmt,PoType,ShipTo ," & _
                    "isnull(cw.Warehouse_Name,'') as ShipToName,RoundOff,RoundOffAmt,convert(varchar(10),PH.ApprovedDate,103) as ApprovedDate,PH.APPROVED,PH.ApprovedBy,isnull(UM.User_Name,'') as User_Name,Round_off_status,RegisterType,isnull(PH.Fiscal_Year,'') as Fiscal_Year  " & _
                    " FROM ELMEVEX_CUSTOMER_MST AS SM,CurrencyMaster as CU,ELMEVEX_COMPANY_BRANCH as BRL ,ELMEVEX_PO_HEADER AS PH " & _
                    "left outer join ELMEVEX_COMPANY_WAREHOUSE as cw on ph.shipto=cw.Warehouse_Id " & _
                    " left outer join ELMEVEX_USER_MST as UM on PH.ApprovedBy=UM.User_Id " & _
                    "  WHERE PH.SUPPLIER_ID = SM.Customer_Id and PH.CurrencyId=CU.CurrencyId and PH.Company_Id=BRL.Company_Id and PH.Branch_Id=BRL.Branch_Id"
        HelpQry = HelpQry & StrCond
        ' Highest PO_ID first.
        HelpQry = HelpQry & " Order by PO_ID Desc"
        Dim FRM As New frmHelp
        ' The dialog is shown only when PopulateControls returns True, and the form is disposed
        ' before HelpDT is read.
        If FRM.PopulateControls(1, " Purchase Order Help", 1, Trim(StrDefText), True) = True Then FRM.ShowDialog()
        FRM.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Only row 0 is read, so if HelpDT holds several rows the result carries just the
                ' first.
                ELMEVEX_POHelp.PO_Id = Val(HelpDT.Rows(0)!PO_ID)
                ' Val keeps only the leading numeric part, so PO_No here and Supplier_Code below
                ' come back as numbers. For example, "1234" gives 1234, but text starting with a
                ' letter gives 0.
                ELMEVEX_POHelp.PO_No = Val(HelpDT.Rows(0)!PO_NO)
                ELMEVEX_POHelp.PO_Date = Trim(HelpDT.Rows(0)!PO_DATE & "")
                ELMEVEX_POHelp.Supplier_Id = Val(HelpDT.Rows(0)!SUPPLIER_ID)
                ELMEVEX_POHelp.Supplier_Name = Trim(HelpDT.Rows(0)!Customer_Name & "")
                ELMEVEX_POHelp.Supplier_Code = Val(HelpDT.Rows(0)!Customer_Code)
                ELMEVEX_POHelp.Remarks = Trim(HelpDT.Rows(0)!REMARKS & "")
                ELMEVEX_POHelp.Total_Amount = Val(HelpDT.Rows(0)!TOTAL_AMOUNT)
                ELMEVEX_POHelp.Discount_Amount = Val(HelpDT.Rows(0)!DISCOUNT_AMOUNT)
                ELMEVEX_POHelp.VAT_Amount = Val(HelpDT.Rows(0)!VAT_AMOUNT)
                ELMEVEX_POHelp.CST_Amount = Val(HelpDT.Rows(0)!CST_AMOUNT)
                ELMEVEX_POHelp.Net_Amount = Val(HelpDT.Rows(0)!NET_AMOUNT)
                ELMEVEX_POHelp.CurrencyId = Val(HelpDT.Rows(0)!CurrencyId)
                ELMEVEX_POHelp.Currency = Trim(HelpDT.Rows(0)!Currency & "")
                ELMEVEX_POHelp.Branch_Id = Val(HelpDT.Rows(0)!Branch_Id)
                ELMEVEX_POHelp.Branch_Name = Trim(HelpDT.Rows(0)!Branch_Name & "")
                ELMEVEX_POHelp.AmountinAED = Val(HelpDT.Rows(0)!AmountinAED)
                ELMEVEX_POHelp.EXCHANGE_RATE = Val(HelpDT.Rows(0)!EXCHANGE_RATE)
                ELMEVEX_POHelp.PaymentTerms = Trim(HelpDT.Rows(0)!PaymentTerms & "")
                ELMEVEX_POHelp.Remarks2 = Trim(HelpDT.Rows(0)!REMARKS2 & "")
                ELMEVEX_POHelp.Remarks3 = Trim(HelpDT.Rows(0)!REMARKS3 & "")
                ELMEVEX_POHelp.Reamrks4 = Trim(HelpDT.Rows(0)!Reamrks4 & "")
                ' Delivery_date already arrives as dd/mm/yyyy text from the query.
                ELMEVEX_POHelp.DeliveryDate = Trim(HelpDT.Rows(0)!Delivery_date & "")
                ELMEVEX_POHelp.ExciseAmt = Val(HelpDT.Rows(0)!ExciseAmt)
                ELMEVEX_POHelp.PoType = Trim(HelpDT.Rows(0)!PoType & "")
                ELMEVEX_POHelp.ShipTo = Trim(HelpDT.Rows(0)!ShipTo & "")
                ELMEVEX_POHelp.ShiptoName = Trim(HelpDT.Rows(0)!ShipToName & "")
                ELMEVEX_POHelp.Roundoff = Trim(HelpDT.Rows(0)!RoundOff & "")
                ELMEVEX_POHelp.RoundOffAmt = Val(HelpDT.Rows(0)!RoundOffAmt)
                ELMEVEX_POHelp.Approvedate = Trim(HelpDT.Rows(0)!ApprovedDate & "")
                ELMEVEX_POHelp.Approve = Trim(HelpDT.Rows(0)!APPROVED & "")
                ELMEVEX_POHelp.ApprovedBy = Val(HelpDT.Rows(0)!ApprovedBy)
                ELMEVEX_POHelp.Approveuser = Trim(HelpDT.Rows(0)!User_Name & "")
                ELMEVEX_POHelp.Roundoffstatus = Trim(HelpDT.Rows(0)!Round_off_status & "")
                ELMEVEX_POHelp.RegisterType = Trim(HelpDT.Rows(0)!RegisterType & "")
                ELMEVEX_POHelp.Fiscal_Year = Trim(HelpDT.Rows(0)!Fiscal_Year & "")
                ' Ret becomes True only when row 0 was copied without an exception.
                ELMEVEX_POHelp.Ret = True
            End If
        Catch EX As Exception
            ' As in the bill lookup, the exception is displayed and swallowed, and Ret stays as
            ' this function left it.
            MsgBox(EX.ToString)
        End Try
    End Function
End Class
End Namespace
