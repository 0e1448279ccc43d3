' Report > Custom Bill Print opens FormCustomSalesPrint (Tag R): Load lists the company's bills of a ledger dated within
' the range; Export PDF writes each ticked bill through its Crystal print (UspSalesBillPrintNewPELLELIA) as a PDF named by
' its number; no bill ticked, dates the wrong way round and a range with no bill are refused with their messages.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Runs in a single-threaded apartment because the test opens WinForms screens and drives them on
''' that thread.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CustomSalesPrintTest

    <Test>
    Public Sub TickedBillsExportedAsPdf()
        ' InMessageLoop runs PrintJob inside a message loop, so the screens' timers and dialogs
        ' can work while the steps run.
        ClientSession.InMessageLoop(AddressOf PrintJob)
    End Sub

    ''' <summary>A bill of the customer, Days ago, of one line: Qty of the product at Rate with 9% + 9% GST; returns its number.</summary>
    Friend Shared Function Bill(ByVal Customer As String, ByVal Product As String, ByVal Days As Integer, ByVal Qty As Integer, ByVal Rate As Integer) As String
        ' Both ids come from the same max(Sales_Bill_Id), so the bill number is always the new id
        ' plus 90000. For an empty table the id is 1 and the number is 90001. The amounts for 2 x
        ' 100 are: total 200, 18 in each 9% tax column, and net 236.
        Dim Id = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Company_Id,Customer_Id,Total_Amount,VAT_Amount,SGSTAmt,Net_Amount,PayMode,Cancellation)" &
                      " select isnull(max(Sales_Bill_Id),0)+1,isnull(max(Sales_Bill_Id),0)+90001,current_date-" & Days & "," & gblCompId & "," & Customer & "," & Qty * Rate & "," & Qty * Rate * 0.09 & "," & Qty * Rate * 0.09 & "," & Qty * Rate * 1.18 &
                      ",'Cash','N' from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        ' The detail row's Amount is the untaxed Qty x Rate. Both 9% columns are filled and IGST
        ' is 0, so the line carries intra-state tax only.
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,Act_Qty,Act_Rate,Amount,VAT_Percentage,SGSTPer,IGSTPer)" &
             " select isnull(max(Sales_Bill_Detail_Id),0)+1," & Id & "," & Product & "," & Qty & "," & Rate & "," & Qty * Rate & ",9,9,0 from ELMEVEX_Sales_Bill_Detail returning Sales_Bill_Detail_Id")
        ' The bill number is read back by its id, because the header insert returns only
        ' Sales_Bill_Id.
        Return Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id)
    End Function

    Private Shared Sub PrintJob()
        LogIn()
        ' The tick count makes the ledger and product names unique to this run, so lookups by name
        ' find only this test's rows.
        Dim Name = "CBP " & Now.Ticks
        Dim A = ReceiptTest.NewLedger(Name)
        Dim Product = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,ItemCode,Product_Details_Description,Active) select isnull(max(Product_Details_Id),0)+1,'" & Name & "','" & Name & " item','Y'" &
                           " from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' The insert selects one aggregate row, and the having clause drops it when an active base
        ' currency already exists. The Rupee row is therefore added only when none exists, and an
        ' existing one is left alone.
        Rows("insert into CurrencyMaster (CurrencyId,CurrencyCode,Currency,Active,BaseCurrency,EXCHANGE_RATE,CURRENCY_DECIMAL) select isnull(max(CurrencyId),0)+1,'INR','Rupee',1,'Y',1,'Paise' from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
        ' This bill is 30 days old, outside the 10-day range chosen below. It must not appear in
        ' the grid.
        Bill(A, Product, 30, 1, 50)
        ' One is 2 x 200 by the rule above, net 236. Two is 3 x 200 = 600, plus 54 + 54 tax, net
        ' 708.
        Dim One = Bill(A, Product, 5, 2, 100), Two = Bill(A, Product, 2, 3, 200)
        ' The company's logo, 8 x 4 with a red dot, saved through Masters > Company; the screen reads its print setting, on, when it opens.
        CompanyMasterTest.LogoSaved(ProductDetailsTest.Picture("cbplogo" & Now.Ticks, 8)).Dispose()
        ' The setting is 'Y' only while the menu opens the screen.
        Rows("update ELMEVEX_PARAMETERS_MST set ChkCompanylogo='Y' where Company_Id=" & gblCompId & " returning Company_Id")
        frmLogin.FMain.MenuItemCustomBillPrint.PerformClick()
        ' It is reset at once, so later screens read 'N' while this one keeps the value it read on
        ' opening.
        Rows("update ELMEVEX_PARAMETERS_MST set ChkCompanylogo='N' where Company_Id=" & gblCompId & " returning Company_Id")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCustomSalesPrint).Single()
        ' Tag R is the mode the Custom Bill Print menu gives the screen.
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        Form.DateTimePickerFromDate.Value = Today.AddDays(-10)
        Form.DateTimePickerToDate.Value = Today
        ' EnterLedger picks the ledger by name, so the report is limited to this test's customer.
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, Name)
        ' Answering runs the click while message boxes are answered. Messages then holds their
        ' texts, each followed by ";".
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Grid = Form.GrdDetails
        ' Cells reads columns 1 to 4 of a row by moving the grid's Row and Col cursor and reading
        ' Text. The result is number, date, ledger and net amount joined by commas.
        Dim Cells = Function(Row As Integer) String.Join(",", Enumerable.Range(1, 4).Select(Function(c)
                                                                                                 Grid.Row = Row : Grid.Col = c
                                                                                                 Return Grid.Text
                                                                                             End Function))
        ' Only One (5 days ago) and Two (2 days ago) fall between 10 days ago and today.
        Assert.That(Grid.MaxRows, [Is].EqualTo(2), "the two bills within the dates")
        ' Nets 236.00 and 708.00 follow from the worked amounts of Bill.
        Assert.That(Cells(1) & ";" & Cells(2), [Is].EqualTo(One & "," & LedgerReportTest.Day(5) & "," & Name & ",236.00;" & Two & "," & LedgerReportTest.Day(2) & "," & Name & ",708.00"))
        Answering(Sub() Form.ButtonExportPdf.PerformClick())
        ' Exporting with nothing ticked is refused before any file is written.
        Assert.That(Messages, [Is].EqualTo("Please Select the Bill;"), "none ticked")
        ' Column 5 is the tick column. Row 2 is bill Two, so only it is exported.
        Grid.Row = 2 : Grid.Col = 5 : Grid.Value = 1
        Dim Pdf = Function(No As String) pdf_Directory & "\" & No & ".pdf"
        ' Earlier PDFs of these numbers are deleted, so the existence checks below see only this
        ' export.
        For Each No In {One, Two}
            If IO.File.Exists(Pdf(No)) Then IO.File.Delete(Pdf(No))
        Next
        Answering(Sub() Form.ButtonExportPdf.PerformClick())
        Assert.That(Messages, [Is].EqualTo("PDF Exported to " & pdf_Directory & ";"))
        ' Bill One's file must be absent, since only row 2 was ticked.
        Assert.That(IO.File.Exists(Pdf(Two)) And Not IO.File.Exists(Pdf(One)), [Is].True, "the ticked bill's PDF only")
        ' The report data written for the print holds Two's line: quantity 3 and taxable 600.
        Assert.That(IO.File.ReadAllText(CryXmlPath & "\SalesBillPrint.xml"), Does.Contain(Name & " item").And.Contain("<Quantity>3.0000<").And.Contain("<taxableamt>600.0000<"), "its data")
        ' Code page 28591 maps each byte to one character, so the PDF's bytes can be searched as
        ' text. 708 in words is Seven Hundred Eight.
        Assert.That(Text.Encoding.GetEncoding(28591).GetString(IO.File.ReadAllBytes(Pdf(Two))), Does.Contain("RsInWords = Seven Hundred Eight  Only."), "the amount in words")
        ' The ISEWAY parameter is expected in the output, which shows the parameters still reach
        ' the report after its pictures are set.
        Assert.That(Text.Encoding.GetEncoding(28591).GetString(IO.File.ReadAllBytes(Pdf(Two))), Does.Contain("  ISEWAY = N"), "the parameters set after the pictures too")
        ' The expected value is the 8 by 4 logo saved above, with its ARGB red pixel.
        Assert.That(CompanyMasterTest.Carried(Text.Encoding.GetEncoding(28591).GetString(IO.File.ReadAllBytes(Pdf(Two))), "Logo"), [Is].EqualTo("8x4,ffff0000"), "its Logo names a file with the company's logo")
        IO.File.Delete(Pdf(Two))
        IO.File.Delete(CryXmlPath & "\SalesBillPrint.xml")
        ' A from date of tomorrow after a to date of today is refused before any query.
        Form.DateTimePickerFromDate.Value = Today.AddDays(1)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("From date should be less than to Todate;"))
        ' The range 60 to 40 days ago holds none of the bills made at 30, 5 and 2 days ago.
        Form.DateTimePickerFromDate.Value = Today.AddDays(-60) : Form.DateTimePickerToDate.Value = Today.AddDays(-40)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records not found;"))
        Form.Dispose()
        ' Details are deleted before their headers, then the product, the ledger and the company
        ' logo, so the test leaves no rows behind.
        Rows("delete from ELMEVEX_Sales_Bill_Detail where Product_Details_Id=" & Product & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Customer_Id=" & A & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Product & " returning Product_Details_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & A & " returning Customer_Id")
        Rows("update ELMEVEX_COMPANY_MST set Company_logo=null where Company_Id=" & gblCompId & " returning Company_Id")
        ' Disposing the main window ends the session that LogIn opened.
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub TickedBillMailedWithItsPdf()
        ClientSession.InMessageLoop(AddressOf MailJob)
    End Sub

    ''' <summary>A bill saved through Sales > Sales Invoice (2 x 100 at 18% = 236) to a customer with a mail id, ticked on Custom Bill
    ''' Print: Send Mail shows the mail panel with the bill's address and subject, Send puts the mail with the bill's PDF in the mail folder.</summary>
    Private Shared Sub MailJob()
        ' The address is made unique by the tick count, so the mail folder lookup below finds only
        ' this test's mail.
        Dim N = CStr(Now.Ticks), Address = "cbp" & N & "@example.com"
        ' SavedBill returns comma-separated text whose second field is the bill number.
        Dim No = SalesBillTest.SavedBill(N, 18, "33AAAAA1111A1Z5").Split(","c)(1)
        ' The customer saved by SavedBill is found by its name and given the mail id that Send
        ' Mail reads.
        Rows("update ELMEVEX_CUSTOMER_MST set EmailId='" & Address & "' where Customer_Name='SB Customer " & N & "' returning Customer_Id")
        frmLogin.FMain.MenuItemCustomBillPrint.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCustomSalesPrint).Single()
        ' A range of yesterday to today takes in the bill just saved.
        Form.DateTimePickerFromDate.Value = Today.AddDays(-1)
        Form.DateTimePickerToDate.Value = Today
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, "SB Customer " & N)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Form.GrdDetails.MaxRows, [Is].EqualTo(1), "the saved bill")
        Answering(Sub() Form.ButtonEmail.PerformClick())
        ' Messages and the panel's visibility are joined into one string. Nothing ticked gives the
        ' refusal and a hidden panel.
        Assert.That(Messages & Form.panelMail.Visible, [Is].EqualTo("Please Select the Bill;False"), "none ticked")
        Form.GrdDetails.Row = 1 : Form.GrdDetails.Col = 5 : Form.GrdDetails.Value = 1
        Answering(Sub() Form.ButtonEmail.PerformClick())
        ' With a bill ticked no message is shown, so the string starts with the panel's True.
        Assert.That(Messages & Form.panelMail.Visible & "," & Form.textBoxTo.Text & "," & Form.textBoxSubject.Text, [Is].EqualTo("True," & Address & ",RE : Sales Invoice"))
        ' The mail settings are pointed where CRMMailTest.Mails can read the sent mail.
        CRMMailTest.UseTheClientMailSettings()
        Answering(Sub() Form.buttonSend.PerformClick())
        ' Send first asks for confirmation, which is answered Yes, and then reports success.
        Assert.That(Messages, [Is].EqualTo("Do You Want Send Mail....?;Mail Sent Successfully;"))
        Dim Sent = CRMMailTest.Mails(Address)
        Assert.That(Sent.Length, [Is].EqualTo(1))
        ' The attachment is named by the bill number, like the exported PDF.
        Assert.That(Sent(0), Does.Contain("filename=" & No & ".pdf"))
        ' 236 in words is Two Hundred Thirty Six, matching 2 x 100 plus 18%.
        Assert.That(CRMMailTest.Attached(Sent(0), No & ".pdf"), Does.StartWith("%PDF").And.Contain("RsInWords = Two Hundred Thirty Six  Only."), "the bill's amount in words")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
