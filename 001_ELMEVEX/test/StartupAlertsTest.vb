' The main window's start-up alerts: with the Control Center parameter alertPDC "Y" the login opens the PDC report
' listing the post-dated cheques due; with IsNeedHSN "Y" the login offers the HSN service's codes newer than the last
' import, OK opens FormImport, which stores them in HSN_validate, and the next login finds nothing newer.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class StartupAlertsTest

    <Test>
    Public Sub PDCAlertListsTheChequesDue()
        ClientSession.InMessageLoop(AddressOf PDCJob)
    End Sub

    Private Shared Sub PDCJob()
        LogIn()
        Dim Tick = Now.Ticks.ToString
        ' The Control Center stores the parameters row of the company and branch whole; alertPDC is a column of it.
        Dim Where = " where Company_Id=" & gblCompId & " and Branch_ID=" & gblBranchId
        Dim Was = Rows("select alertPDC from ELMEVEX_PARAMETERS_MST" & Where)
        Rows("update ELMEVEX_PARAMETERS_MST set alertPDC='Y'" & Where & " returning alertPDC")
        Dim R1 = Rows("insert into ELMEVEX_PAYMENT_RECEIPT_HEADER (Payment_Receipt_Id,Payment_Receipt_Date,Company_Id,Branch_Id,Mode_Of_Payment,Payment_Receipt_Amount,Mode_Of_Payment_No,Pdc,PdcDate)" &
            " select coalesce(max(Payment_Receipt_Id),0)+1,current_date," & gblCompId & "," & gblBranchId & ",'Cheque',375,'ALR" & Tick & "','Y',current_date+3 from ELMEVEX_PAYMENT_RECEIPT_HEADER returning Payment_Receipt_Id")
        frmLogin.FMain.Dispose()
        Try
            LogIn()
            Assert.That(Messages, [Is].Empty)
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of PDCReport).Single()
            Dim Row = Enumerable.Range(1, Form.GrdDetails.MaxRows).Single(Function(r) CreditNoteATest.Cell(Form.GrdDetails, 5, r) = "ALR" & Tick)
            Assert.That(String.Join(",", {1, 5, 6, 7, 8}.Select(Function(c) CreditNoteATest.Cell(Form.GrdDetails, c, Row))),
                        [Is].EqualTo("Receipt,ALR" & Tick & "," & Format(Today.AddDays(3), "dd/MM/yyyy") & ",375.00,Pending"))
        Finally
            Rows("update ELMEVEX_PARAMETERS_MST set alertPDC='" & Was & "'" & Where & " returning alertPDC")
            Rows("delete from ELMEVEX_PAYMENT_RECEIPT_HEADER where Payment_Receipt_Id=" & R1 & " returning Payment_Receipt_Id")
        End Try
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub HSNUpdateImportedOnce()
        ClientSession.InMessageLoop(AddressOf HSNJob)
    End Sub

    Private Shared Sub HSNJob()
        Dim Code = "99" & Right(Now.Ticks.ToString, 6)
        ' The HSN service publishes a code after the last one imported.
        Dim Created = Rows("insert into HSN_Service_List (HSNCode,Description,createdDate) select '" & Code & "','Test service " & Code & "'," &
            "greatest(current_date,(select cast(max(createdDate) as date) from HSN_validate)+1) returning convert(varchar(10),createdDate,103)")
        My.MySettings.Default.IsNeedHSN = "Y"
        Try
            LogIn("OK")
            Assert.That(Messages, Does.StartWith("HSN has been Updated on cloud server. Do you want to Import ?;").And.EndsWith("HSN Imported;"))
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormImport).Single()
            Assert.That(CreditNoteATest.Cell(Form.GrdDetails, 1, Form.GrdDetails.MaxRows) & "," & CreditNoteATest.Cell(Form.GrdDetails, 3, Form.GrdDetails.MaxRows),
                        [Is].EqualTo(Code & "," & Created), "listed")
            Assert.That(Rows("select HSNCode,Description,convert(varchar(10),createdDate,103) from HSN_validate where HSNCode='" & Code & "'"),
                        [Is].EqualTo(Code & ",Test service " & Code & "," & Created), "stored")
            frmLogin.FMain.Dispose()
            LogIn("OK")
            Assert.That(Messages, [Is].Empty, "nothing newer")
            Assert.That(frmLogin.FMain.MdiChildren.OfType(Of FormImport).Any(), [Is].False)
        Finally
            My.MySettings.Default.IsNeedHSN = "N"
        End Try
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
