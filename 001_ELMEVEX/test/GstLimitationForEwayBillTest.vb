' The GST Limitation For Eway Bill job: Masters > GST Limitation For Eway Bill opens FormGstLimitationForEwayBill, which
' shows and saves the company/branch's e-way bill limits (ELMEVEX_PARAMETERS_MST EwayGSTAmount / EwayIGSTAmount), the
' values execGSTAmountIGSTAmount gives the e-way screens.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class GstLimitationForEwayBillTest

    <Test>
    Public Sub LimitsShownCheckedSavedAndGivenToTheEwayScreens()
        ClientSession.InMessageLoop(AddressOf LimitJob)
    End Sub

    Private Shared Sub LimitJob()
        LogIn()
        ' Every read and the restore are limited to the logged-in company and branch, so other
        ' branches' limits are never touched.
        Dim Where = " from ELMEVEX_PARAMETERS_MST where Company_Id=" & gblCompDet.CompanyId & " and Branch_ID=" & gblBranchDet.Branch_Id
        ' Rows gives the cells joined by ",", so Before holds the original GST and IGST limits for
        ' the Finally block to put back.
        Dim Before = Rows("select EwayGSTAmount,EwayIGSTAmount" & Where).Split(","c)
        Try
            frmLogin.FMain.MenuItemGSTLimitationForEwayBill.PerformClick()
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormGstLimitationForEwayBill).Single()
            Dim Gst = EwayBillDetailsTest.Find(Of TextBox)(Form, "TextBoxGstValue"), Igst = EwayBillDetailsTest.Find(Of TextBox)(Form, "TextBoxIgstValue")
            ' Val on both sides keeps the check off formatting, so a stored "75000.0000" matches a
            ' shown "75000".
            Assert.That(Val(Gst.Text) & "," & Val(Igst.Text), [Is].EqualTo(Val(Before(0)) & "," & Val(Before(1))), "the stored limits shown")
            Dim Save = EwayBillDetailsTest.Find(Of Button)(Form, "ButtonSave")
            Gst.Text = ""
            Answering(Sub() Save.PerformClick())
            Assert.That(Messages, [Is].EqualTo("Please Enter the GST Value;"))
            Gst.Text = "75000"
            ' An IGST value of "0" is refused just like the empty GST value, so zero counts as not
            ' entered.
            Igst.Text = "0"
            Answering(Sub() Save.PerformClick())
            Assert.That(Messages, [Is].EqualTo("Please Enter the IGST Value;"))
            Igst.Text = "60000.50"
            Answering(Sub() Save.PerformClick())
            Assert.That(Messages, [Is].EqualTo("Record Saved;"))
            ' A successful save also closes the screen.
            Assert.That(Form.IsDisposed, [Is].True)
            ' The stored numbers carry four decimals, so 60000.50 reads back as "60000.5000".
            Assert.That(Rows("select EwayGSTAmount,EwayIGSTAmount" & Where), [Is].EqualTo("75000.0000,60000.5000"))

            ' The e-way screens (FormUdateBEwayBillDetails.ExecGSTIGST) read them through execGSTAmountIGSTAmount.
            Dim P0 As New WovenServ.SqlParameter With {.ParameterName = "@Company_id", .DbType = WovenServ.DbType.Int64, .Value = gblCompDet.CompanyId}
            Dim P1 As New WovenServ.SqlParameter With {.ParameterName = "@branch_id", .DbType = WovenServ.DbType.Int64, .Value = gblBranchDet.Branch_Id}
            Dim Param = New WovenServ.SqlParameter() {P0, P1}
            ' The procedure's result is discarded; it fills the ETempGSTAmountValue and
            ' ETempIGSTAmountValue tables that the next line reads.
            Call New WovenServ.WovenService().FillDatasetFromProcedure("execGSTAmountIGSTAmount", Param)
            Assert.That(Rows("select (select * from ETempGSTAmountValue), (select * from ETempIGSTAmountValue)"), [Is].EqualTo("75000.0000,60000.5000"))

            frmLogin.FMain.MenuItemGSTLimitationForEwayBill.PerformClick()
            Form = frmLogin.FMain.MdiChildren.OfType(Of FormGstLimitationForEwayBill).Single()
            ' On reopening, the screen shows the stored 75000.0000 as "75000".
            Assert.That(EwayBillDetailsTest.Find(Of TextBox)(Form, "TextBoxGstValue").Text, [Is].EqualTo("75000"), "found again")
            Form.Dispose()
        Finally
            ' nullif turns an originally empty limit back into NULL; for example, "" becomes NULL
            ' while "50000.0000" becomes 50000. This runs even when an assertion above has failed.
            Rows("update ELMEVEX_PARAMETERS_MST set EwayGSTAmount=nullif('" & Before(0) & "','')::numeric,EwayIGSTAmount=nullif('" & Before(1) & "','')::numeric" &
                 " where Company_Id=" & gblCompDet.CompanyId & " and Branch_ID=" & gblBranchDet.Branch_Id)
            frmLogin.FMain.Dispose()
        End Try
    End Sub

End Class
End Namespace
