' The e-invoice jobs: E-Invoice > E invoice Generate, E-Credit Note Generate and Debit Note Generate open
' SalesEwayGenerateReport (Tag EInvoiceBill, ECreditNote, EDebitNote). Load lists the documents; E-Invoice Generate
' sends each ticked one to the portal (the TblApiConfig row Einvoice) and stores the IRN and acknowledgement it answers
' (SalesEinvoicesave); E-Invoice Cancel cancels the IRN at the portal (ECancel) and the document; every call is logged.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class EInvoiceGenerateTest

    ''' <summary>
    ''' Whole seconds of the clock, last 8 digits kept: 638820000005000000 ticks \ 10000000 =
    ''' 63882000000, Mod 100000000 = 82000000. Being Shared ReadOnly, it is computed once, so every
    ''' job in one run shares it in its names, item codes and GSTINs.
    ''' </summary>
    Private Shared ReadOnly N As String = (Now.Ticks \ 10000000 Mod 100000000).ToString
    ''' <summary>
    ''' The bills are dated here and not today, so Listed finds them by this date; it falls in the
    ''' fiscal year 2025-26 that Irn hashes.
    ''' </summary>
    Private Shared ReadOnly Day As New Date(2025, 5, 6)

    ''' <summary>A customer with this GSTIN and a bill to it of 2 x 100 (HSN 8471) with CGST and SGST 9%, dated Day (GSTPer the whole rate, as the
    ''' sales bill screen saves it); returns its id.</summary>
    Public Shared Function NewBill(ByVal Gstin As String) As String
        ' Each insert takes the next id as max+1 within its own select (isnull gives 1 on an empty
        ' table) and hands it back through "returning". The name joins N and the GSTIN, so two
        ' customers of one run still differ.
        Dim Cust = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,GSTNo,StateCode,Address1,City,Zip_Code)" &
            " select isnull(max(Customer_Id),0)+1,'EI Customer " & N & Gstin & "',1,'Y',0,'" & Gstin & "','33','1 Main Road','Chennai','600001' from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,PHSNCode,Active)" &
            " select isnull(max(Product_Details_Id),0)+1,'EI" & N & "','EI Item " & N & "','8471','Y' from ELMEVEX_Product_Details_Mst returning Product_Details_Id")
        ' Header totals agree with the detail line: 200 taxable, 18 in VAT_Amount and 18 in
        ' SGSTAmt (9% each), net 200 + 18 + 18 = 236. Sales_Bill_No goes in as 0; callers read the
        ' stored number back rather than assuming it.
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Type,Fiscal_Year,Sales_Bill_Date,Company_Id,Customer_Id,Total_Amount,VAT_Amount,SGSTAmt,IGSTAmt,Net_Amount,Cancellation,Distance)" &
            " select isnull(max(Sales_Bill_Id),0)+1,0,'R','" & gblFiscalYear & "','" & Day.ToString("yyyyMMdd") & "',1," & Cust & ",200,18,18,0,236,'N',0 from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        ' VAT_Percentage and SGSTPer hold the halves 9 and 9 of GSTPer 18, the split the header's
        ' two 18s come from.
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,Quantity,Act_Qty,Rate,Act_Rate,Amount,GSTPer,VAT_Percentage,SGSTPer,IGSTPer)" &
            " select isnull(max(Sales_Bill_Detail_Id),0)+1," & Bill & "," & Prod & ",2,2,100,100,200,18,9,9,0 from ELMEVEX_Sales_Bill_Detail returning Sales_Bill_Detail_Id")
        Return Bill
    End Function

    ''' <summary>Opens the screen from its menu item and lists the documents of Day, or of Dated (E-Invoice ticked: the e-invoiced ones).</summary>
    Public Shared Function Listed(ByVal Item As MenuItem, ByVal Generated As Boolean, Optional ByVal Form As Form = Nothing, Optional ByVal Dated As Date = Nothing) As Form
        ' A form passed in is listed again with new filters, without a second menu click.
        If Form Is Nothing Then
            Item.PerformClick()
            Form = frmLogin.FMain.MdiChildren.OfType(Of SalesEwayGenerateReport).Last()
        End If
        ' An omitted Dated is Date's Nothing (1 Jan 0001), which compares equal to Nothing, so Day
        ' is used.
        CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker).Value = If(Dated = Nothing, Day, Dated)
        CType(Form.Controls.Find("DateTimePickerToDate", True).First(), DateTimePicker).Value = If(Dated = Nothing, Day, Dated)
        ' Ticked lists the e-invoiced documents, unticked the pending ones; the jobs check a
        ' document moving from one list to the other.
        CType(Form.Controls.Find("ChkboxEinvoice", True).First(), CheckBox).Checked = Generated
        ' Button4 fills the grid; it is clicked inside Answering so any box it raises is answered,
        ' and callers read what it said from Messages.
        Answering(Sub() CType(Form.Controls.Find("Button4", True).First(), Button).PerformClick())
        Return Form
    End Function

    ''' <summary>The grid row (1-based) whose first cell keeps this document id; 0 when it is not listed.</summary>
    Public Shared Function RowOf(ByVal Form As Form, ByVal Id As String) As Integer
        ' The grid is late-bound through Object, so Row, Col, CellTag and MaxRows resolve at run
        ' time.
        Dim Grid As Object = Form.Controls.Find("AxfpSpread4", True).First()
        ' Data rows start at 1 (row 0 holds the heads, which HeadsJob reads); an empty grid skips
        ' the loop and gives 0.
        For r As Integer = 1 To Grid.MaxRows
            Grid.Row = r : Grid.Col = 1
            If Grid.CellTag = Id Then Return r
        Next
        Return 0
    End Function

    ''' <summary>Ticks the document's row and clicks the button; the OK/Cancel question is answered OK, the other boxes as Answering does.</summary>
    Public Shared Sub TickAndClick(ByVal Form As Form, ByVal Id As String, ByVal ButtonName As String)
        Dim Grid As Object = Form.Controls.Find("AxfpSpread4", True).First()
        ' Asserted first so a missing document fails as "listed" instead of RowOf's 0 writing into
        ' the head row.
        Assert.That(RowOf(Form, Id), [Is].GreaterThan(0), "listed")
        ' Column 13 is the tick; RowOf scans the grid again for the row.
        Grid.Row = RowOf(Form, Id) : Grid.Col = 13 : Grid.Text = "1"
        ' A Windows Forms timer ticks on the UI thread, and the message box's modal loop keeps
        ' dispatching it, so OK can be pressed while the button's click is still waiting on the
        ' box.
        Dim Ok As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Ok.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                    Dim B = f.Controls.OfType(Of Button).ToList()
                                    ' Only a two-button box with OK and Cancel is answered here;
                                    ' "&" is stripped so "&OK" still matches. Any other box is
                                    ' left to Answering.
                                    If f.GetType().Name = "MessageBoxForm" AndAlso B.Count = 2 AndAlso B.Any(Function(x) x.Text.Replace("&", "") = "Cancel") Then B.First(Function(x) x.Text.Replace("&", "") = "OK").PerformClick()
                                Next
                            End Sub
        Ok.Start()
        Answering(Sub() CType(Form.Controls.Find(ButtonName, True).First(), Button).PerformClick())
        ' Stopped once the click returns, so later boxes are no longer answered OK.
        Ok.Stop()
    End Sub

    ''' <summary>The IRN by the rule: SHA-256 hex of the seller's GSTIN, the document type, its number and fiscal year.</summary>
    Public Shared Function Irn(ByVal Typ As String, ByVal No As String) As String
        ' GSTIN, type, number and year are joined with no separator, e.g. "INV" and number 12 give
        ' the GSTIN followed by "INV122025-26".
        Dim Src = Rows("select TNGST from ELMEVEX_COMPANY_MST where Company_Id=1") & Typ & No & "2025-26"
        ' 32 hash bytes, each as two lowercase hex digits, make a 64-character string, the length
        ' EwayJob checks.
        Return String.Concat(System.Security.Cryptography.SHA256.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(Src)).Select(Function(b) b.ToString("x2")))
    End Function

    <Test>
    Public Sub BillGeneratedListedAndCancelled()
        ClientSession.InMessageLoop(AddressOf GenerateJob)
    End Sub

    Private Shared Sub GenerateJob()
        ' The program writes each request to jsobData1.json on the desktop, as on a desktop machine.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory, Environment.SpecialFolderOption.DoNotVerify))
        LogIn()
        ' Seven characters, the first four digits of N and four more make a 15-character GSTIN: N
        ' 82000000 gives "29BBBBB8200B1Z3". PadLeft keeps Substring from failing on an N shorter
        ' than 4 digits ("7" becomes "0007").
        Dim Id = NewBill("29BBBBB" & N.PadLeft(4, "0"c).Substring(0, 4) & "B1Z3")
        ' The stored number is needed because the expected IRN hashes it.
        Dim No = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id)
        Dim Form = Listed(frmLogin.FMain.Mnueinvoice, False)
        ' An empty Messages means listing raised no box.
        Assert.That(Messages, [Is].EqualTo(""))
        TickAndClick(Form, Id, "Button5")
        ' The space before ";" is part of the expected message.
        Assert.That(Messages, [Is].EqualTo("E-Invoice Generated Successfully. ;"))
        ' The IRN is recomputed by the rule and compared whole; the acknowledgement is checked
        ' only for its 15-character length.
        Assert.That(Rows("select Irn,length(AckNo),E_InvoiceStatus,CancelStatus,InvType from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Id),
                    [Is].EqualTo(Irn("INV", No) & ",15,Y,N,INV"), "the portal's IRN and acknowledgement stored")
        ' Two log rows in LogId order: "New" with no status or message when the request goes out,
        ' then "Edit" carrying status 1 and the success text.
        Assert.That(Rows("select Optype,status_code,SuccessMessage from tbl_Log_EInv_Eway where Trans_Id=" & Id & " and TR_Type='INV' order by LogId"),
                    [Is].EqualTo("New,,;Edit,1,E-Invoice Generated Successfully"), "the request and its answer logged")
        ' Listing the same form unticked must drop the bill from the pending list.
        Assert.That(RowOf(Listed(Nothing, False, Form), Id), [Is].EqualTo(0), "no longer listed as pending")

        Listed(Nothing, True, Form)
        Dim Grid As Object = Form.Controls.Find("AxfpSpread4", True).First()
        ' Column 14 of the e-invoiced list shows the IRN.
        Grid.Row = RowOf(Form, Id) : Grid.Col = 14
        Assert.That(Grid.Text, [Is].EqualTo(Irn("INV", No)), "listed with its IRN")
        TickAndClick(Form, Id, "ButtonInvoiceCancel")
        Assert.That(Messages, [Is].EqualTo("E-Invoice Cancelled Successfully;"))
        ' Cancel must mark both the stored IRN row and the bill itself.
        Assert.That(Rows("select E.CancelStatus,H.Cancellation from TBL_SALES_E_Invoice_E_WAY E,ELMEVEX_Sales_Bill_Header H where H.Sales_Bill_Id=E.SalesBillId and E.SalesBillId=" & Id),
                    [Is].EqualTo("Y,Y"), "IRN and bill cancelled")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BuyerWithoutGstinRefusedByThePortal()
        ClientSession.InMessageLoop(AddressOf RefusedJob)
    End Sub

    Private Shared Sub RefusedJob()
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory, Environment.SpecialFolderOption.DoNotVerify))
        LogIn()
        ' An empty GSTIN makes the portal refuse the bill with code 2172.
        Dim Id = NewBill("")
        Dim Form = Listed(frmLogin.FMain.Mnueinvoice, False)
        TickAndClick(Form, Id, "Button5")
        Assert.That(Messages, [Is].EqualTo("2172: Buyer GSTIN is not valid[];"))
        ' isnull turns a missing IRN into "", so "N," means status N and no IRN.
        Assert.That(Rows("select E_InvoiceStatus,isnull(Irn,'') from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Id), [Is].EqualTo("N,"), "nothing stored")
        ' A refusal's text lands in ErrorMessage of the "Edit" log row.
        Assert.That(Rows("select ErrorMessage from tbl_Log_EInv_Eway where Trans_Id=" & Id & " and Optype='Edit'"), [Is].EqualTo("2172: Buyer GSTIN is not valid"))
        Assert.That(RowOf(Listed(Nothing, False, Form), Id), [Is].GreaterThan(0), "still pending")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CreditNoteGenerated()
        ClientSession.InMessageLoop(AddressOf CreditNoteJob)
    End Sub

    Private Shared Sub CreditNoteJob()
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory, Environment.SpecialFolderOption.DoNotVerify))
        LogIn()
        Dim Bill = NewBill("29CCCCC" & N.PadLeft(4, "0"c).Substring(0, 4) & "C1Z3")
        ' Return_id and Return_no both take the new id R.Id; the header is one unit of the bill's
        ' two: 100 + 9 + 9 = 118.
        Dim Id = Rows("insert into tbl_Item_return_customer_header (Return_id,Return_no,Return_date,CNType,Sales_id,company_id,Branch_id,Customer_id,Total_Amount,VAT_Amount,SGSTAmt,Net_Amount,Fiscal_Year)" &
            " select R.Id,R.Id,'" & Day.ToString("yyyyMMdd") & "','AgstRef'," & Bill & ",1,1,H.Customer_Id,100,9,9,118,'" & gblFiscalYear & "'" &
            " from ELMEVEX_Sales_Bill_Header H,(select isnull(max(Return_id),0)+1 as Id from tbl_Item_return_customer_header) R where H.Sales_Bill_Id=" & Bill & " returning Return_id")
        ' The line as the credit note screen saves it from the bill's line: GSTPer the whole rate, CGSTPer and SGSTPer its halves.
        Rows("insert into tbl_Item_return_customer_detail (Return_Dtl_Id,Return_id,Product_Details_Id,Return_Qty,Rate,Amount,GSTPer,CGSTPer,SGSTPer,IGSTPer)" &
            " select isnull(max(Return_Dtl_Id),0)+1," & Id & ",(select Product_Details_Id from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id=" & Bill & "),1,100,100,18,9,9,0 from tbl_Item_return_customer_detail returning Return_Dtl_Id")
        ' The credit note menu opens the same screen type, so Listed and TickAndClick work
        ' unchanged.
        Dim Form = Listed(frmLogin.FMain.MnuCrNote, False)
        Dim Sent = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "jsobData1.json")
        ' Deleted first so the file read afterwards holds only this request; File.Delete does not
        ' throw on a missing file, and the folder exists from above.
        IO.File.Delete(Sent)
        TickAndClick(Form, Id, "Button5")
        Assert.That(Messages, [Is].EqualTo("E-Invoice Generated Successfully. ;"))
        ' One unit at 100 and 18% sends CGST and SGST of 9 each.
        Assert.That(IO.File.ReadAllText(Sent), Does.Contain("""GstRt"":18.0,").And.Contain("""CgstAmt"":9.0,").And.Contain("""SgstAmt"":9.0,"), "the note's line sent at 18%: CGST 9 and SGST 9")
        ' The IRN rule is applied to the note's Return_no with type CRN.
        Assert.That(Rows("select E.Irn,R.CN_Einvoice_Staus from TBL_SALES_E_Invoice_E_WAY E,tbl_Item_return_customer_header R where R.Return_id=E.SalesBillId and E.InvType='CRN' and R.Return_id=" & Id),
                    [Is].EqualTo(Irn("CRN", Rows("select Return_no from tbl_Item_return_customer_header where Return_id=" & Id)) & ",Y"), "the credit note's IRN stored")
        Assert.That(RowOf(Listed(Nothing, True, Form), Id), [Is].GreaterThan(0), "listed as e-invoiced")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub DebitNoteGeneratedAndCancelled()
        ClientSession.InMessageLoop(AddressOf DebitNoteJob)
    End Sub

    Private Shared Sub DebitNoteJob()
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory, Environment.SpecialFolderOption.DoNotVerify))
        LogIn()
        ' A debit note of 500 (no goods, no tax) to a party with a GSTIN, numbered by the server.
        Dim Party = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,GSTNo,StateCode,Address1,City,Zip_Code)" &
            " select isnull(max(Customer_Id),0)+1,'DN Party " & N & "',1,'Y',0,'29DDDDD" & N.PadLeft(4, "0"c).Substring(0, 4) & "D1Z3','29','2 Hill Road','Bengaluru','560001' from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        ' The note goes in numbered 0, and the IRN check reads the stored Debit_Note_No back.
        Dim Id = Rows("insert into ELMEVEX_DEBIT_NOTE_HEADER (Debit_Note_Id,Debit_Note_No,Debit_Note_Date,Supplier_Id,Company_Id,Branch_Id,Remarks)" &
            " select isnull(max(Debit_Note_Id),0)+1,0,'" & Day.ToString("yyyyMMdd") & "'," & Party & ",1,1,'Rate difference' from ELMEVEX_DEBIT_NOTE_HEADER returning Debit_Note_Id")
        Rows("insert into ELMEVEX_DEBIT_NOTE_DETAIL (Debit_Note_Detail_Id,Debit_Note_Id,PurId,Narration,Debit_Note_Amount)" &
            " select isnull(max(Debit_Note_Detail_Id),0)+1," & Id & ",0,'Rate difference',500 from ELMEVEX_DEBIT_NOTE_DETAIL returning Debit_Note_Detail_Id")
        Dim Form = Listed(frmLogin.FMain.MnuDebitNote, False)
        ' Messages joined with the caption expects no box and the debit note caption, proving the
        ' menu opened that variant.
        Assert.That(Messages & CType(Form.Controls.Find("LabelCaption", True).First(), Label).Text, [Is].EqualTo("E-Debit Note Generate"))
        TickAndClick(Form, Id, "Button5")
        Assert.That(Messages, [Is].EqualTo("E-Invoice Generated Successfully. ;"))
        Assert.That(Rows("select E.Irn,D.DN_Einvoice_Staus from TBL_SALES_E_Invoice_E_WAY E,ELMEVEX_DEBIT_NOTE_HEADER D where D.Debit_Note_Id=E.SalesBillId and E.InvType='DBN' and D.Debit_Note_Id=" & Id),
                    [Is].EqualTo(Irn("DBN", Rows("select Debit_Note_No from ELMEVEX_DEBIT_NOTE_HEADER where Debit_Note_Id=" & Id)) & ",Y"), "the debit note's IRN stored")
        ' A generated note must leave the pending list and appear in the e-invoiced one.
        Assert.That(RowOf(Listed(Nothing, False, Form), Id), [Is].EqualTo(0), "no longer pending")
        Assert.That(RowOf(Listed(Nothing, True, Form), Id), [Is].GreaterThan(0), "listed as e-invoiced")
        TickAndClick(Form, Id, "ButtonInvoiceCancel")
        Assert.That(Messages, [Is].EqualTo("E-Invoice Cancelled Successfully;"))
        Assert.That(Rows("select E.CancelStatus,D.Cancellation from TBL_SALES_E_Invoice_E_WAY E,ELMEVEX_DEBIT_NOTE_HEADER D where D.Debit_Note_Id=E.SalesBillId and E.InvType='DBN' and D.Debit_Note_Id=" & Id),
                    [Is].EqualTo("Y,Y"), "IRN and debit note cancelled")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BillWithTransportGetsItsEwayBill()
        ClientSession.InMessageLoop(AddressOf EwayJob)
    End Sub

    ''' <summary>A bill at 12% saved through the sales bill screen with road transport over 85 km on its Eway Bill Details tab:
    ''' E invoice Generate sends its line at 12% (CGST 6 + SGST 6 of 200) and its transport, and stores the e-way bill the
    ''' portal gives with the IRN.</summary>
    Private Shared Sub EwayJob()
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory, Environment.SpecialFolderOption.DoNotVerify))
        ' The first field is used as the bill's id and the second as its number, which the
        ' request's "No" must match.
        Dim Bill = SalesBillTest.SavedBill("EI" & Now.Ticks, 12, "29FFFFF" & N.PadLeft(4, "0"c).Substring(0, 4) & "F1Z3").Split(","c), Id = Bill(0)
        Dim Sent = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "jsobData1.json")
        IO.File.Delete(Sent)
        ' Listed by Today: this bill is saved through the screen, not dated Day.
        Dim Form = Listed(frmLogin.FMain.Mnueinvoice, False, Nothing, Today)
        TickAndClick(Form, Id, "Button5")
        ' A bill with transport answers with the combined e-invoice and e-way bill message.
        Assert.That(Messages, [Is].EqualTo("E-Invoice/EWay bill Generated Successfully ;"))
        ' Only lengths are checked: a 12-character e-way bill number and a 64-character IRN, with
        ' Ewaybilltype IRN and both statuses Y.
        Assert.That(Rows("select length(EwbNo),Ewaybilltype,E_WaybillStatus,E_InvoiceStatus,length(Irn) from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Id),
                    [Is].EqualTo("12,IRN,Y,Y,64"), "the e-way bill given with the IRN stored")
        Dim Request = IO.File.ReadAllText(Sent)
        ' 6% of 200 is 12, so each of CGST and SGST is sent as 12.0 under a GstRt of 12.
        Assert.That(Request, Does.Contain("""No"":""" & Bill(1) & """").And.Contain("""GstRt"":12.0,").And.Contain("""CgstAmt"":12.0,").And.Contain("""SgstAmt"":12.0,"), "the line sent at 12%")
        ' Transport values go out as JSON strings, the distance as "85".
        Assert.That(Request, Does.Contain("""TransMode"":""1""").And.Contain("""Distance"":""85""").And.Contain("""VehNo"":""TN09AB1234""").And.Contain("""VehType"":""R"""), "sent by road over 85 km")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub PlainListHeadedAgainAfterTheEInvoicedOne()
        ClientSession.InMessageLoop(AddressOf HeadsJob)
    End Sub

    ''' <summary>E-Invoice ticked heads columns 16 and 18 as generated; unticked they read as the cancel's again, 16 still shown (the cancelled list fills it).</summary>
    Private Shared Sub HeadsJob()
        LogIn()
        ' Listed ticked first, so the heads are set for e-invoiced documents before the unticked
        ' listing sets them back.
        Dim Form = Listed(frmLogin.FMain.Mnueinvoice, True)
        Listed(Nothing, False, Form)
        Dim Grid As Object = Form.Controls.Find("AxfpSpread4", True).First()
        Grid.Row = 0 : Grid.Col = 16
        ' Row 0 holds the heads; ColHidden is read for the current column, 16.
        Dim Heads As String = Grid.Text & "," & Grid.ColHidden
        Grid.Col = 18
        Assert.That(Messages & Heads & "," & Grid.Text, [Is].EqualTo("Cancelled Date,False,Cancelled By"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
