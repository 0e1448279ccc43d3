' The journal register job: Accounts > Journal Register opens JV_Register (Tag JV_Register); Show lists the saved
' journals' lines of the ledger and date range (USP_JV_Register) in the report viewer.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Runs RegisterJob inside the client session's message loop on an STA thread. The job saves a
''' balanced journal straight into the tables, opens the register from its menu item and reads the
''' rows the viewer was given.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class JournalRegisterTest

    <Test>
    Public Sub SavedJournalListed()
        ClientSession.InMessageLoop(AddressOf RegisterJob)
    End Sub

    Private Shared Sub RegisterJob()
        LogIn()
        Dim Name = "JR " & Now.Ticks
        ' The credit side needs a second ledger so the journal balances. Only Ledger is entered on
        ' the screen, so Other's line must stay out of the list.
        Dim Ledger = ReceiptTest.NewLedger(Name), Other = ReceiptTest.NewLedger("JO " & Now.Ticks)
        Dim Id = Rows("insert into tbl_Journal_Hdr (JournalId,JournalNo,JournalDate,PostingDate,CompanyId,TotalDebit,TotalCredit,Narration) select coalesce(max(JournalId),0)+1,'',current_date,current_date," & gblCompId & ",250,250,'rent' from tbl_Journal_Hdr returning JournalId")
        ' Both selects read max(JvDtlId) before anything is inserted, so the +1 and +2 give two
        ' consecutive ids. For example, with max 10 the Dr line gets 11 and the Cr line gets 12.
        Rows("insert into tbl_Journal_Dtl (JvDtlId,JournalId,Sl_No,LedgerId,AmtType,DebitAmount,CreditAmount) select coalesce(max(JvDtlId),0)+1," & Id & ",1," & Ledger & ",'Dr',250,0 from tbl_Journal_Dtl" &
             " union all select coalesce(max(JvDtlId),0)+2," & Id & ",2," & Other & ",'Cr',0,250 from tbl_Journal_Dtl returning JournalId")
        Answering(Sub() frmLogin.FMain.MnuJRR.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of JV_Register).Single()
        ReceiptTest.EnterLedger(Form.txtCustomer, Name)
        ' Yesterday to tomorrow brackets current_date, the date the header was saved with.
        Form.DateTimePickerFromDate.Value = Today.AddDays(-1) : Form.DateTimePickerToDate.Value = Today.AddDays(1)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Listed = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Cast(Of DataRow)
        ' Only the Dr line is expected. Particulars shows the header's narration 'rent', and the
        ' amount is read back with four decimals (250.0000).
        Assert.That(String.Join(";", Listed.Select(Function(r) r("Ledger") & "," & r("AmtType") & "," & r("DebitAmount") & "," & r("Particulars"))), [Is].EqualTo(Name & ",Dr,250.0000,rent"), "the journal listed")
        Viewer.Dispose()
        Form.Dispose()
        ' The rows are deleted in reverse of their insert order: the lines, then the header, then
        ' both ledgers.
        Rows("delete from tbl_Journal_Dtl where JournalId=" & Id & " returning JournalId")
        Rows("delete from tbl_Journal_Hdr where JournalId=" & Id & " returning JournalId")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Ledger & "," & Other & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
