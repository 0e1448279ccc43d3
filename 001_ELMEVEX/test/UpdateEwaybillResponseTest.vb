' The Update E Way Bill Response job: GST > Update E Way Bill Response opens FormUpdateEwaybillResponse; a sales bill is
' found by its help (Search), and the e-way bill number, date and validity entered are stored through
' UpdateEwayBillResponse into the bill's TBL_SALES_E_Invoice_E_WAY row; a number stored for another bill is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class UpdateEwaybillResponseTest

    ''' <summary>
    ''' Single throws when the menu click left no form of this type or more than one open, so the
    ''' job disposes a form before calling this again.
    ''' </summary>
    Private Shared Function Opened() As FormUpdateEwaybillResponse
        frmLogin.FMain.MenuUpdateEWayBillResponse.PerformClick()
        Return frmLogin.FMain.MdiChildren.OfType(Of FormUpdateEwaybillResponse).Single()
    End Function

    ''' <summary>
    ''' After Help the form holds the searched bill, which the customer check right after a search
    ''' relies on.
    ''' </summary>
    Private Shared Sub Search(ByVal Form As Form, ByVal BillNo As String)
        EwayBillDetailsTest.Find(Of TextBox)(Form, "TextBoxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
    End Sub

    <Test>
    Public Sub ResponseCheckedStoredFoundAgainDuplicateRefused()
        ClientSession.InMessageLoop(AddressOf ResponseJob)
    End Sub

    Private Shared Sub ResponseJob()
        LogIn()
        ' The first comma field of NewBill's text is used as the SalesBillId in SQL and the second
        ' is typed as the bill number; two bills let the second one try the first one's e-way
        ' number.
        Dim Bill = EwayBillDetailsTest.NewBill().Split(","c), Other = EwayBillDetailsTest.NewBill().Split(","c)
        Dim Form = Opened()
        Dim EwbNo = EwayBillDetailsTest.Find(Of TextBox)(Form, "TextBoxEwbNo")
        Dim EwbDt = EwayBillDetailsTest.Find(Of DateTimePicker)(Form, "DateTimePickerEwbDt")
        Dim ValidTill = EwayBillDetailsTest.Find(Of DateTimePicker)(Form, "DateTimePickerEwbValidTill")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Bill No;"))

        Search(Form, Bill(1))
        Assert.That(EwayBillDetailsTest.Find(Of TextBox)(Form, "TextBoxCustomer").Text, [Is].EqualTo("Eway Cust " & Bill(1)))
        ' Five digits are refused, since twelve are required.
        EwbNo.Text = "12345"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the 12 digit Eway Bill No;"))
        ' "3" plus the ticks modulo 10^11 padded to eleven digits always gives twelve digits and
        ' never a leading zero, e.g. ticks ending in 00000012345 give 300000012345.
        Dim Number = "3" & (Now.Ticks Mod 100000000000L).ToString("00000000000")
        EwbNo.Text = Number
        EwbDt.Value = New Date(2026, 3, 10)
        ' Set one day before the bill date, so the order check refuses it; the day after then
        ' saves.
        ValidTill.Value = New Date(2026, 3, 9)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Valid Till Date should not be before the Eway Bill Date;"))
        ValidTill.Value = New Date(2026, 3, 11)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The stored dates come back as eight-digit year-month-day text and the status as Y.
        Assert.That(Rows("select EwbNo,EwbDt,EwbValidTill,E_WaybillStatus from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Bill(0)),
                    [Is].EqualTo(Number & ",20260310,20260311,Y"))

        Search(Form, Other(1))
        EwbNo.Text = Number
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Eway Bill No " & Number & " is already stored for another bill;"))
        ' Empty: the refused save wrote no row for the other bill.
        Assert.That(Rows("select EwbNo from TBL_SALES_E_Invoice_E_WAY where InvType='INV' and SalesBillId=" & Other(0)), [Is].Empty)
        Form.Dispose()

        ' A fresh form shows the values are read back from the table, not left over in the old
        ' controls.
        Form = Opened()
        Search(Form, Bill(1))
        Assert.That(EwayBillDetailsTest.Find(Of TextBox)(Form, "TextBoxEwbNo").Text, [Is].EqualTo(Number), "found again")
        Assert.That(EwayBillDetailsTest.Find(Of DateTimePicker)(Form, "DateTimePickerEwbValidTill").Value, [Is].EqualTo(New Date(2026, 3, 11)))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
