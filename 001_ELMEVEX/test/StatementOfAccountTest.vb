' The statement of accounts jobs: Accounts > Statement of Accounts > Customer / Supplier open FormLineReport (Tags
' CustomerStatementAccount / StatementOfAccount): a ledger picked, Show Report lists its postings (LoadLineReport),
' Print (the print group's statement, CustomerStatementAccount over USP_StatementOfAccount_Customer_Report*) fills the
' grid with the brought-forward balance, one row per voucher with the running balance, and the total/closing boxes.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class StatementOfAccountTest

    <Test>
    Public Sub CustomerStatement()
        ClientSession.InMessageLoop(Sub() Statement(True))
    End Sub

    <Test>
    Public Sub SupplierStatementAndRefusals()
        ClientSession.InMessageLoop(Sub() Statement(False))
    End Sub

    ''' <summary>The grid's rows 1..MaxRows, columns 1, 5, 6, 7: cells joined by ",", rows by ";".</summary>
    Private Shared Function Shown(ByVal Grid As AxFPSpreadADO.AxfpSpread) As String
        Return String.Join(";", Enumerable.Range(1, Grid.MaxRows).Select(Function(r) String.Join(",", {1, 5, 6, 7}.Select(Function(c)
                                                                                                                            Grid.Row = r : Grid.Col = c
                                                                                                                            Return Grid.Text
                                                                                                                        End Function))))
    End Function

    Private Shared Sub Statement(ByVal Customer As Boolean)
        LogIn()
        Dim Name = "SA " & Now.Ticks
        Dim A = ReceiptTest.NewLedger(Name), B = ReceiptTest.NewLedger("O" & Name)
        Rows("update ELMEVEX_CUSTOMER_MST set OpeningBal=500,OpenBalType='" & If(Customer, "Dr", "Cr") & "' where Customer_Id=" & A & " returning Customer_Id")
        LedgerReportTest.Post(A, 20, A, B, 100)
        LedgerReportTest.Post(A, 5, B, A, 900)
        LedgerReportTest.Post(A, 2, A, B, 200)
        If Customer Then frmLogin.FMain.MenuItemAccCustomer.PerformClick() Else frmLogin.FMain.MenuItemAccSupplier.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormLineReport).Single()
        Assert.That(Form.Tag, [Is].EqualTo(If(Customer, "CustomerStatementAccount", "StatementOfAccount")))
        Assert.That(Form.GrpPrint.Visible, [Is].True)
        Form.DateTimePickerFromDate.Value = Today.AddDays(-10)
        If Not Customer Then
            Answering(Sub() Form.ButtonPrint.PerformClick())
            Assert.That(Messages, [Is].EqualTo(Global_SelectCustomer_Message & ";"), "no ledger")
        End If
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, Name)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Assert.That(Form.GrdDtls.MaxRows, [Is].EqualTo(2), "shown")
        Answering(Sub() Form.ButtonPrint.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Box = Function(N As String) Form.Controls.Find(N, True).Single().Text
        If Customer Then
            ' Opening 500 Dr and 100 Dr before the range: 600 brought forward on the debit side.
            Assert.That(Shown(Form.GrdDtls), [Is].EqualTo("Brought Forward,600,0,;V5,0.0000,900.0000,-300;V2,200.0000,0.0000,-100"))
            Assert.That(Box("TxtTotalDebit") & "|" & Box("TxttotalCredit") & "|" & Box("txtClosingDebit") & "|" & Box("txtClosingCredit"), [Is].EqualTo("200.00|900.00||100.00"))
        Else
            ' Opening 500 Cr less 100 Dr before the range: 400 brought forward on the credit side.
            Assert.That(Shown(Form.GrdDtls), [Is].EqualTo("Brought Forward,0,400,;V5,0.0000,900.0000,-1300;V2,200.0000,0.0000,-1100"))
            Assert.That(Box("txtClosingDebit") & "|" & Box("txtClosingCredit"), [Is].EqualTo("|1,100.00"))
            ' Nothing dated in the range: refused, the grid cleared.
            Form.DateTimePickerToDate.Value = Today.AddDays(-8)
            Answering(Sub() Form.ButtonPrint.PerformClick())
            Assert.That(Messages, [Is].EqualTo("Records Not Found;"))
            Assert.That(Shown(Form.GrdDtls), [Is].EqualTo(String.Join(";", Enumerable.Repeat(",,,", 10))))
        End If
        Form.Dispose()
        Rows("delete from ELMEVEX_Acc_Posting where VoucherType='TST' and VoucherId=" & A & " returning Posting_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & A & "," & B & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CustomerStatementOfTwoSavedBillsClosedByEscape()
        ClientSession.InMessageLoop(AddressOf BillsJob)
    End Sub

    ''' <summary>The customer of two bills saved through Sales > Sales Invoice (DCReportTest.TwoBills: 354 last month, 236 today): its
    ''' statement lists both bills with the running balance and their total; Escape asks before the screen closes.</summary>
    Private Shared Sub BillsJob()
        Dim N = CStr(Now.Ticks), Ids = DCReportTest.TwoBills(N)
        LogIn()
        frmLogin.FMain.MenuItemAccCustomer.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormLineReport).Single()
        Form.DateTimePickerFromDate.Value = Today.AddMonths(-1).AddDays(-1)
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, "SB Customer " & N)
        Answering(Sub() Form.ButtonPrint.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Numbers = Rows("select coalesce(Prefix,'')||Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id in (" & String.Join(",", Ids) & ") order by Sales_Bill_Date").Split(";"c)
        Assert.That(Shown(Form.GrdDtls), [Is].EqualTo("Brought Forward,0,0,;" & Numbers(0) & ",354.0000,0,354;" & Numbers(1) & ",236.0000,0,590"), "the bills, earlier first")
        Assert.That(Form.Controls.Find("TxtTotalDebit", True).Single().Text, [Is].EqualTo("590.00"))
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {New KeyEventArgs(Keys.Escape)}), "No")
        Assert.That(Messages & Form.IsDisposed, [Is].EqualTo(Trim(Global_StrCloseMessage) & ";False"), "asked; No keeps it open")
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {New KeyEventArgs(Keys.Escape)}))
        Assert.That(Form.IsDisposed, [Is].True, "Yes closes it")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
