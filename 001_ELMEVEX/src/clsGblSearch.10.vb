' Four lookup routines list purchase bills or payment-request lines in a help form and copy the
' rows it leaves in HelpDT into a result structure. Each one runs the same sequence: it sizes and
' fills the shared StrColName, StrColCap and StrColWidth arrays, builds SQL text in the shared
' HelpQry, and limits it to gblCompId and gblBranchId. It then shows a help form and reads HelpDT
' back. The three Multi/JV variants return parallel arrays with one element per row, while
' ELMEVEX_AccountPaymentHelp_New reads only the first row. Because the arrays, HelpQry and HelpDT
' are shared rather than passed, the steps must run in this order and two lookups must not
' interleave.
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Lists payment-request lines joined to their purchase bill and ledger, and returns every row
    ''' of HelpDT as parallel arrays. StrDefText is trimmed and passed to the form, and StrCond is
    ''' extra SQL added to the WHERE clause.
    ''' </summary>
    Public Function ELMEVEX_AccountPaymentHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccountPaymentMulti
        ' Each array gets 11 slots, indices 0 to 10, and index i in all three arrays describes the
        ' same column. Adding a column means growing all three arrays and the SELECT together.
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)

        StrColName(0) = "Ledger_Id"
        StrColName(1) = "Customer_Name"
        StrColName(2) = "PaymentReq_NO"
        StrColName(3) = "Remarks"
        StrColName(4) = "TotalPay"
        StrColName(5) = "PurNo"
        StrColName(6) = "BillNo"
        StrColName(7) = "PurDate"
        StrColName(8) = "NetAmt"
        StrColName(9) = "Update_Paid_Amt+Update_Debit_Note_Amount"
        StrColName(10) = "PINo"

        ' StrColCap holds the caption for the same index, so it can differ from the column name.
        ' For example, column PurNo at index 5 is captioned BillNo.
        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "Customer_Name"
        StrColCap(2) = "PaymentReq_NO"
        StrColCap(3) = "Remarks"
        StrColCap(4) = "TotalPay"
        StrColCap(5) = "BillNo"
        StrColCap(6) = "BillNumber"
        StrColCap(7) = "BillDate"
        StrColCap(8) = "NetAmt"
        StrColCap(9) = "Already Paid"
        StrColCap(10) = "PurInvNo"

        ' Widths line up by index with StrColName and StrColCap.
        StrColWidth(0) = 20
        StrColWidth(1) = 200
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 120
        ' StrCond is appended right after the existing join conditions, so a caller's text must
        ' itself begin with " and ". The company and branch filters always follow it. For example,
        ' " and PRD.Ledger_Id = 15" with company 1 and branch 2 gives "... and PRD.Ledger_Id = 15
        ' and PRH.Company_Id = 1 and PRH.Branch_Id = 2".
        StrCond = StrCond & " and PRH.Company_Id = " & gblCompId
        StrCond = StrCond & " and PRH.Branch_Id = " & gblBranchId
        ' TotalPay is the open amount: NetAmt minus the paid and debit-note amounts. For example,
        ' NetAmt 1000, Update_Paid_Amt 600 and Update_Debit_Note_Amount 100 give AlreadyPaid 700
        ' and TotalPay 300. Style 103 turns PurDate into dd/mm/yyyy text, so it is later read with
        ' Trim rather than as a date.
        HelpQry = " select Ledger_Id,Customer_Name,PaymentReq_NO,PRH.Remarks,(NetAmt - (Update_Paid_Amt+Update_Debit_Note_Amount)) as TotalPay,PurNo,PurId as BillNo,convert(varchar(10),PurDate,103) as PurDate,convert(numeric(18,2),NetAmt) as NetAmt,(Update_Paid_Amt+Update_Debit_Note_Amount) as AlreadyPaid,PurInvNo  from Elmevex_PaymentReq_Header as PRH,Elmevex_PaymentReq_Detail as PRD,Elmevex_PurchaseBill_Hdr as PH,ELMEVEX_CUSTOMER_MST as CM where PRH.PaymentReq_Id = PRD.PaymentReq_Id and PRD.Ledger_Id = CM.Customer_Id and PH.PurId = BillNo  "
        HelpQry = HelpQry & StrCond
        ' Sorting by Ledger_Id keeps all lines of one ledger next to each other.
        HelpQry = HelpQry & " Order by Ledger_Id Asc"

        Dim [Ctype] As ELMEVEX_AccountPaymentMulti

        ' The form is created only after HelpQry and the column arrays are set, and HelpDT is read
        ' only after the form is disposed. ShowDialog runs only when PopulateControls returns
        ' True; otherwise HelpDT is still read below.
        Dim frmH As New frmHelpmulti
        If frmH.PopulateControls(1, "Account Payment", 1, Trim(StrDefText)) = True Then
            frmH.ShowDialog()
        End If
        frmH.Dispose()
        Try
            ' With zero rows nothing is allocated and Ret is left unset, so callers should test
            ' Ret before touching the arrays.
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                Dim RowCnt As Integer
                ' RowCnt is the last index, not the count: 3 rows give RowCnt 2 and arrays sized 0
                ' to 2.
                RowCnt = HelpDT.Rows.Count - 1
                ReDim [Ctype].Ledger_Id(RowCnt)
                ReDim [Ctype].Customer_Name(RowCnt)
                ReDim [Ctype].PaymentReq_NO(RowCnt)
                ReDim [Ctype].Remarks(RowCnt)
                ReDim [Ctype].TotalPay(RowCnt)
                ReDim [Ctype].PurNo(RowCnt)
                ReDim [Ctype].BillNo(RowCnt)
                ReDim [Ctype].PurDate(RowCnt)
                ReDim [Ctype].NetAmt(RowCnt)
                ReDim [Ctype].AlreadyPaid(RowCnt)
                ReDim [Ctype].PINo(RowCnt)

                ' Item indices follow the SELECT column order 0 to 10, so reordering the SELECT
                ' means renumbering here. Val turns non-numeric text into 0.
                For i = 0 To RowCnt
                    [Ctype].Ledger_Id(i) = Val(HelpDT.Rows(i).Item(0))
                    [Ctype].Customer_Name(i) = Trim(HelpDT.Rows(i).Item(1))
                    [Ctype].PaymentReq_NO(i) = Val(HelpDT.Rows(i).Item(2))
                    [Ctype].Remarks(i) = Trim(HelpDT.Rows(i).Item(3))
                    [Ctype].TotalPay(i) = Val(HelpDT.Rows(i).Item(4))
                    [Ctype].PurNo(i) = Val(HelpDT.Rows(i).Item(5))
                    [Ctype].BillNo(i) = Val(HelpDT.Rows(i).Item(6))
                    [Ctype].PurDate(i) = Trim(HelpDT.Rows(i).Item(7))
                    [Ctype].NetAmt(i) = Val(HelpDT.Rows(i).Item(8))
                    [Ctype].AlreadyPaid(i) = Val(HelpDT.Rows(i).Item(9))
                    [Ctype].PINo(i) = Trim(HelpDT.Rows(i).Item(10))
                Next
                ' Ret becomes True only after every row has been copied. An exception partway
                ' through leaves Ret unset with partly filled arrays.
                [Ctype].Ret = True
            End If
        Catch ex As Exception
            ' The error is shown to the user and swallowed, and the structure is still returned.
            MsgBox(ex.ToString)
            Exit Try
        End Try
        Return [Ctype]
    End Function
    ''' <summary>
    ''' Follows the same flow, but lists purchase bills directly against the supplier ledger with no
    ''' payment-request join, and adds a Balance column. PaymentReq_NO is the constant 0 in every
    ''' row because no payment-request table is queried.
    ''' </summary>
    Public Function ELMEVEX_AccountPaymentHelp_NewMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccountPaymentMulti
        ' Each array gets 12 slots, indices 0 to 11.
        ReDim StrColName(11)
        ReDim StrColCap(11)
        ReDim StrColWidth(11)

        StrColName(0) = "Supplier_Id"
        StrColName(1) = "PurInvNo"
        StrColName(2) = "PurNo"
        StrColName(3) = "PurDate"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "TotalPay"
        StrColName(6) = "PaymentReq_NO"
        StrColName(7) = "BillNo"
        StrColName(8) = "Remarks"
        StrColName(9) = "NetAmt"
        StrColName(10) = "Update_Paid_Amt+Update_Debit_Note_Amount"
        StrColName(11) = "Balance"

        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "PI No"
        StrColCap(2) = "Voucher No"
        StrColCap(3) = "Voucher Date"
        StrColCap(4) = "Ledger"
        StrColCap(5) = "Total Pay"
        StrColCap(6) = "PaymentReq_NO"
        StrColCap(7) = "BillNumber"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "NetAmt"
        StrColCap(10) = "Already Paid"
        StrColCap(11) = "Balance"


        StrColWidth(0) = 20
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 200
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        ' The filters use the bill header's company and branch, since this query has no
        ' payment-request header.
        StrCond = StrCond & " and PH.Company_Id = " & gblCompId
        StrCond = StrCond & " and PH.Branch_Id = " & gblBranchId
        ' Amounts are scaled by EXCHANGE_RATE. Net_Amount 100 at rate 75 gives 7500; with
        ' Update_Bill_Amount 5000 and Update_Debit_Note_Amount 500, AlreadyPaid is 5500. TotalPay
        ' and Balance are then both 2000.00, since they use the same expression rounded to two
        ' decimals.
        HelpQry = " select PH.Supplier_Id as Ledger_Id,PurInvNo,PurNo,convert(varchar(10),PurDate,103) as PurDate,Customer_Name,convert(numeric(18,2),(Net_Amount * EXCHANGE_RATE - (Update_Bill_Amount+Update_Debit_Note_Amount))) as TotalPay,0 as PaymentReq_NO,PurId as BillNo,PH.Remarks,convert(numeric(18,2),(Net_Amount * EXCHANGE_RATE)) as Net_Amount,(Update_Bill_Amount+Update_Debit_Note_Amount) as AlreadyPaid,convert(numeric(18,2),((Net_Amount * EXCHANGE_RATE)-(Update_Bill_Amount+Update_Debit_Note_Amount))) as Balance from Elmevex_PurchaseBill_Hdr as PH,ELMEVEX_CUSTOMER_MST as CM where PH.Supplier_Id = CM.Customer_Id  "
        HelpQry = HelpQry & StrCond
        ' The highest PurNo is listed first.
        HelpQry = HelpQry & " Order by PurNo desc"

        Dim [Ctype] As ELMEVEX_AccountPaymentMulti

        Dim frmH As New frmHelpmulti
        If frmH.PopulateControls(1, "Ledger Help", 1, Trim(StrDefText)) = True Then
            frmH.ShowDialog()
        End If
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                Dim RowCnt As Integer
                RowCnt = HelpDT.Rows.Count - 1
                ReDim [Ctype].Ledger_Id(RowCnt)
                ReDim [Ctype].PINo(RowCnt)
                ReDim [Ctype].Customer_Name(RowCnt)
                ReDim [Ctype].PaymentReq_NO(RowCnt)
                ReDim [Ctype].Remarks(RowCnt)
                ReDim [Ctype].TotalPay(RowCnt)
                ReDim [Ctype].PurNo(RowCnt)
                ReDim [Ctype].BillNo(RowCnt)
                ReDim [Ctype].PurDate(RowCnt)
                ReDim [Ctype].NetAmt(RowCnt)
                ReDim [Ctype].AlreadyPaid(RowCnt)
                ReDim [Ctype].Balance(RowCnt)

                ' The indices here follow the SELECT list, not the field order. For example, PINo
                ' comes from column 1 (PurInvNo), Customer_Name from column 4 and TotalPay from
                ' column 5.
                For i = 0 To RowCnt
                    [Ctype].Ledger_Id(i) = Val(HelpDT.Rows(i).Item(0))
                    [Ctype].PINo(i) = Trim(HelpDT.Rows(i).Item(1))
                    [Ctype].Customer_Name(i) = Trim(HelpDT.Rows(i).Item(4))
                    [Ctype].PaymentReq_NO(i) = Val(HelpDT.Rows(i).Item(6))
                    [Ctype].Remarks(i) = Trim(HelpDT.Rows(i).Item(8))
                    [Ctype].TotalPay(i) = Val(HelpDT.Rows(i).Item(5))
                    [Ctype].PurNo(i) = Val(HelpDT.Rows(i).Item(2))
                    [Ctype].BillNo(i) = Val(HelpDT.Rows(i).Item(7))
                    [Ctype].PurDate(i) = Trim(HelpDT.Rows(i).Item(3))
                    [Ctype].NetAmt(i) = Val(HelpDT.Rows(i).Item(9))
                    [Ctype].AlreadyPaid(i) = Val(HelpDT.Rows(i).Item(10))
                    [Ctype].Balance(i) = Val(HelpDT.Rows(i).Item(11))
                Next
                ' As in the first routine, Ret is set only once every row has been copied.
                [Ctype].Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Try
        End Try
        Return [Ctype]
    End Function
    ''' <summary>
    ''' Extends the previous lookup by also returning PurId, PurInvNo and the ledger's Group_Id. It
    ''' passes 3 instead of 1 as the first PopulateControls argument.
    ''' </summary>
    Public Function ELMEVEX_AccountPaymentHelp_JV(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccountPaymentMulti
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)

        StrColName(0) = "Supplier_Id"
        StrColName(1) = "PurId"
        StrColName(2) = "PurNo"
        StrColName(3) = "PurDate"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "TotalPay"
        StrColName(6) = "PaymentReq_NO"
        StrColName(7) = "BillNo"
        StrColName(8) = "Remarks"
        StrColName(9) = "NetAmt"
        StrColName(10) = "Update_Paid_Amt+Update_Debit_Note_Amount"
        StrColName(11) = "Balance"
        StrColName(12) = "PurInvNo"
        StrColName(13) = "Group_Id"

        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "PurId"
        StrColCap(2) = "Bill No"
        StrColCap(3) = "BillDate"
        StrColCap(4) = "Ledger"
        StrColCap(5) = "Total Pay"
        StrColCap(6) = "PaymentReq_NO"
        StrColCap(7) = "BillNumber"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "NetAmt"
        StrColCap(10) = "Already Paid"
        StrColCap(11) = "Balance"
        StrColCap(12) = "PurInvNo"
        StrColCap(13) = "Group_Id"

        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 200
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 0

        StrCond = StrCond & " and PH.Company_Id = " & gblCompId
        StrCond = StrCond & " and PH.Branch_Id = " & gblBranchId
        ' The amount expressions match ELMEVEX_AccountPaymentHelp_NewMulti. PurId is selected
        ' twice, once as PurId and once aliased BillNo, so PurId(i) and BillNo(i) receive the same
        ' value.
        HelpQry = " select PH.Supplier_Id as Ledger_Id,PurId,PurNo,convert(varchar(10),PurDate,103) as PurDate,Customer_Name,convert(numeric(18,2),(Net_Amount * EXCHANGE_RATE - (Update_Bill_Amount+Update_Debit_Note_Amount))) as TotalPay,0 as PaymentReq_NO,PurId as BillNo,PH.Remarks,convert(numeric(18,2),(Net_Amount * EXCHANGE_RATE)) as Net_Amount,(Update_Bill_Amount+Update_Debit_Note_Amount) as AlreadyPaid,convert(numeric(18,2),((Net_Amount * EXCHANGE_RATE)-(Update_Bill_Amount+Update_Debit_Note_Amount))) as Balance,PurInvNo,cm.Group_Id from Elmevex_PurchaseBill_Hdr as PH,ELMEVEX_CUSTOMER_MST as CM where PH.Supplier_Id = CM.Customer_Id  "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by PurNo desc"

        Dim [Ctype] As ELMEVEX_AccountPaymentMulti

        Dim frmH As New frmHelpmulti
        If frmH.PopulateControls(3, "Ledger Help", 1, Trim(StrDefText)) = True Then
            frmH.ShowDialog()
        End If
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                Dim RowCnt As Integer
                RowCnt = HelpDT.Rows.Count - 1
                ' Unlike the first routine, this one also allocates PurId, Balance and Group_Id,
                ' so every field filled in the loop below has a slot for each row.
                ReDim [Ctype].Ledger_Id(RowCnt)
                ReDim [Ctype].PurId(RowCnt)
                ReDim [Ctype].Customer_Name(RowCnt)
                ReDim [Ctype].PaymentReq_NO(RowCnt)
                ReDim [Ctype].Remarks(RowCnt)
                ReDim [Ctype].TotalPay(RowCnt)
                ReDim [Ctype].PurNo(RowCnt)
                ReDim [Ctype].BillNo(RowCnt)
                ReDim [Ctype].PurDate(RowCnt)
                ReDim [Ctype].NetAmt(RowCnt)
                ReDim [Ctype].AlreadyPaid(RowCnt)
                ReDim [Ctype].Balance(RowCnt)
                ReDim [Ctype].PINo(RowCnt)
                ReDim [Ctype].Group_Id(RowCnt)

                For i = 0 To RowCnt
                    [Ctype].Ledger_Id(i) = Val(HelpDT.Rows(i).Item(0))
                    [Ctype].PurId(i) = Val(HelpDT.Rows(i).Item(1))
                    [Ctype].Customer_Name(i) = Trim(HelpDT.Rows(i).Item(4))
                    [Ctype].PaymentReq_NO(i) = Val(HelpDT.Rows(i).Item(6))
                    [Ctype].Remarks(i) = Trim(HelpDT.Rows(i).Item(8))
                    [Ctype].TotalPay(i) = Val(HelpDT.Rows(i).Item(5))
                    [Ctype].PurNo(i) = Val(HelpDT.Rows(i).Item(2))
                    [Ctype].BillNo(i) = Val(HelpDT.Rows(i).Item(7))
                    [Ctype].PurDate(i) = Trim(HelpDT.Rows(i).Item(3))
                    [Ctype].NetAmt(i) = Val(HelpDT.Rows(i).Item(9))
                    [Ctype].AlreadyPaid(i) = Val(HelpDT.Rows(i).Item(10))
                    [Ctype].Balance(i) = Val(HelpDT.Rows(i).Item(11))
                    [Ctype].PINo(i) = Trim(HelpDT.Rows(i).Item(12))
                    ' Group_Id is looked up by column name rather than position. The SELECT
                    ' exposes cm.Group_Id under the name Group_Id, so this read is unaffected if
                    ' columns are reordered.
                    [Ctype].Group_Id(i) = Val(HelpDT.Rows(i).Item("Group_Id"))
                Next
                [Ctype].Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Try
        End Try
        Return [Ctype]
    End Function
    ''' <summary>
    ''' Single-row lookup that uses frmHelp instead of frmHelpmulti, passing an extra True to
    ''' PopulateControls. It returns one ELMEVEX_AccountPayment built from the first row of HelpDT.
    ''' </summary>
    Public Function ELMEVEX_AccountPaymentHelp_New(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccountPayment
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)
        StrColName(0) = "Supplier_Id"
        StrColName(1) = "Customer_Name"
        StrColName(2) = "PaymentReq_NO"
        StrColName(3) = "Remarks"
        StrColName(4) = "TotalPay"
        StrColName(5) = "PurNo"
        StrColName(6) = "BillNo"
        StrColName(7) = "PurDate"
        StrColName(8) = "NetAmt"
        StrColName(9) = "Update_Paid_Amt+Update_Debit_Note_Amount"
        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "Ledger"
        StrColCap(2) = "PaymentReq_NO"
        StrColCap(3) = "Remarks"
        StrColCap(4) = "Total Pay"
        StrColCap(5) = "Bill No"
        StrColCap(6) = "BillNumber"
        StrColCap(7) = "BillDate"
        StrColCap(8) = "NetAmt"
        StrColCap(9) = "Already Paid"

        StrColWidth(0) = 0
        StrColWidth(1) = 300
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrCond = StrCond & " and PH.Company_Id = " & gblCompId
        StrCond = StrCond & " and PH.Branch_Id = " & gblBranchId

        ' Here NetAmt is neither multiplied by an exchange rate nor rounded. TotalPay is NetAmt
        ' minus the paid and debit-note amounts, for example 1000 − (600 + 100) = 300, and rows
        ' are sorted by Customer_Name.
        HelpQry = " select PH.Supplier_Id as Ledger_Id,Customer_Name,0 as PaymentReq_NO,PH.Remarks,(NetAmt - (Update_Paid_Amt+Update_Debit_Note_Amount)) as TotalPay,PurNo,PurId as BillNo,convert(varchar(10),PurDate,103) as PurDate,NetAmt,(Update_Paid_Amt+Update_Debit_Note_Amount) as AlreadyPaid  from Elmevex_PurchaseBill_Hdr as PH,ELMEVEX_CUSTOMER_MST as CM where PH.Supplier_Id = CM.Customer_Id  "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Customer_Name Asc"
        Dim [Ctype] As ELMEVEX_AccountPayment
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Ledger Help", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            ' Only row 0 is read, even if HelpDT holds more rows.
            If HelpDT.Rows.Count <> 0 Then
                [Ctype].Ret = True
                [Ctype].Ledger_Id = Val(HelpDT.Rows(0).Item(0))
                [Ctype].Customer_Name = Trim(HelpDT.Rows(0).Item(1))
                ' Concatenating "" turns a DBNull field into an empty string, so Val yields 0 and
                ' Trim yields an empty string instead of failing on a null.
                [Ctype].PaymentReq_NO = Val(HelpDT.Rows(0).Item(2) & "")
                [Ctype].Remarks = Trim(HelpDT.Rows(0).Item(3) & "")
                [Ctype].TotalPay = Val(HelpDT.Rows(0).Item(4) & "")
                [Ctype].PurNo = Val(HelpDT.Rows(0).Item(5) & "")
                [Ctype].BillNo = Val(HelpDT.Rows(0).Item(6) & "")
                [Ctype].PurDate = Trim(HelpDT.Rows(0).Item(7))
                [Ctype].NetAmt = Val(HelpDT.Rows(0).Item(8) & "")
                [Ctype].AlreadyPaid = Val(HelpDT.Rows(0).Item(9) & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Unlike the array variants, Ret is reset to False on an exception, so a failure after
            ' Ret was set True above still reports False.
            [Ctype].Ret = False
            Exit Try
        End Try
        Return [Ctype]
    End Function

End Class
End Namespace
