' The ledger book jobs: Accounts > Ledger Report opens LedgerReport (Tag LedgerReport): a ledger picked through its help,
' Show lists its postings of the date range (View_Acc_Ledger, USP_Ledger_Report) after the opening balance (the
' ledger's own plus every posting before the from-date), each with the running balance; Print hands them to the viewer.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class LedgerReportTest

    <Test>
    Public Sub OpeningAndRunningBalance()
        ClientSession.InMessageLoop(AddressOf LedgerJob)
    End Sub

    ''' <summary>A balanced test voucher Id of Amount, Days ago: DrLedger Dr, CrLedger Cr.</summary>
    Friend Shared Sub Post(ByVal Id As String, ByVal Days As Integer, ByVal DrLedger As String, ByVal CrLedger As String, ByVal Amount As Integer)
        Rows("insert into ELMEVEX_Acc_Posting (VoucherType,VoucherId,VoucherNo,VoucherDate,LedgerId,Debit,Credit,Particulars,Company_Id,Branch_Id) values " &
             "('TST'," & Id & ",'V" & Days & "',current_date-" & Days & "," & DrLedger & "," & Amount & ",0,'p" & Days & "'," & gblCompId & ",1)," &
             "('TST'," & Id & ",'V" & Days & "',current_date-" & Days & "," & CrLedger & ",0," & Amount & ",'p" & Days & "'," & gblCompId & ",1) returning Posting_Id")
    End Sub

    ''' <summary>The grid's rows: cells joined by ",", rows by ";".</summary>
    Friend Shared Function Shown(ByVal Grid As DataGridView) As String
        Return String.Join(";", Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
    End Function

    Friend Shared Function Day(ByVal Days As Integer) As String
        Return Format(Today.AddDays(-Days), "dd/MM/yyyy")
    End Function

    Private Shared Sub LedgerJob()
        LogIn()
        Dim Name = "LR " & Now.Ticks
        Dim A = ReceiptTest.NewLedger(Name), B = ReceiptTest.NewLedger("O" & Name)
        Rows("update ELMEVEX_CUSTOMER_MST set OpeningBal=500,OpenBalType='Dr' where Customer_Id=" & A & " returning Customer_Id")
        Post(A, 20, A, B, 100)
        Post(A, 5, B, A, 900)
        Post(A, 2, A, B, 200)
        frmLogin.FMain.MenuItemAccLedgerReport.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of LedgerReport).Single()
        Assert.That(Form.Tag, [Is].EqualTo("LedgerReport"))
        Form.DateTimePickerFromDate.Value = Today.AddDays(-10)
        ReceiptTest.EnterLedger(Form.TextBoxLedger, Name)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Assert.That(Shown(Form.GrdDtls), [Is].EqualTo(Day(10) & ",,,Opening Balance,600.00,0.00,600.00 Dr;" &
                                                      Day(5) & ",TST,V5,p5,0.00,900.00,300.00 Cr;" & Day(2) & ",TST,V2,p2,200.00,0.00,100.00 Cr"))
        Form.ButtonPrint.PerformClick()
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Assert.That(Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Count, [Is].EqualTo(3), "printed")
        Viewer.Dispose()
        Form.Dispose()
        Rows("delete from ELMEVEX_Acc_Posting where VoucherType='TST' and VoucherId=" & A & " returning Posting_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & A & "," & B & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
