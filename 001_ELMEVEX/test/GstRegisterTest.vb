' The GST registers: Accounts > GST Register (FormVATCSTReport, Tag "VAT / CST Register"), GST Purchase / Sales Register
' (FormVATPurchaseReport, FormVATSalesReport) and GST Expense Report (FormVATCSTReport, Tag "JV_VATExpenseReport") show
' the documents of the company in the date range, one row per document with its tax by rate
' (USP_VATCST_Register_RdlcReport); HSN/SAC Import and HSN/SAC summary Report (FormHSNImportReport) sum the sales per
' HSN code, type of supply and unit (USP_HSNSACSummaryReport); GST Upload opens the GSTR 1 export. Each test dates its own documents on a day of its own.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class GstRegisterTest

    Private Shared Day As Date
    Private Shared Function Dt() As String
        Return "'" & Format(Day, "yyyy-MM-dd") & "'"
    End Function

    ''' <summary>A sales bill of Customer on Day with lines "product:amount:cgst%:sgst%:qty"; returns its id.</summary>
    Private Shared Function SalesBill(ByVal Customer As String, ByVal Net As Integer, ByVal Cancel As String, ByVal ParamArray Lines() As String) As String
        Dim Id = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Company_Id,Customer_Id,Net_Amount,Cancellation) select coalesce(max(Sales_Bill_Id),0)+1,9," & Dt() & "," & gblCompId & "," & Customer & "," & Net & ",'" & Cancel & "' from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        For Each L In Lines
            Dim p = L.Split(":"c)
            Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,Amount,GSTPer,SGSTPer,IGSTPer,Act_Qty) select coalesce(max(Sales_Bill_Detail_Id),0)+1," & Id & "," & p(0) & "," & p(1) & "," & p(2) & "," & p(3) & ",0," & p(4) & " from ELMEVEX_Sales_Bill_Detail returning Sales_Bill_Detail_Id")
        Next
        Return Id
    End Function

    ''' <summary>The viewer's rows of these columns (cells joined by ",", rows by ";"); closes the viewer.</summary>
    Private Shared Function Printed(ByVal Columns As String) As String
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        Viewer.Dispose()
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Split(","c).Select(Function(c) If(IsNumeric(r(c)), CStr(Val(r(c))), CStr(r(c)))))))
    End Function

    Private Shared Function Show(ByVal Form As Form) As String
        Answering(Sub() CType(Form.Controls.Find("ButtonShowReport", True).First(), Button).PerformClick())
        Return Messages
    End Function

    Private Shared Sub SetDates(ByVal Form As Form, ByVal D As Date)
        CType(Form.Controls.Find("DTPFrom", True).First(), DateTimePicker).Value = D
        CType(Form.Controls.Find("DTPTo", True).First(), DateTimePicker).Value = D
    End Sub

    <Test>
    Public Sub RegistersByRateAndSide()
        ClientSession.InMessageLoop(AddressOf RegisterJob)
    End Sub

    Private Shared Sub RegisterJob()
        LogIn()
        Day = New Date(1990, 1, 1).AddDays(Now.Ticks Mod 3000)
        Dim N = Now.Ticks.ToString
        Dim Cust = SalesOrderTest.NewCustomer("GR Cust " & N), Supp = ReceiptTest.NewLedger("GR Supp " & N)
        Dim Prod = OpeningStockTest.NewProductAndWarehouse("GR Item " & N)(0)
        SalesBill(Cust, 286, "N", Prod & ":200:9:9:2", Prod & ":50:0:0:1")
        SalesBill(Cust, 999, "Y", Prod & ":500:9:9:5")
        Dim Pur = Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,Supplier_Id,Company_Id,Net_Amount,CST_Amount) select coalesce(max(PurId),0)+1,'P" & N & "'," & Dt() & "," & Supp & "," & gblCompId & ",454,0 from Elmevex_PurchaseBill_Hdr returning PurId")
        For Each L In {"300,6,6", "100,9,9"}
            Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,Product_Details_Id,Amount,GSTPer,SGSTPer,IGSTPer) select coalesce(max(PurDtlId),0)+1," & Pur & "," & Prod & "," & L & ",0 from Elmevex_PurchaseBill_Dtl returning PurDtlId")
        Next
        Dim Cols = "PartyName,PurVat1,PurVat2,PurVatAmount1,PurVatAmount2,PurNonTaxAmount,PurTotal_VatAmount,SalesVat1,SalesVAT2,SalesVATAmount1,SalesVATAmount2,SalesNonTaxAmount,SalesTotal_VatAmount,TotalAmount"
        Dim PurRow = "GR Supp " & N & ",12,18,36,18,0,54,0,0,0,0,0,0,454", SalesRow = "GR Cust " & N & ",0,0,0,0,0,0,18,0,36,0,50,36,286"

        ' GST Register: both sides, the cancelled bill left out.
        Answering(Sub() frmLogin.FMain.MnuVatRegister.PerformClick())
        Assert.That(Messages, [Is].Empty, "opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormVATCSTReport).Single()
        Assert.That(Form.Tag & "," & Form.txtCompany.Text, [Is].EqualTo("VAT / CST Register," & Trim(gblCompDet.Company)))
        SetDates(Form, Day)
        Assert.That(Show(Form), [Is].Empty)
        Assert.That(Printed(Cols), [Is].EqualTo(PurRow & ";" & SalesRow), "purchase 300 at 12% and 100 at 18%; sales 200 at 18% and 50 untaxed")
        ' Refused: no company; and a day without documents.
        Form.txtCompany.Text = ""
        Assert.That(Show(Form), [Is].EqualTo("Please Enter the Company Name;"))
        Form.ButtonCancel.PerformClick()
        SetDates(Form, Day.AddDays(-1))
        Assert.That(Show(Form), [Is].EqualTo("Records Not Found;"))
        Form.Dispose()

        ' The purchase and the sales register: one side each.
        frmLogin.FMain.MnuVatPR.PerformClick()
        Dim PR = frmLogin.FMain.MdiChildren.OfType(Of FormVATPurchaseReport).Single()
        SetDates(PR, Day)
        Assert.That(Show(PR), [Is].Empty)
        Assert.That(Printed(Cols), [Is].EqualTo(PurRow))
        PR.Dispose()
        frmLogin.FMain.MnuVAT_SR.PerformClick()
        Dim SR = frmLogin.FMain.MdiChildren.OfType(Of FormVATSalesReport).Single()
        SetDates(SR, Day)
        Assert.That(Show(SR), [Is].Empty)
        Assert.That(Printed(Cols), [Is].EqualTo(SalesRow))
        SR.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ExpenseReportListsTaxedJournals()
        ClientSession.InMessageLoop(AddressOf ExpenseJob)
    End Sub

    Private Shared Sub ExpenseJob()
        LogIn()
        Day = New Date(1990, 1, 1).AddDays(Now.Ticks Mod 3000)
        Dim N = Now.Ticks.ToString
        Dim Party = ReceiptTest.NewLedger("GE Party " & N), Expense = ReceiptTest.NewLedger("GE Rent " & N), TaxLedger = ReceiptTest.NewLedger("GE Input GST " & N)
        Rows("insert into ELMEVEX_TAX_MST (Tax_Id,Tax_Code,Tax_Description,Tax_Percentage,LedgerId) select coalesce(max(Tax_Id),0)+1,'GE','GE " & N & "',18," & TaxLedger & " from ELMEVEX_TAX_MST returning Tax_Id")
        ' A journal with tax (rent 1000 + GST 180 to the party) and one without.
        For Each J In {New String() {Expense & ":1000:0", TaxLedger & ":180:0", Party & ":0:1180"}, New String() {Expense & ":70:0", Party & ":0:70"}}
            Dim Id = Rows("insert into tbl_Journal_Hdr (JournalId,JournalDate,CompanyId,TotalDebit) select coalesce(max(JournalId),0)+1," & Dt() & "," & gblCompId & "," & J(0).Split(":"c)(1) & "+" & If(J.Length = 3, "180", "0") & " from tbl_Journal_Hdr returning JournalId")
            For i = 0 To J.Length - 1
                Dim p = J(i).Split(":"c)
                Rows("insert into tbl_Journal_Dtl (JvDtlId,JournalId,Sl_No,LedgerId,DebitAmount,CreditAmount) select coalesce(max(JvDtlId),0)+1," & Id & "," & (i + 1) & "," & p(0) & "," & p(1) & "," & p(2) & " from tbl_Journal_Dtl returning JvDtlId")
            Next
        Next
        frmLogin.FMain.MnuVATExpenseReport.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormVATCSTReport).Single()
        Assert.That(Form.Tag & "," & Form.Text, [Is].EqualTo("JV_VATExpenseReport,GST Expense Report"))
        SetDates(Form, Day)
        Assert.That(Show(Form), [Is].Empty)
        Assert.That(Printed("PartyName,PurVat1,PurVatAmount1,PurNonTaxAmount,PurTotal_VatAmount,TotalAmount"), [Is].EqualTo("GE Party " & N & ",18,180,1000,180,1180"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub HsnSummaryPerCodeAndSupplyType()
        ClientSession.InMessageLoop(AddressOf HsnJob)
    End Sub

    Private Shared Sub HsnJob()
        LogIn()
        Day = New Date(1990, 1, 1).AddDays(Now.Ticks Mod 3000)
        Dim N = Now.Ticks.ToString, Hsn = "H" & N.Substring(N.Length - 7)
        Dim B2B = SalesOrderTest.NewCustomer("GH B2B " & N), B2C = SalesOrderTest.NewCustomer("GH B2C " & N)
        Rows("update ELMEVEX_CUSTOMER_MST set GSTNo='33ABCDE1234F1Z5' where Customer_Id=" & B2B & " returning Customer_Id")
        Dim Prod = OpeningStockTest.NewProductAndWarehouse("GH Item " & N)(0)
        Rows("update ELMEVEX_Product_Details_MST set PHSNCode='" & Hsn & "' where Product_Details_Id=" & Prod & " returning Product_Details_Id")
        SalesBill(B2B, 236, "N", Prod & ":200:9:9:2")
        SalesBill(B2B, 118, "N", Prod & ":100:9:9:1")
        SalesBill(B2C, 112, "N", Prod & ":100:6:6:4")
        For Each Item In {frmLogin.FMain.MenuItemHSNImportReport, frmLogin.FMain.MenuHSNSum, frmLogin.FMain.mnuHSNSACsummaryReport}
            Answering(Sub() Item.PerformClick())
            Assert.That(Messages, [Is].Empty, "opened")
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormHSNImportReport).Single()
            SetDates(Form, Day)
            Assert.That(Show(Form), [Is].Empty)
            Assert.That(Printed("PHSNCode,Descriptions,TypesOfSupply,TotalQty,TotalValue,TaxableAmt,CentralTaxAmt,StateTaxAmt,TotalTaxAmt"),
                        [Is].EqualTo(Hsn & ",GH Item " & N & ",B2B,3,354,300,27,27,54;" & Hsn & ",GH Item " & N & ",B2C,4,112,100,6,6,12"))
            Form.Dispose()
        Next
        ' GST Upload opens the GSTR 1 export (the workbook the portal takes).
        Answering(Sub() frmLogin.FMain.Menupayroll.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Assert.That(frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR1).Count, [Is].EqualTo(1), "GST Upload")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
