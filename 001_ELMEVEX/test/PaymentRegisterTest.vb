' The register jobs: Accounts > Receipt Register / Payment Register open FormPaymentReport (Tags ReceiptRegisterReport /
' PaymentRegisterReport); Load lists the vouchers of the date range from USP_ReceiptRegister_Report /
' USP_PaymentRegister_Report into the receipt or payment grid, and Print hands those rows to the report viewer.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PaymentRegisterTest

    ''' <summary>
    ''' Shared because InMessageLoop takes a delegate with no arguments: the test case sets it
    ''' before RegisterJob runs, and it chooses the receipt or the payment tables, menu item and
    ''' grid.
    ''' </summary>
    Private Shared Receipt As Boolean

    ''' <summary>
    ''' Each run covers one register: True runs the Receipt Register, False runs the Payment
    ''' Register.
    ''' </summary>
    <TestCase(True), TestCase(False)>
    Public Sub RegisterListsItsVouchers(ByVal IsReceipt As Boolean)
        Receipt = IsReceipt
        ClientSession.InMessageLoop(AddressOf RegisterJob)
    End Sub

    Private Shared Sub RegisterJob()
        LogIn()
        ' Now.Ticks gives each run its own names, so the customer filter finds only this run's
        ' voucher and not ones left by earlier runs.
        Dim Name = "RG " & Now.Ticks, Bank = "RK " & Now.Ticks
        Dim Ledger = ReceiptTest.NewLedger(Name), BankId = ReceiptTest.NewLedger(Bank)
        Dim Id As String
        If Receipt Then
            ' Rows returns the id given back by the insert as text, and the id is the highest
            ' existing one plus one. On the receipt side the customer ledger goes on the detail
            ' line.
            Id = Rows("insert into ELMEVEX_PAYMENT_RECEIPT_HEADER (Payment_Receipt_Id,Payment_Receipt_No,Payment_Receipt_Date,Company_Id,Branch_Id,Mode_Of_Payment,Payment_Receipt_Amount,Mode_Of_Payment_No,Deposit_Bank_Id,Remarks) select coalesce(max(Payment_Receipt_Id),0)+1,0,current_date," & gblCompId & ",1,'Cheque',350,'CH9'," & BankId & ",'by cheque' from ELMEVEX_PAYMENT_RECEIPT_HEADER returning Payment_Receipt_Id")
            Rows("insert into ELMEVEX_Payment_Receipt_Detail (Payment_Receipt_Id,LedgerId,BillType,Sales_Bill_No,Bill_Amount_Paid) values (" & Id & "," & Ledger & ",'Against Bill','41',350) returning Payment_Receipt_Id")
        Else
            ' On the payment side the ledger goes on the header as Supplier_Id, and the bank goes
            ' in BankId rather than Deposit_Bank_Id.
            Id = Rows("insert into ELMEVEX_Bill_Payment_Header (Bill_Payment_Id,Bill_Payment_No,Bill_Payment_Date,Supplier_Id,Company_Id,Branch_Id,Mode_Of_Payment,Bill_Payment_Amount,Mode_Of_Payment_No,BankId,Remarks) select coalesce(max(Bill_Payment_Id),0)+1,0,current_date," & Ledger & "," & gblCompId & ",1,'Cheque',350,'CH9'," & BankId & ",'by cheque' from ELMEVEX_Bill_Payment_Header returning Bill_Payment_Id")
            Rows("insert into ELMEVEX_Bill_Payment_Detail (Bill_Payment_Detail_Id,Bill_Payment_Id,PO_Receipt_No,BillType,Pay_Now) select coalesce(max(Bill_Payment_Detail_Id),0)+1," & Id & ",'41','Against Bill',350 from ELMEVEX_Bill_Payment_Detail returning Bill_Payment_Id")
        End If
        If Receipt Then frmLogin.FMain.MenuItemReceiptRegister.PerformClick() Else frmLogin.FMain.MenuItemPaymentRegister.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentReport).Single()
        ' The two registers list their rows in different grids on the same form.
        Dim Grid = If(Receipt, Form.GrdDtl, Form.GridDetails)
        Form.TextBoxCustomer.Text = Name
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Assert.That(Grid.MaxRows, [Is].EqualTo(1), "the voucher listed")
        ' Range(3, 6) gives columns 3 to 8 of row 1. They are expected to hold the ledger name,
        ' bill 41, the amount twice, the bank, and cheque number CH9.
        Dim Cells = String.Join(",", Enumerable.Range(3, 6).Select(Function(c) CellText(Grid, c)))
        Assert.That(Cells, [Is].EqualTo(Name & ",41,350.0000,350.0000," & Bank & ",CH9"))
        Form.BtPrint.PerformClick()
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Assert.That(Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Count, [Is].EqualTo(1), "printed")
        Viewer.Dispose()
        Form.Dispose()
        ' The detail lines are deleted before their header, in both registers.
        If Receipt Then
            Rows("delete from ELMEVEX_Payment_Receipt_Detail where Payment_Receipt_Id=" & Id & " returning Payment_Receipt_Id")
            Rows("delete from ELMEVEX_PAYMENT_RECEIPT_HEADER where Payment_Receipt_Id=" & Id & " returning Payment_Receipt_Id")
        Else
            Rows("delete from ELMEVEX_Bill_Payment_Detail where Bill_Payment_Id=" & Id & " returning Bill_Payment_Id")
            Rows("delete from ELMEVEX_Bill_Payment_Header where Bill_Payment_Id=" & Id & " returning Bill_Payment_Id")
        End If
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Ledger & "," & BankId & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>
    ''' The spread reads a cell through its current Col and Row, so both are set first. Only row 1
    ''' is read.
    ''' </summary>
    Private Shared Function CellText(ByVal Grid As AxFPSpreadADO.AxfpSpread, ByVal Col As Integer) As String
        Grid.Col = Col : Grid.Row = 1
        Return Grid.Text
    End Function

End Class
End Namespace
