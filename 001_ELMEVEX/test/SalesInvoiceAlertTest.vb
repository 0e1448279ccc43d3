' The Sales Invoice Alert at start: a user with "Sales Invoice Alert" ticked on Admin > User Registration gets
' FormSalesInvoiceAlert when the main window opens; it lists the sales bills of the last seven days
' (USP_Sales_Invoice_Alert) with what was received and credited against each and the balance.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesInvoiceAlertTest

    <Test>
    Public Sub AlertAtStartListsTheLastWeeksBillsWithTheirBalances()
        ClientSession.InMessageLoop(AddressOf AlertJob)
    End Sub

    Private Shared Sub AlertJob()
        Dim N = CStr(Now.Ticks)
        SalesBillTest.Masters(N)
        Dim Form As FormSalesBill = Nothing
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Save = Sub()
                       ClickToolbar(Form, "Save")
                       Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
                       Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
                       Form.Dispose()
                   End Sub
        ' Today's bill: 2 x 100 with 18% GST is 236, paid by cheque.
        Form = SalesBillTest.NewBill(N, "2")
        CType(Find("ComboBoxPayMode"), ComboBox).SelectedIndex = 2
        Find("TxtPaymentDetails").Text = "CHQ " & N
        Dim BillNo = Find("TextboxBillNo").Text
        Save()
        ' 100 of it received through Accounts > Receipt.
        Dim Bank = "SIA Bank " & N
        ReceiptTest.NewLedger(Bank)
        Answering(Sub() frmLogin.FMain.MenuItemPaymentReceipt.PerformClick())
        Dim Receipt = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentReceipt_Acc).Single()
        ClickToolbar(Receipt, "Add")
        ReceiptTest.EnterLedger(Receipt.TextBoxBank, Bank)
        ReceiptTest.EnterLedger(Receipt.txtLedger, "SB Customer " & N)
        Assert.That(Receipt.GridDetails.MaxRows, [Is].EqualTo(1), "the bill listed")
        Receipt.GridDetails.SetText(10, 1, "100")
        ClickToolbar(Receipt, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Receipt.Dispose()
        ' A bill of 3 x 100 (354) dated ten days back: older than the alert's week.
        Form = SalesBillTest.NewBill(N, "3")
        CType(Find("DateTimePickerBillDate"), DateTimePicker).Value = Today.AddDays(-10)
        Save()

        ' A user registered without the alert, then found again and edited to have it.
        Dim User = UserAdminTest.NewUser("SIA")
        Dim Code = Rows("select User_Code from ELMEVEX_User_Mst where User_Id = (select max(User_Id) from ELMEVEX_User_Mst)")
        User.Controls.Find("TextboxName", True).First().Text = "SIA " & Code.Substring(3)
        ClickToolbar(User, "Help")
        ClickToolbar(User, "Edit")
        CType(User.Controls.Find("cbkSalesInvAlert", True).First(), CheckBox).Checked = True
        ClickToolbar(User, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        User.Dispose()
        frmLogin.FMain.Dispose()

        LogIn(User:=Code, Password:="pw" & Code.Substring(3))
        Dim Alert = frmLogin.FMain.MdiChildren.OfType(Of FormSalesInvoiceAlert).Single()
        Dim Grid = Alert.GridsalesInvAlert
        Dim Listed As New List(Of String)
        For Row = 1 To Grid.MaxRows
            If SalesBillTest.Cell(Grid, 3, Row) = "SB Customer " & N Then
                Listed.Add(String.Join(",", Enumerable.Range(1, 10).Select(Function(Col) SalesBillTest.Cell(Grid, Col, Row))))
                Grid.Col = 1 : Grid.Row = Row
                Assert.That(Grid.BackColor, [Is].EqualTo(Color.PeachPuff), "a bill not on credit shaded as the legend")
            End If
        Next
        Assert.That(Listed, [Is].EqualTo({BillNo & "," & Today.ToString("dd/MM/yyyy") & ",SB Customer " & N & ",236.00,100.00,0.00,136.00,Cheque,CHQ " & N & ",Administrator"}),
                    "today's bill with its balance after the receipt, the older one left out")
        SalesBillTest.Press(Grid, Keys.Escape)
        Assert.That(Alert.IsDisposed, [Is].True, "Escape closes it")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
