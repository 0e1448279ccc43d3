' GST > GSTR 2 (Purchase) opens FormGSTR (Tag GSTR Report): for the company, a supplier and the bill dates, OK shows the
' purchase bills (USP_GSTR_Report: one row per bill and tax rate, the supplier's invoice no and date) with the number
' of invoices, their value and cess (each bill once) and the number of suppliers, or with Excel ticked writes them to a
' workbook saved where the save dialog says; an empty company, or nothing in the filter, is refused.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The save dialog and the forms are driven on an STA thread.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class GSTR2ReportTest

    ''' <summary>A purchase bill of Day from Supplier (invoice Inv) of the item Item ("warehouse,product"), cess Cess, lines
    ''' "amount/GST%" as the purchase bill screen saves them (GSTPer the rate, VAT_Percentage and SGSTPer half of it each,
    ''' IGSTPer all of it; the bill the supplier's state code, its CGST and SGST when that is the company's, else its IGST); returns its id.</summary>
    Friend Shared Function NewPurchase(ByVal Supplier As String, ByVal Item As String, ByVal Inv As String, ByVal Day As Date, ByVal Cess As Integer, ByVal ParamArray Lines() As String) As String
        ' Each line such as "1000/18" becomes {amount, GST rate}.
        Dim L = Lines.Select(Function(s) s.Split("/"c).Select(Function(v) Val(v)).ToArray()).ToArray()
        ' For "1000/18" and "400/12" with cess 10: Tax = 180 + 48 = 228, and Net = 1400 + 228 + 10
        ' = 1638. For "300/5" with no cess, Net = 315.
        Dim Tax = L.Sum(Function(x) x(0) * x(1) / 100), Net = L.Sum(Function(x) x(0)) + Tax + Cess
        ' Rows returns the count as text, so Intra is true only when the supplier's StateCode
        ' matches the company's.
        Dim Intra = Rows("select count(*) from ELMEVEX_CUSTOMER_MST C join ELMEVEX_COMPANY_MST M on M.StateCode=C.StateCode where C.Customer_Id=" & Supplier & " and M.Company_Id=" & gblCompId) = "1"
        ' The header as the purchase bill screen leaves it: every column filled ("" / 0 / now), then this bill's values.
        Dim Id = Rows("insert into Elmevex_PurchaseBill_Hdr select (jsonb_populate_record(null::Elmevex_PurchaseBill_Hdr, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
                      " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_purchasebill_hdr') || jsonb_build_object('purid'," &
                      "(select coalesce(max(PurId),0)+1 from Elmevex_PurchaseBill_Hdr),'purdate','" & Format(Day, "yyyy-MM-dd") & "','purinvno','" & Inv & "','purinvdate','" & Format(Day, "yyyy-MM-dd") &
                      "','supplier_id'," & Supplier & ",'warehouse_id'," & Item.Split(","c)(0) & ",'company_id'," & gblCompId & ",'branch_id'," & gblBranchId &
                      ",'currency_id',(select min(CurrencyId) from CurrencyMaster where BaseCurrency='Y'),'exchange_rate',1,'total_amount'," & L.Sum(Function(x) x(0)) & ",'exciseamt'," & Cess &
                      ",'net_amount'," & Net & ",'netamt'," & Net & ",'finyear','" & gblFiscalYear & "','statecode',(select StateCode from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Supplier &
                      "),'vat_amount'," & If(Intra, Tax / 2, 0) & ",'vatamt'," & If(Intra, Tax / 2, 0) & ",'sgstamt'," & If(Intra, Tax / 2, 0) & ",'igstamt'," & If(Intra, 0, Tax) & "))).* returning PurId")
        For Each x In L
            ' Each line gets quantity 1, rate and amount equal to the line amount, and the product
            ' id, which is the second part of Item.
            Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,Product_Details_Id,Act_Qty,Act_Rate,Amount,Discount_Amount,GSTPer,VAT_Percentage,SGSTPer,IGSTPer) select coalesce(max(PurDtlId),0)+1," &
                 Id & "," & Item.Split(","c)(1) & ",1," & x(0) & "," & x(0) & ",0," & x(1) & "," & x(1) / 2 & "," & x(1) / 2 & "," & x(1) & " from Elmevex_PurchaseBill_Dtl returning PurDtlId")
        Next
        Return Id
    End Function

    <Test>
    Public Sub PurchaseBillsPerRateCountedOnce()
        ClientSession.InMessageLoop(AddressOf ShowJob)
    End Sub

    Private Shared Sub ShowJob()
        LogIn()
        Dim No = Now.Ticks Mod 100000000, Name = "G2 " & No
        ' The base currency if none (the bill help shows the bill's currency).
        Rows("insert into CurrencyMaster (CurrencyId,CurrencyCode,Currency,Active,BaseCurrency,EXCHANGE_RATE) select isnull(max(CurrencyId),0)+1,'INR','Rupee',1,'Y',1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
        ' Group 23 puts the party under the supplier help. Item comes back as "warehouse,product".
        Dim Party = GSTR1ReportTest.NewParty(Name, 23), Item = ItemReceiptTest.NewStoreAndItem(Name)
        ' Bill A is dated today and bill B yesterday, so the date filters below can separate them.
        NewPurchase(Party, Item, "A" & No, Today, 10, "1000/18", "400/12")
        NewPurchase(Party, Item, "B" & No, Today.AddDays(-1), 0, "300/5")
        frmLogin.FMain.MnuGSTRReport.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormGSTR).Single()
        Assert.That(Form.Tag & "," & Form.txtCompany.Text, [Is].EqualTo("GSTR Report," & Trim(gblCompDet.Company)))
        Form.DateTimePickerFromDate.Value = Today.AddDays(-1) : Form.DateTimePickerToDate.Value = Today
        ReceiptTest.EnterLedger(Form.txtCustomer, Name)
        Assert.That(Form.txtCustomer.Tag, [Is].EqualTo(Val(Party)), "the supplier picked through its help (Group_Id 23)")

        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        ' Both days are covered: 2 invoices worth 1638 + 315 = 1953. The cess of 10 is counted
        ' once, although bill A has two rows.
        Assert.That(GSTR1ReportTest.Shown("PO_Receipt_No", "Supplier_Name", "GSTNo", "PlaceofSupply", "Rate", "TaxableValue", "CessAmount", "Net_Amount"),
                    [Is].EqualTo("NoofInv = 2 TotalAmt = 1953 NoofCus = 1 CessAmt = 10|GSTR_DS_USP_GSTR_Report|" &
                                 "B" & No & "," & Name & ",33AAAAA0000A1Z5,33-Tamil Nadu,5.0000,300.0000,0.0000,315.0000;" &
                                 "A" & No & "," & Name & ",33AAAAA0000A1Z5,33-Tamil Nadu,12.0000,400.0000,10.0000,1638.0000;" &
                                 "A" & No & "," & Name & ",33AAAAA0000A1Z5,33-Tamil Nadu,18.0000,1000.0000,10.0000,1638.0000"))
        ' Index 1 filters on the from date alone, which picks out bill B. The index is set back to
        ' 0 afterwards so that the later steps use the range.
        Form.ComboBoxDateType.SelectedIndex = 1 : Form.DateTimePickerFromDate.Value = Today.AddDays(-1)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(GSTR1ReportTest.Shown("PO_Receipt_No"), [Is].EqualTo("NoofInv = 1 TotalAmt = 315 NoofCus = 1 CessAmt = 0|GSTR_DS_USP_GSTR_Report|B" & No), "On: the from date alone")
        Form.ComboBoxDateType.SelectedIndex = 0

        Form.DateTimePickerFromDate.Value = Today : Form.DateTimePickerToDate.Value = Today
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        ' Today alone gives bill A's two rows but one invoice, 1638.
        Assert.That(GSTR1ReportTest.Shown("PO_Receipt_No"), [Is].EqualTo("NoofInv = 1 TotalAmt = 1638 NoofCus = 1 CessAmt = 10|GSTR_DS_USP_GSTR_Report|A" & No & ";A" & No), "the dates")
        ' With the from date unticked, the bill picked by invoice is shown whatever the dates; its
        ' help takes PurNo and puts PurId in the Tag.
        Form.ChkFromDate.Checked = False
        ReceiptTest.EnterLedger(Form.txtInvoiceNo, Rows("select PurNo from Elmevex_PurchaseBill_Hdr where PurInvNo='B" & No & "'"))
        Assert.That(Form.txtInvoiceNo.Tag, [Is].EqualTo(Val(Rows("select PurId from Elmevex_PurchaseBill_Hdr where PurInvNo='B" & No & "'"))), "the bill picked through its help")
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(GSTR1ReportTest.Shown("PO_Receipt_No"), [Is].EqualTo("NoofInv = 1 TotalAmt = 315 NoofCus = 1 CessAmt = 0|GSTR_DS_USP_GSTR_Report|B" & No), "one bill, any date")

        ' Both Text and Tag are cleared so that the invoice filter is dropped.
        Form.txtInvoiceNo.Text = "" : Form.txtInvoiceNo.Tag = "" : Form.ChkFromDate.Checked = True
        Form.DateTimePickerFromDate.Value = Today.AddDays(-5) : Form.DateTimePickerToDate.Value = Today.AddDays(-2)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "no bill in the dates")
        Form.txtCompany.Text = ""
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"))

        ' Deletion runs from details to headers to supplier, then the item and the warehouse that
        ' NewStoreAndItem made.
        Rows("delete from Elmevex_PurchaseBill_Dtl where PurId in (select PurId from Elmevex_PurchaseBill_Hdr where Supplier_Id=" & Party & ") returning PurId")
        Rows("delete from Elmevex_PurchaseBill_Hdr where Supplier_Id=" & Party & " returning PurId")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Party & " returning Customer_Id")
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Item.Split(","c)(1) & " returning Product_Details_Id")
        Rows("delete from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Id=" & Item.Split(","c)(0) & " returning Warehouse_Id")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>A supplier made through the supplier master (Sundry Creditors, the group 23 the supplier help lists) and
    ''' its bill saved through the purchase invoice screen: the help finds the supplier, the report shows the bill.</summary>
    <Test>
    Public Sub SupplierAndBillFromTheirScreens()
        ClientSession.InMessageLoop(AddressOf ScreensJob)
    End Sub

    Private Shared Sub ScreensJob()
        LogIn()
        ' The GSTIN is built from the last four digits of Ticks.
        Dim N = CStr(Now.Ticks), Name = "PB Supplier " & N, Gstin = "33PBSUP" & Right(N, 4) & "P1Z5"
        PurchaseBillTest.SupplierFromMaster(Name, Gstin)
        ' The quantity "2" gives the bill 2 × 80 at 18%: 160 + 28.8 = 188.8.
        Dim PurId = PurchaseBillTest.SavedBill(N, "2")

        frmLogin.FMain.MnuGSTRReport.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormGSTR).Single()
        Form.DateTimePickerFromDate.Value = Today : Form.DateTimePickerToDate.Value = Today
        ReceiptTest.EnterLedger(Form.txtCustomer, Name)
        ' The Tag must equal the bill's Supplier_Id, so the help and the bill name the same
        ' ledger.
        Assert.That(Form.txtCustomer.Text & "," & Form.txtCustomer.Tag, [Is].EqualTo(Name & "," & Rows("select Supplier_Id from Elmevex_PurchaseBill_Hdr where PurId=" & PurId)),
                    "the supplier help finds the supplier the master saved, the bill's supplier")
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Assert.That(GSTR1ReportTest.Shown("PO_Receipt_No", "Supplier_Name", "GSTNo", "Rate", "TaxableValue", "Net_Amount"),
                    [Is].EqualTo("NoofInv = 1 TotalAmt = 188.8 NoofCus = 1 CessAmt = 0|GSTR_DS_USP_GSTR_Report|INV" & N & "," & Name & "," & Gstin & ",18.0000,160.0000,188.8000"),
                    "the bill of 2 x 80 at 18%")

        ' Only the bill's rows are deleted here.
        Rows("delete from Elmevex_PurchaseBill_Dtl where PurId=" & PurId & " returning PurId")
        Rows("delete from Elmevex_PurchaseBill_Hdr where PurId=" & PurId & " returning PurId")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ExportedToExcel()
        ClientSession.InMessageLoop(AddressOf ExcelJob)
    End Sub

    Private Shared Sub ExcelJob()
        LogIn()
        Dim No = Now.Ticks Mod 100000000, Name = "G2X " & No
        Dim Party = GSTR1ReportTest.NewParty(Name, 23), Item = ItemReceiptTest.NewStoreAndItem(Name)
        NewPurchase(Party, Item, "A" & No, Today, 10, "1000/18", "400/12")
        frmLogin.FMain.MnuGSTRReport.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormGSTR).Single()
        Form.DateTimePickerFromDate.Value = Today : Form.DateTimePickerToDate.Value = Today
        ReceiptTest.EnterLedger(Form.txtCustomer, Name)
        Form.chkExcel.Checked = True
        Dim Book = IO.Path.Combine(IO.Path.GetTempPath(), "gstr2" & No)
        ' The workbook is saved at Book, and the test opens Book & ".xlsx".
        GSTR1ReportTest.SavingAs(Book, Sub() Answering(AddressOf Form.ButtonShowReport.PerformClick))
        Assert.That(Messages, [Is].EqualTo("Report Exported Successfully;"))
        Dim Rows2 = GSTR1ReportTest.Sheet(Book, "GSTIN/UIN of Supplier", 9).Split(";"c).Select(Function(r) r.Split(","c)).ToArray()
        ' The fourth cell of each row is left out of the comparison. The totals are 1 supplier, 1
        ' invoice, 1638, taxable 1400 and cess 10. The cess shows on the first rate row only.
        Assert.That(String.Join(";", Rows2.Select(Function(r) String.Join(",", r.Take(3).Concat(r.Skip(4))))), [Is].EqualTo("1,,1,1638,,,1400,10;" &
                    "33AAAAA0000A1Z5," & Name & ",A" & No & ",1638,33-Tamil Nadu,12,400,10;33AAAAA0000A1Z5," & Name & ",A" & No & ",1638,33-Tamil Nadu,18,1000,"),
                    "totals (suppliers, invoices, value, taxable, cess), then a row per rate, the cess once")
        IO.File.Delete(Book & ".xlsx")

        Rows("delete from Elmevex_PurchaseBill_Dtl where PurId in (select PurId from Elmevex_PurchaseBill_Hdr where Supplier_Id=" & Party & ") returning PurId")
        Rows("delete from Elmevex_PurchaseBill_Hdr where Supplier_Id=" & Party & " returning PurId")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Party & " returning Customer_Id")
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Item.Split(","c)(1) & " returning Product_Details_Id")
        Rows("delete from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Id=" & Item.Split(","c)(0) & " returning Warehouse_Id")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
