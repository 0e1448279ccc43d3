' Two lookups let the user pick a bill payment from a help dialog and return it as an
' ELMEVEX_BillPaymentType. Each one first fills the class-level StrColName, StrColCap and
' StrColWidth arrays and the HelpQry text. It then opens a frmHelp dialog, disposes it, and copies
' the first row of the class-level HelpDT table into the result. The copy step reads HelpDT as it
' stands after the dialog closes. The report lookup uses a shorter column set, with the cheque
' number in first place.
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed before it is passed to the dialog. StrCond is raw SQL text. When
    ''' HelpDT has no rows, nothing is assigned to the result, Ret included.
    ''' </summary>
    Public Function ELMEVEX_BillPaymentHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_BillPaymentType
        ' ReDim with 25 makes indices 0 through 25. The lines below fill 0 through 24, one entry
        ' per column of the select list and in the same order. Index 25 stays Nothing.
        ReDim StrColName(25)
        ReDim StrColCap(25)
        ReDim StrColWidth(25)
        ' Each name matches the alias at the same position in HelpQry. Keep the two in step when
        ' adding or moving a column.
        StrColName(0) = "Bill_Payment_Id" : StrColName(1) = "Bill_Payment_No" : StrColName(2) = "Bill_Payment_Date" : StrColName(3) = "Supplier_Id" : StrColName(4) = "Customer_Code" : StrColName(5) = "Customer_Name" : StrColName(6) = "Mode_Of_Payment" : StrColName(7) = "Bill_Payment_Amount" : StrColName(8) = "Mode_Of_Payment_No" : StrColName(9) = "Mode_Of_Payment_Date" : StrColName(10) = "Bank_Name" : StrColName(11) = "Remarks" : StrColName(12) = "AgainstBill" : StrColName(13) = "Branch_Id" : StrColName(14) = "Branch_Name" : StrColName(15) = "BankId" : StrColName(16) = "PaymentReq_Id" : StrColName(17) = "PaymentReq_NO" : StrColName(18) = "PDC" : StrColName(19) = "PdcDate" : StrColName(20) = "PaymentReq_Date" : StrColName(21) = "Paymode" : StrColName(22) = "Updated_In_Tally" : StrColName(23) = "OnAccount" : StrColName(24) = "Fiscal_Year"
        ' Captions can differ from the column names. For example, Customer_Name is captioned
        ' "Ledger" and Mode_Of_Payment_No is captioned "Cheque No".
        StrColCap(0) = "Bill Payment Id" : StrColCap(1) = "Voucher No" : StrColCap(2) = "Voucher Date" : StrColCap(3) = "Supplier Id" : StrColCap(4) = "Supplier Code" : StrColCap(5) = "Ledger" : StrColCap(6) = "Mode Of Payment" : StrColCap(7) = "Bill Payment Amount" : StrColCap(8) = "Cheque No" : StrColCap(9) = "Payment Date" : StrColCap(10) = "Bank Name" : StrColCap(11) = "Narration" : StrColCap(12) = "AgainstBill" : StrColCap(13) = "Branch_Id" : StrColCap(14) = "Branch_Name" : StrColCap(15) = "BankId" : StrColCap(16) = "PaymentReq_Id" : StrColCap(17) = "PaymentReq_NO" : StrColCap(18) = "PDC" : StrColCap(19) = "PdcDate" : StrColCap(20) = "PaymentReq_Date" : StrColCap(21) = "paymode" : StrColCap(22) = "Updated_In_Tally" : StrColCap(23) = "OnAccount" : StrColCap(24) = "Fiscal_Year"
        ' Only five columns get a nonzero width: Voucher No 80, Voucher Date 100, Ledger 550, Bill
        ' Payment Amount 100 and Cheque No 100. Every other column is 0.
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 100 : StrColWidth(3) = 0 : StrColWidth(4) = 0 : StrColWidth(5) = 550 : StrColWidth(6) = 0 : StrColWidth(7) = 100 : StrColWidth(8) = 100 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 0 : StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0 : StrColWidth(24) = 0

        ' Style 103 turns each date into dd/mm/yyyy text, so the date fields come back as strings.
        ' The two left joins keep payments that have no matching customer or payment request, and
        ' isnull fills in defaults for them. The comma join to the branch table, together with the
        ' where clause, acts as an inner join, so a payment with no matching branch row is left
        ' out.
        HelpQry = " select Bill_Payment_Id,Bill_Payment_No,convert(varchar(10),Bill_Payment_Date,103) as Bill_Payment_Date,BPH.Supplier_Id," _
                    & "isnull(Customer_Code,0) as Customer_Code,isnull(Customer_Name,'') as Customer_Name, " _
                    & " Mode_Of_Payment,Bill_Payment_Amount,Mode_Of_Payment_No,Convert(varchar(10),Mode_Of_Payment_Date,103) as Mode_Of_Payment_Date,Bank_Name,BPH.Remarks,AgainstBill,BRL.Branch_Id, BRL.Branch_Name,BPH.BankId,BPH.PaymentReq_Id, " _
                    & " isnull(PRH.PaymentReq_NO,'') as PaymentReq_NO,BPH.PDC,convert(varchar(10),BPH.PdcDate,103) as PdcDate,convert(varchar(10),isnull(PaymentReq_Date,'19000101'),103) as PaymentReq_Date,isnull(Paymode,'') as Paymode,Updated_In_Tally,isnull(SM.OnAccount,0) as  OnAccount, BPH.Fiscal_Year   from ELMEVEX_Bill_Payment_Header as BPH" _
                    & " left outer join ELMEVEX_Customer_MST as SM " _
                    & " on (BPH.Supplier_Id = SM.Customer_Id)" _
                    & " Left outer join Elmevex_PaymentReq_Header as " _
                    & " PRH on (BPH.PaymentReq_Id =PRH.PaymentReq_Id),ELMEVEX_COMPANY_BRANCH as BRL where " _
                    & " BPH.Branch_Id=BRL.Branch_Id "

        ' StrCond is appended as-is after the branch condition and before Order by. It must
        ' therefore be empty or start with a connector such as " and ".
        HelpQry = HelpQry & StrCond
        ' The highest Bill_Payment_Id comes first.
        HelpQry = HelpQry & " Order by Bill_Payment_Id Desc"

        Dim ObjFrmHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Otherwise control goes
        ' straight to Dispose and then to reading HelpDT.
        If ObjFrmHelp.PopulateControls(1, "Accounts Payment Help", 1, Trim(StrDefText), True) Then
            ObjFrmHelp.ShowDialog()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        ObjFrmHelp.Dispose()

        Try
            ' Only row 0 is read, and any further rows are ignored.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_BillPaymentHelp.Ret = True
                ELMEVEX_BillPaymentHelp.Bill_Payment_Id = Val(HelpDT.Rows(0)("Bill_Payment_Id"))

                ' Reads without & "" raise InvalidCastException on DBNull. Control then jumps to
                ' the Catch, and only the fields already copied are kept.
                ELMEVEX_BillPaymentHelp.Bill_Payment_No = Trim(HelpDT.Rows(0)("Bill_Payment_No"))
                ELMEVEX_BillPaymentHelp.Bill_Payment_Date = Trim(HelpDT.Rows(0)("Bill_Payment_Date"))
                ' Appending "" turns DBNull into "", and Val("") gives 0. A null Supplier_Id
                ' therefore becomes 0.
                ELMEVEX_BillPaymentHelp.Supplier_Id = Val(HelpDT.Rows(0)("Supplier_Id") & "")

                ' The query's isnull makes a missing customer arrive as code 0 and name "", so
                ' these reads do not meet DBNull.
                ELMEVEX_BillPaymentHelp.Supplier_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
                ELMEVEX_BillPaymentHelp.Supplier_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_BillPaymentHelp.Mode_Of_Payment = Trim(HelpDT.Rows(0)("Mode_Of_Payment"))
                ELMEVEX_BillPaymentHelp.Bill_Payment_Amount = Val(HelpDT.Rows(0)("Bill_Payment_Amount") & "")
                ELMEVEX_BillPaymentHelp.Mode_Of_Payment_No = Trim(HelpDT.Rows(0)("Mode_Of_Payment_No") & "")
                ELMEVEX_BillPaymentHelp.Mode_Of_Payment_Date = Trim(HelpDT.Rows(0)("Mode_Of_Payment_Date") & "")
                ELMEVEX_BillPaymentHelp.Bank_Name = Trim(HelpDT.Rows(0)("Bank_Name") & "")
                ELMEVEX_BillPaymentHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                ELMEVEX_BillPaymentHelp.AgainstBill = Trim(HelpDT.Rows(0)("AgainstBill") & "")
                ELMEVEX_BillPaymentHelp.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id") & "")
                ELMEVEX_BillPaymentHelp.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                ELMEVEX_BillPaymentHelp.BankId = Val(HelpDT.Rows(0)("BankId") & "")
                ELMEVEX_BillPaymentHelp.PaymentReq_Id = Val(HelpDT.Rows(0)("PaymentReq_Id") & "")
                ' The payment request number is text passed through Val, which keeps only the
                ' leading number. For example, "45" gives 45, "45/A" gives 45, and the isnull
                ' default "" gives 0.
                ELMEVEX_BillPaymentHelp.PaymentReq_NO = Val(HelpDT.Rows(0)("PaymentReq_NO") & "")
                ELMEVEX_BillPaymentHelp.PDC = Trim(HelpDT.Rows(0)("PDC") & "")
                ELMEVEX_BillPaymentHelp.PdcDate = Trim(HelpDT.Rows(0)("PdcDate") & "")
                ' This reads by position. Index 20 is PaymentReq_Date in the select list, so
                ' reordering that list changes what this line returns.
                ELMEVEX_BillPaymentHelp.PaymentReq_Date = Trim(HelpDT.Rows(0)(20))
                ELMEVEX_BillPaymentHelp.Paymode = Trim(HelpDT.Rows(0)("Paymode"))
                ELMEVEX_BillPaymentHelp.Updated_In_Tally = Trim(HelpDT.Rows(0)("Updated_In_Tally") & "")
                ' OnAccount is wrapped in isnull in the query, so a payment with no matching
                ' customer gives 0.
                ELMEVEX_BillPaymentHelp.OnAccount = Val(HelpDT.Rows(0)("OnAccount") & "")
                ELMEVEX_BillPaymentHelp.Fiscal_Year = Trim(HelpDT.Rows(0)("Fiscal_Year"))
            End If
        Catch ex As Exception
            ' The exception is shown to the user and not rethrown. The caller receives Ret False
            ' and whatever fields were copied before it.
            ELMEVEX_BillPaymentHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Works like the payment lookup, but with 21 columns. It has no Paymode, Updated_In_Tally,
    ''' OnAccount or Fiscal_Year, so those result fields are never set here.
    ''' </summary>
    Public Function ELMEVEX_BillPaymentReportHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_BillPaymentType
        ' ReDim with 21 makes indices 0 through 21. Entries 0 through 20 are filled, and index 21
        ' stays Nothing.
        ReDim StrColName(21)
        ReDim StrColCap(21)
        ReDim StrColWidth(21)
        ' Mode_Of_Payment_No moves to index 0, matching its first place in this query. Every other
        ' column shifts up by one.
        StrColName(0) = "Mode_Of_Payment_No" : StrColName(1) = "Bill_Payment_Id" : StrColName(2) = "Bill_Payment_No" : StrColName(3) = "Bill_Payment_Date" : StrColName(4) = "Supplier_Id" : StrColName(5) = "Customer_Code" : StrColName(6) = "Customer_Name" : StrColName(7) = "Mode_Of_Payment" : StrColName(8) = "Bill_Payment_Amount" : StrColName(9) = "Mode_Of_Payment_Date" : StrColName(10) = "Bank_Name" : StrColName(11) = "Remarks" : StrColName(12) = "AgainstBill" : StrColName(13) = "Branch_Id" : StrColName(14) = "Branch_Name" : StrColName(15) = "BankId" : StrColName(16) = "PaymentReq_Id" : StrColName(17) = "PaymentReq_NO" : StrColName(18) = "PDC" : StrColName(19) = "PdcDate" : StrColName(20) = "PaymentReq_Date"
        StrColCap(0) = "Cheque No" : StrColCap(1) = "Bill Payment Id" : StrColCap(2) = "Voucher No" : StrColCap(3) = "Voucher Date" : StrColCap(4) = "Supplier Id" : StrColCap(5) = "Supplier Code" : StrColCap(6) = "Ledger" : StrColCap(7) = "Mode Of Payment" : StrColCap(8) = "Bill Payment Amount" : StrColCap(9) = "Payment Date" : StrColCap(10) = "Bank Name" : StrColCap(11) = "Narration" : StrColCap(12) = "AgainstBill" : StrColCap(13) = "Branch_Id" : StrColCap(14) = "Branch_Name" : StrColCap(15) = "BankId" : StrColCap(16) = "PaymentReq_Id" : StrColCap(17) = "PaymentReq_NO" : StrColCap(18) = "PDC" : StrColCap(19) = "PdcDate" : StrColCap(20) = "PaymentReq_Date"
        ' Nonzero widths: Cheque No 150, Voucher No 100, Voucher Date 100, Ledger 250 and Bill
        ' Payment Amount 100. All other columns are 0.
        StrColWidth(0) = 150 : StrColWidth(1) = 0 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 0 : StrColWidth(6) = 250 : StrColWidth(7) = 0 : StrColWidth(8) = 100 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 0 : StrColWidth(20) = 0

        ' The joins, isnull defaults and date formatting are the same as in the payment lookup.
        ' Only the column order and the last four columns differ.
        HelpQry = " select Mode_Of_Payment_No,Bill_Payment_Id,Bill_Payment_No,convert(varchar(10),Bill_Payment_Date,103) as Bill_Payment_Date,BPH.Supplier_Id," _
                    & "isnull(Customer_Code,0) as Customer_Code,isnull(Customer_Name,'') as Customer_Name, " _
                    & " Mode_Of_Payment,Bill_Payment_Amount,Convert(varchar(10),Mode_Of_Payment_Date,103) as Mode_Of_Payment_Date,Bank_Name,BPH.Remarks,AgainstBill,BRL.Branch_Id, BRL.Branch_Name,BPH.BankId,BPH.PaymentReq_Id, " _
                    & " isnull(PRH.PaymentReq_NO,'') as PaymentReq_NO,BPH.PDC,convert(varchar(10),BPH.PdcDate,103) as PdcDate,convert(varchar(10),isnull(PaymentReq_Date,'19000101'),103) as PaymentReq_Date  from ELMEVEX_Bill_Payment_Header as BPH" _
                    & " left outer join ELMEVEX_Customer_MST as SM " _
                    & " on (BPH.Supplier_Id = SM.Customer_Id)" _
                    & " Left outer join Elmevex_PaymentReq_Header as " _
                    & " PRH on (BPH.PaymentReq_Id =PRH.PaymentReq_Id),ELMEVEX_COMPANY_BRANCH as BRL where " _
                    & " BPH.Branch_Id=BRL.Branch_Id "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Bill_Payment_Id Desc"

        Dim ObjFrmHelp As New frmHelp
        ' This call passes 0 as the first argument, where the payment lookup passes 1. The rest of
        ' the dialog handling is the same.
        If ObjFrmHelp.PopulateControls(0, "Payment Report Help", 1, Trim(StrDefText), True) Then
            ObjFrmHelp.ShowDialog()
        End If
        ObjFrmHelp.Dispose()

        Try
            ' Only row 0 is read. With no rows, nothing is assigned to the result.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_BillPaymentReportHelp.Ret = True
                ELMEVEX_BillPaymentReportHelp.Bill_Payment_Id = Val(HelpDT.Rows(0)("Bill_Payment_Id"))

                ELMEVEX_BillPaymentReportHelp.Bill_Payment_No = Trim(HelpDT.Rows(0)("Bill_Payment_No"))
                ELMEVEX_BillPaymentReportHelp.Bill_Payment_Date = Trim(HelpDT.Rows(0)("Bill_Payment_Date"))
                ELMEVEX_BillPaymentReportHelp.Supplier_Id = Val(HelpDT.Rows(0)("Supplier_Id") & "")

                ELMEVEX_BillPaymentReportHelp.Supplier_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
                ELMEVEX_BillPaymentReportHelp.Supplier_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_BillPaymentReportHelp.Mode_Of_Payment = Trim(HelpDT.Rows(0)("Mode_Of_Payment"))
                ELMEVEX_BillPaymentReportHelp.Bill_Payment_Amount = Val(HelpDT.Rows(0)("Bill_Payment_Amount") & "")
                ELMEVEX_BillPaymentReportHelp.Mode_Of_Payment_No = Trim(HelpDT.Rows(0)("Mode_Of_Payment_No") & "")
                ELMEVEX_BillPaymentReportHelp.Mode_Of_Payment_Date = Trim(HelpDT.Rows(0)("Mode_Of_Payment_Date") & "")
                ELMEVEX_BillPaymentReportHelp.Bank_Name = Trim(HelpDT.Rows(0)("Bank_Name") & "")
                ELMEVEX_BillPaymentReportHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                ELMEVEX_BillPaymentReportHelp.AgainstBill = Trim(HelpDT.Rows(0)("AgainstBill") & "")
                ELMEVEX_BillPaymentReportHelp.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id") & "")
                ELMEVEX_BillPaymentReportHelp.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                ELMEVEX_BillPaymentReportHelp.BankId = Val(HelpDT.Rows(0)("BankId") & "")
                ELMEVEX_BillPaymentReportHelp.PaymentReq_Id = Val(HelpDT.Rows(0)("PaymentReq_Id") & "")
                ELMEVEX_BillPaymentReportHelp.PaymentReq_NO = Val(HelpDT.Rows(0)("PaymentReq_NO") & "")
                ELMEVEX_BillPaymentReportHelp.PDC = Trim(HelpDT.Rows(0)("PDC") & "")
                ELMEVEX_BillPaymentReportHelp.PdcDate = Trim(HelpDT.Rows(0)("PdcDate") & "")
                ' Index 20 is still PaymentReq_Date here. Mode_Of_Payment_No moved to the front,
                ' but twenty columns still come before PaymentReq_Date.
                ELMEVEX_BillPaymentReportHelp.PaymentReq_Date = Trim(HelpDT.Rows(0)(20))
            End If
        Catch ex As Exception
            ' The exception handling matches the payment lookup: the message is shown, Ret is
            ' False, and any fields copied before the failure stay set.
            ELMEVEX_BillPaymentReportHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
