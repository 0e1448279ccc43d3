' Runs two lookup dialogs, one for journal vouchers and one for purchase bills, and returns the
' row the user picked as a typed result. Each function first fills the shared class-level arrays
' StrColName, StrColCap and StrColWidth and the query text HelpQry, and only then opens a frmHelp
' dialog. After the dialog is closed and disposed, it reads the first row of HelpDT into the
' result. Because all of these members are shared, each call overwrites the previous lookup's
' setup, so the setup must come right before the dialog opens.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog as its starting text. StrCond is appended raw
    ''' after the WHERE clause, so it needs a leading space and its own connective, such as " And
    ''' Fiscal_year='X'".
    ''' </summary>
    Public Function JournalHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_JournalType

        ' ReDim with 9 gives ten slots, indexes 0 to 9. Only indexes 0 to 8 are filled below, and
        ' the name, caption and width arrays line up index by index.
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)

        StrColName(0) = "JournalId"
        StrColName(1) = "JournalNo"
        StrColName(2) = "JournalDate"
        StrColName(3) = "PostingDate"
        StrColName(4) = "TotalDebit"
        StrColName(5) = "TotalCredit"
        StrColName(6) = "Narration"
        StrColName(7) = "Updated_In_Tally"
        StrColName(8) = "Fiscal_year"


        ' Captions are the display headings for the matching StrColName entries. Index 1 shows
        ' JournalNo under the heading "Voucher No".
        StrColCap(0) = "JournalId"
        StrColCap(1) = "Voucher No"
        StrColCap(2) = "Voucher Date"
        StrColCap(3) = "Posting Date"
        StrColCap(4) = "TotalDebit"
        StrColCap(5) = "TotalCredit"
        StrColCap(6) = "Narration"
        StrColCap(7) = "Updated_In_Tally"
        StrColCap(8) = "Fiscal_year"

        ' The id, the Tally flag and the fiscal year get width 0. Their values are still copied
        ' into the result below.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0

        ' Style 103 renders dates as dd/mm/yyyy, so 5 March 2024 comes back as the string
        ' "05/03/2024". The trailing "Where 1=1" lets StrCond always start with " And".
        HelpQry = " Select JournalId,JournalNo,Convert(varchar(20),JournalDate,103)as JournalDate, " & _
                    " Convert(varchar(20),PostingDate,103)as PostingDate,TotalDebit,TotalCredit,Narration,Updated_In_Tally,CO.Fiscal_year From  tbl_Journal_Hdr as CO Where 1=1 "
        HelpQry = HelpQry & StrCond
        ' The highest JournalId is listed first.
        HelpQry = HelpQry & " Order by JournalId Desc"

        Dim pDefaultType As ELMEVEX_JournalType
        Dim NewHelp As New frmHelp
        ' ShowDialog runs only when PopulateControls returns True. HelpDT is read either way.
        If NewHelp.PopulateControls(1, "Journal Help", 1, Trim(StrDefText), True) = True Then
            NewHelp.ShowDialog()
        End If
        ' The form is disposed before HelpDT is read, which works because HelpDT is not a member
        ' of the form.
        NewHelp.Dispose()
        Try
            ' With no row, Ret and every other field keep their default values, so callers should
            ' test Ret before using the rest.
            If HelpDT.Rows.Count <> 0 Then
                pDefaultType.Ret = True
                pDefaultType.JournalId = Val(HelpDT.Rows(0)("JournalId"))
                pDefaultType.Voucher_No = Trim(HelpDT.Rows(0)("JournalNo"))
                pDefaultType.Voucher_Date = Trim(HelpDT.Rows(0)("JournalDate"))
                pDefaultType.Posting_Date = Trim(HelpDT.Rows(0)("PostingDate"))
                pDefaultType.DebitAmount = Val(HelpDT.Rows(0)("TotalDebit"))
                pDefaultType.CreditAmount = Val(HelpDT.Rows(0)("TotalCredit"))
                ' Narration and Updated_In_Tally go through ToString, so a NULL becomes an empty
                ' string. For the other text columns, Trim on a NULL throws and the Catch is
                ' reached.
                pDefaultType.Narration = Trim(HelpDT.Rows(0)("Narration").ToString)
                pDefaultType.Updated_In_Tally = Trim(HelpDT.Rows(0)("Updated_In_Tally").ToString)
                pDefaultType.Fiscal_year = Trim(HelpDT.Rows(0)("Fiscal_year"))
            End If
        Catch ex As Exception
            ' Fields that were assigned before the exception keep their values. Only Ret is set to
            ' False, and the full exception text is shown to the user.
            pDefaultType.Ret = False
            MsgBox(ex.ToString())
        End Try
        Return pDefaultType

    End Function

    Public Function ELMEVEX_PurchaseBillHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PurchaseBillType
        ' Twenty-four slots are allocated, and indexes 0 to 22 are filled. Captions relabel the
        ' customer columns as supplier, because suppliers are rows of the customer master.
        ReDim StrColName(23)
        ReDim StrColCap(23)
        ReDim StrColWidth(23)

        StrColName(0) = "PurId"
        StrColName(1) = "PurNo"
        StrColName(2) = "PurDate"
        StrColName(3) = "PurInvNo"
        StrColName(4) = "PurInvDate"
        StrColName(5) = "Supplier_Id"
        StrColName(6) = "Customer_Code"
        StrColName(7) = "Customer_Name"
        StrColName(8) = "Remarks"
        StrColName(9) = "VatAmt"
        StrColName(10) = "CstAmt"
        StrColName(11) = "DiscAmt"
        StrColName(12) = "NetAmt"
        StrColName(13) = "CurrencyId"
        StrColName(14) = "Currency"
        StrColName(15) = "Branch_Id"
        StrColName(16) = "Branch_Name"
        StrColName(17) = "Othercharge"
        StrColName(18) = "EXCHANGE_RATE"
        StrColName(19) = "BillType"
        StrColName(20) = "PayMode"
        StrColName(21) = "DiscId"
        StrColName(22) = "BillDisc"

        StrColCap(0) = "PurId"
        StrColCap(1) = "Voucher No"
        StrColCap(2) = "Voucher Date"
        StrColCap(3) = "PurInv No"
        StrColCap(4) = "PurInv Date"
        StrColCap(5) = "Supplier Id"
        StrColCap(6) = "Supplier Code"
        StrColCap(7) = "Supplier Name"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "VatAmt"
        StrColCap(10) = "CstAmt"
        StrColCap(11) = "DiscAmt"
        StrColCap(12) = "NetAmt"
        StrColCap(13) = "CurrencyId"
        StrColCap(14) = "Currency"
        StrColCap(15) = "Branch_Id"
        StrColCap(16) = "Branch_Name"
        StrColCap(17) = "Othercharge"
        StrColCap(18) = "EXCHANGE_RATE"
        StrColCap(19) = "BillType"
        StrColCap(20) = "PayMode"
        StrColCap(21) = "DiscId"
        StrColCap(22) = "BillDisc"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        ' Only PurNo, PurDate, PurInvNo, PurInvDate, Customer_Code and Customer_Name get a
        ' non-zero width.
        StrColWidth(5) = 0
        StrColWidth(6) = 50
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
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

        ' The supplier, currency and branch tables are comma-joined and tied together by the WHERE
        ' conditions. Because of this, a bill whose supplier, currency or branch has no matching
        ' row is not listed. The left join on DiscId selects none of CMM's columns. isnull turns a
        ' NULL DiscId or BillDisc into 0.
        HelpQry = " Select PurId,PurNo,convert(varchar(10),PurDate,103) as PurDate,PurInvNo," & _
                                       "convert(varchar(10),PurInvDate,103) as PurInvDate,Supplier_Id," & _
                                       "C.Customer_Code,C.Customer_Name, " & _
                                       "Remarks,VatAmt,CstAmt,DiscAmt,NetAmt,H.CurrencyId,Currency,BRL.Branch_Id,BRL.Branch_Name,Othercharge,H.EXCHANGE_RATE,H.BillType,H.PayMode,isnull(H.DiscId,0) as DiscId,isnull(H.BillDisc,0) as BillDisc from Elmevex_PurchaseBill_Hdr H left outer join ELMEVEX_Customer_Mst as CMM on H.DiscId = CMM.Customer_Id,elmevex_Customer_Mst C,ELMEVEX_COMPANY_BRANCH as BRL,CurrencyMaster as CU  Where Supplier_Id=C.Customer_Id and H.CurrencyId=CU.CurrencyId  and H.Branch_Id=BRL.Branch_Id"
        ' StrCond lands after the join conditions, so it must start with " And". Otherwise it
        ' would break the query or replace the joins.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by PurId Desc"

        Dim pDefaultType As ELMEVEX_PurchaseBillType
        Dim NewHelp As New frmHelp
        ' Opening the dialog follows the same rule as the journal lookup.
        If NewHelp.PopulateControls(1, "Purchase Bill Help", 1, Trim(StrDefText), True) = True Then
            NewHelp.ShowDialog()
        End If
        NewHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                pDefaultType.Ret = True
                pDefaultType.PurId = Val(HelpDT.Rows(0)("PurId"))
                pDefaultType.PurNo = Trim(HelpDT.Rows(0)("PurNo"))
                pDefaultType.PurDate = Trim(HelpDT.Rows(0)("PurDate"))
                pDefaultType.PurInvNo = Trim(HelpDT.Rows(0)("PurInvNo"))
                pDefaultType.PurInvDate = Trim(HelpDT.Rows(0)("PurInvDate"))
                ' Val parses the leading numeric part of the value. For example, "12.50" becomes
                ' 12.5, and text with no leading digits becomes 0.
                pDefaultType.Supplier_Id = Val(HelpDT.Rows(0)("Supplier_Id"))
                pDefaultType.Supplier_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
                pDefaultType.Supplier_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ' Remarks is the only text column here that goes through ToString, so a NULL in
                ' any other text column throws and is caught.
                pDefaultType.Remarks = Trim(HelpDT.Rows(0)("Remarks").ToString)
                pDefaultType.VatAmt = Val(HelpDT.Rows(0)("VatAmt"))
                pDefaultType.CstAmt = Val(HelpDT.Rows(0)("CstAmt"))
                pDefaultType.DiscAmt = Val(HelpDT.Rows(0)("DiscAmt"))
                pDefaultType.NetAmt = Val(HelpDT.Rows(0)("NetAmt"))
                pDefaultType.CurrencyId = Val(HelpDT.Rows(0)("CurrencyId"))
                pDefaultType.Currency = Trim(HelpDT.Rows(0)("Currency"))
                pDefaultType.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                pDefaultType.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                pDefaultType.Othercharge = Val(HelpDT.Rows(0)("Othercharge"))
                pDefaultType.EXCHANGE_RATE = Val(HelpDT.Rows(0)("EXCHANGE_RATE"))
                pDefaultType.BillType = Trim(HelpDT.Rows(0)("BillType"))
                pDefaultType.PayMode = Trim(HelpDT.Rows(0)("PayMode"))
                pDefaultType.DiscId = Val(HelpDT.Rows(0)("DiscId"))
                pDefaultType.BillDisc = Val(HelpDT.Rows(0)("BillDisc"))
            End If
        Catch ex As Exception
            ' A failure partway through the copy leaves the earlier fields filled, with Ret set to
            ' False.
            pDefaultType.Ret = False
            MsgBox(ex.ToString())
        End Try
        Return pDefaultType

    End Function

End Class
End Namespace
