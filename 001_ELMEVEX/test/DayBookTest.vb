' The day book job: Accounts > Day Book opens DayBookReport: Show lists every posting of the date range with its ledger
' (View_Acc_Ledger, USP_DayBook_Report), Print hands them to the viewer; a range without postings gives "Records Not Found".
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs on a single-threaded apartment because the job opens WinForms menus, MDI
''' children and a report viewer.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DayBookTest

    <Test>
    Public Sub PostingsOfTheRange()
        ' The job is passed as a delegate, so all of its steps run through
        ' ClientSession.InMessageLoop rather than directly in the test method.
        ClientSession.InMessageLoop(AddressOf DayBookJob)
    End Sub

    Private Shared Sub DayBookJob()
        LogIn()
        ' The tick count makes the ledger names new on each run, so the exact row text asserted
        ' below cannot match rows left by another run.
        Dim Name = "DB " & Now.Ticks
        Dim A = ReceiptTest.NewLedger(Name & " A"), B = ReceiptTest.NewLedger(Name & " B")
        ' Days is the number of days from 1 Jan 2001 to today. For example, it is 10 on 11 Jan
        ' 2001. It is handed to Post, and the expected rows carry it as voucher "V"&Days and as
        ' "p"&Days.
        Dim Days = CInt((Today - #1/1/2001#).TotalDays)
        LedgerReportTest.Post(A, Days, A, B, 75)
        frmLogin.FMain.MnuDayBookReport.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of DayBookReport).Single()
        Assert.That(Form.TextBoxLedger.Visible, [Is].False, "no ledger pick")
        ' The range 31 Dec 2000 to 2 Jan 2001 brackets 01/01/2001, the date both expected rows
        ' show.
        Form.DateTimePickerFromDate.Value = #12/31/2000#
        Form.DateTimePickerToDate.Value = #1/2/2001#
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        ' The one 75 posting shows as two rows: A on the debit side and B on the credit side.
        Assert.That(LedgerReportTest.Shown(Form.GrdDtls), [Is].EqualTo("01/01/2001,TST,V" & Days & "," & Name & " A,p" & Days & ",75.00,0.00;" &
                                                                      "01/01/2001,TST,V" & Days & "," & Name & " B,p" & Days & ",0.00,75.00"))
        Form.ButtonPrint.PerformClick()
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Assert.That(Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Count, [Is].EqualTo(2), "printed")
        Viewer.Dispose()
        ' A single day in 1990 holds none of the test's postings, so Show is expected to report
        ' that no records were found.
        Form.DateTimePickerFromDate.Value = #1/1/1990#
        Form.DateTimePickerToDate.Value = #1/1/1990#
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a day without postings")
        Form.Dispose()
        ' Postings go first and the two ledgers after them; the postings carry A as their
        ' VoucherId.
        Rows("delete from ELMEVEX_Acc_Posting where VoucherType='TST' and VoucherId=" & A & " returning Posting_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & A & "," & B & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
