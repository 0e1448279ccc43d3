' Update E Invoice Response (FormUpdateEInvoiceResponse) stores an IRN and acknowledgement entered for a bill; the API
' Response Log (FormEInvoiceLogDetail) lists the portal requests logged by the e-invoice screen, by voucher.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class EInvoiceResponseTest

    ''' <summary>
    ''' Searches nested controls too; First throws when no control has that name.
    ''' </summary>
    Private Shared Function Find(ByVal Form As Form, ByVal Name As String) As Control
        Return Form.Controls.Find(Name, True).First()
    End Function

    <Test>
    Public Sub ResponseEnteredStoredWrongIrnRefused()
        ClientSession.InMessageLoop(AddressOf ResponseJob)
    End Sub

    ''' <summary>Picks the bill through the screen's help: its number typed into the bill number box, F2.</summary>
    Private Shared Sub Pick(ByVal Form As Form, ByVal Id As String)
        Find(Form, "TextBoxBillNo").Text = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id)
        OpeningStockTest.F2(Form, "TextBoxBillNo")
    End Sub

    Private Shared Sub ResponseJob()
        ' The full tick count makes both bills and their customer unique; the expected customer
        ' name "SB Customer " & N shows it is carried into the bill.
        Dim N = CStr(Now.Ticks)
        Dim Id = SalesBillTest.SavedBill(N, 12, "29DDDDD1234D1Z3").Split(","c)(0)
        ' A second bill of the same buyer, to try the same IRN on it.
        Dim Other = SalesBillTest.SavedBill(N & "B", 12, "29DDDDD1234D1Z3").Split(","c)(0)
        frmLogin.FMain.MenuUpdateEInvoiceResponse.PerformClick()
        ' Single throws unless exactly one such screen is open.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormUpdateEInvoiceResponse).Single()
        ' Saving before any bill is picked must ask for one.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Bill No;"))
        ' A bill with no response yet (its AckDt is NULL), as its help gives it.
        Pick(Form, Id)
        ' The Tag keeps the picked bill's id; IRN and acknowledgement must be empty, joined
        ' without separator.
        Assert.That(Find(Form, "TextBoxBillNo").Tag & "," & Find(Form, "TextBoxCustomer").Text & "," & Find(Form, "TextBoxIrn").Text & Find(Form, "TextBoxAckNo").Text,
                    [Is].EqualTo(Id & ",SB Customer " & N & ","), "the bill picked loads")
        ' Four characters, short of the required 64.
        Find(Form, "TextBoxIrn").Text = "12AB"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the 64 character IRN;"))
        ' 56 "a" plus the id padded to 8 digits make 64 characters and differ per bill: id 57
        ' gives "aaa…a00000057".
        Dim Irn = New String("a"c, 56) & Id.PadLeft(8, "0"c)
        Find(Form, "TextBoxIrn").Text = Irn
        Find(Form, "TextBoxAckNo").Text = "112510012345678"
        CType(Find(Form, "DateTimePickerAckDt"), DateTimePicker).Value = New Date(2025, 5, 7)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Style 103 prints dd/mm/yyyy, so 7 May 2025 reads "07/05/2025".
        Assert.That(Rows("select Irn,AckNo,convert(varchar(10),AckDt,103),E_InvoiceStatus from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Id),
                    [Is].EqualTo(Irn & ",112510012345678,07/05/2025,Y"))

        Pick(Form, Other)
        Find(Form, "TextBoxIrn").Text = Irn
        Find(Form, "TextBoxAckNo").Text = "112510012345679"
        ClickToolbar(Form, "Save")
        ' Reusing the first bill's IRN on another bill is refused.
        Assert.That(Messages, [Is].EqualTo("This IRN is already stored for another bill;"))
        ' The refused bill keeps no IRN and status N.
        Assert.That(Rows("select isnull(Irn,''),E_InvoiceStatus from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Other), [Is].EqualTo(",N"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub LogListedByVoucher()
        ClientSession.InMessageLoop(AddressOf LogJob)
    End Sub

    Private Shared Sub LogJob()
        LogIn()
        Dim Id = EInvoiceGenerateTest.NewBill("29EEEEE1234E1Z3")
        Dim No = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id)
        ' Two entries of this bill's request, as the e-invoice screen logs them (EInvoiceLogSave), today.
        Dim Log As New DataSet
        Dim T = Log.Tables.Add("tbl_Log_EInv_Eway")
        For Each c In {"ReqId", "RequestUrl", "JsonReq", "JsonRes", "Etype", "status_code", "ErrorMessage", "SuccessMessage", "Company_Id", "RequestBy", "RequestDate", "TR_Type", "Trans_Id", "Optype"}
            T.Columns.Add(c)
        Next
        ' Two rows as logged: "New" when sent, then "Edit" with status 0 and the portal's error,
        ' both dated gDate.
        T.Rows.Add(Id, "http://localhost/portal/einvoice/generate", "{}", "", "Einvoice", "", "", "", 1, 1, DtToYMD(gDate), "INV", Id, "New")
        T.Rows.Add(Id, "http://localhost/portal/einvoice/generate", "{}", "{""status_cd"":""0""}", "Einvoice", "0", "2172: Buyer GSTIN is not valid", "", 1, 1, DtToYMD(gDate), "INV", Id, "Edit")
        ' Val reads the service's answer as a number; anything not numeric gives 0 and fails.
        Assert.That(Val(New WovenServ.WovenService().EInvoiceLogSave(GetXMLDoc(Log))), [Is].GreaterThan(0), "logged")

        frmLogin.FMain.MenuItemEInvoiceLogDetail.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormEInvoiceLogDetail).Single()
        CType(Find(Form, "Cmbpaymentmode"), ComboBox).SelectedIndex = 1
        Find(Form, "TextboxBillNo").Text = No
        Answering(Sub() CType(Find(Form, "ButtonShowReport"), Button).PerformClick())
        Dim Grid As Object = Find(Form, "GridDetails")
        ' No box and two grid rows: both entries of the bill are listed.
        Assert.That(Messages & Grid.MaxRows, [Is].EqualTo("2"))
        ' Row 2 is the "Edit" entry; columns 2, 4 and 10 hold the voucher number, the type and the
        ' error message.
        Grid.Row = 2 : Grid.Col = 2
        Dim Voucher = Grid.Text
        Grid.Col = 4
        Dim Typ = Grid.Text
        Grid.Col = 10
        Assert.That(Voucher & "," & Typ & "," & Grid.Text, [Is].EqualTo(No & ",INV,2172: Buyer GSTIN is not valid"))

        ' A number with no logged requests.
        Find(Form, "TextboxBillNo").Text = "999999999"
        Answering(Sub() CType(Find(Form, "ButtonShowReport"), Button).PerformClick())
        Assert.That(Messages, [Is].EqualTo("No Record Found;"), "no requests of that voucher")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
