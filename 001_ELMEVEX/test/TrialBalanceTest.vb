' Accounts > Trial Balance opens TrailBalanceOLd (Tag TrailBalance): OK lists, from USP_TrialBalance, each ledger's
' debit and credit totals of the postings dated in the range (here two journals posted directly), in the viewer.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Checks the trial balance report by posting journals directly and reading the table the report
''' viewer was given. Post writes a header and two balanced lines, LedgerIn puts a ledger under a
''' new group, and CleanUp removes journals, groups and ledgers; all three are Friend so other tests
''' can reuse them. The job posts two journals in March and one in April, shows March, and compares
''' each ledger's totals. Cleanup sits in Finally, so the rows go even when an assertion fails.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class TrialBalanceTest

    ''' <summary>A journal voucher of the company dated Day: DrLedger debited, CrLedger credited with Amount; returns its id.</summary>
    Friend Shared Function Post(ByVal Day As String, ByVal DrLedger As String, ByVal CrLedger As String, ByVal Amount As Integer) As String
        ' The header's debit and credit totals both equal Amount. Its id is the table's max plus
        ' 1, or 1 when the table is empty.
        Dim Id = Rows("insert into tbl_Journal_Hdr (JournalId,JournalNo,JournalDate,CompanyId,BranchId,TotalDebit,TotalCredit) select coalesce(max(JournalId),0)+1,'','" & Day & "'," & gblCompId & ",1," & Amount & "," & Amount & " from tbl_Journal_Hdr returning JournalId")
        ' The debit line comes first and the credit line second, each taking the next detail id,
        ' so the journal balances at Amount.
        Rows("insert into tbl_Journal_Dtl (JvDtlId,JournalId,LedgerId,DebitAmount,CreditAmount) select coalesce(max(JvDtlId),0)+1," & Id & "," & DrLedger & "," & Amount & ",0 from tbl_Journal_Dtl returning JvDtlId")
        Rows("insert into tbl_Journal_Dtl (JvDtlId,JournalId,LedgerId,DebitAmount,CreditAmount) select coalesce(max(JvDtlId),0)+1," & Id & "," & CrLedger & ",0," & Amount & " from tbl_Journal_Dtl returning JvDtlId")
        Return Id
    End Function

    ''' <summary>A ledger under a new top account group named GroupName; returns the ledger id.</summary>
    Friend Shared Function LedgerIn(ByVal Name As String, ByVal GroupName As String) As String
        ' Under_Group_Id 0 puts the new group at the top level.
        Dim Grp = Rows("insert into ELMEVEX_ACCGROUP_MST (Group_Id,GroupName,Under_Group_Id,Active) select coalesce(max(Group_Id),0)+1,'" & GroupName & "',0,'Y' from ELMEVEX_ACCGROUP_MST returning Group_Id")
        Dim Id = ReceiptTest.NewLedger(Name)
        ' The ledger is moved into the new group after it is made.
        Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=" & Grp & " where Customer_Id=" & Id & " returning Customer_Id")
        Return Id
    End Function

    ''' <summary>Deletes the journals and the ledgers with their groups.</summary>
    Friend Shared Sub CleanUp(ByVal Journals As String, ByVal Ledgers As String)
        ' Details go before their headers. Groups are deleted before ledgers because they are
        ' found through the ledgers' Group_Id.
        Rows("delete from tbl_Journal_Dtl where JournalId in (" & Journals & ") returning JournalId")
        Rows("delete from tbl_Journal_Hdr where JournalId in (" & Journals & ") returning JournalId")
        ' Groups 23 and 27 are never deleted, even when a ledger belongs to them.
        Rows("delete from ELMEVEX_ACCGROUP_MST where Group_Id in (select Group_Id from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Ledgers & ") and Group_Id not in (23, 27)) returning Group_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Ledgers & ") returning Customer_Id")
    End Sub

    <Test>
    Public Sub TotalsMatchThePostings()
        ClientSession.InMessageLoop(AddressOf TrialBalanceJob)
    End Sub

    Private Shared Sub TrialBalanceJob()
        LogIn()
        Dim A = ReceiptTest.NewLedger("TBA " & Now.Ticks), B = ReceiptTest.NewLedger("TBB " & Now.Ticks)
        ' A is debited 700 on 10 Mar and B is debited 250 on 20 Mar. The 99 posted on 2 Apr lies
        ' outside the March range and must not count.
        Dim Jv = {Post("2003-03-10", A, B, 700), Post("2003-03-20", B, A, 250), Post("2003-04-02", A, B, 99)}
        Try
            frmLogin.FMain.MenuItemTrialBalanceReport.PerformClick()
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of TrailBalanceOLd).Single()
            Form.DateTimePickerFromDate.Value = #3/1/2003#
            Form.DateTimePickerToDate.Value = #3/31/2003#
            Answering(Sub() Form.ButtonShowReport.PerformClick())
            Assert.That(Messages, [Is].Empty)
            Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
            Dim Table = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
            ' Each row reads ledger, debit, credit, side and net, with the amounts rounded to
            ' whole numbers.
            Dim Lines = String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r("LedgerId"), CDec(r("Debit")).ToString("0"), CDec(r("Credit")).ToString("0"), r("Type"), CDec(r("Amount")).ToString("0"))))
            ' A has 700 debit and 250 credit, a net of 450 Dr. B has 250 debit and 700 credit, a
            ' net of 450 Cr.
            Assert.That(Lines, [Is].EqualTo(A & ",700,250,Dr,450;" & B & ",250,700,Cr,450"), "the ledgers' totals of March")
            Dim Debit = Table.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("Debit"))), Credit = Table.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r("Credit")))
            ' Each side adds 700 and 250, giving 950.
            Assert.That(Debit, [Is].EqualTo(Credit).And.EqualTo(950D), "totals equal")
            Viewer.Dispose()
            ' Setting the customer box's Tag to B narrows the next report to that one ledger.
            Form.TextBoxCustomer.Tag = B
            Answering(Sub() Form.ButtonShowReport.PerformClick())
            Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
            Assert.That(Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Count, [Is].EqualTo(1), "one ledger picked")
            Viewer.Dispose()
            Form.Dispose()
        Finally
            CleanUp(String.Join(",", Jv), A & "," & B)
        End Try
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
