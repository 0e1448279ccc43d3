' The GST registers: Accounts > GST Register (FormVATCSTReport, Tag "VAT / CST Register"), GST Purchase / Sales Register
' (FormVATPurchaseReport, FormVATSalesReport) and GST Expense Report (FormVATCSTReport, Tag "JV_VATExpenseReport") show
' the documents of the company in the date range, one row per document with its tax by rate
' (USP_VATCST_Register_RdlcReport); HSN/SAC Import and HSN/SAC summary Report (FormHSNImportReport) sum the sales per
' HSN code, type of supply and unit (USP_HSNSACSummaryReport); GST Upload opens the GSTR 1 export. Each test reads the rows of its own documents.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class GstRegisterTest

    Private Shared Day As Date
    Private Shared Function Dt() As String
        Return "'" & Format(Day, "yyyy-MM-dd") & "'"
    End Function

    ''' <summary>The viewer's rows of these columns that hold Run (cells joined by ",", rows by ";"); closes the viewer.</summary>
    Private Shared Function Printed(ByVal Columns As String, Optional ByVal Run As String = "") As String
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        Viewer.Dispose()
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Split(","c).Select(Function(c) If(IsNumeric(r(c)), CStr(Val(r(c))), CStr(r(c)))))).Where(Function(r) r.Contains(Run)))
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
        ' A sales bill of 2 x 100 at 12% within the state and a purchase bill of 2 x 80 at 18%, saved today through their screens.
        Dim N = Now.Ticks.ToString
        SalesBillTest.SavedBill(N, 12, "33ABCDE1234F1Z5")
        PurchaseBillTest.SavedBill(N & "P", "2")
        Dim Cols = "PartyName,PurVat1,PurVat2,PurVatAmount1,PurVatAmount2,PurNonTaxAmount,PurTotal_VatAmount,SalesVat1,SalesVAT2,SalesVATAmount1,SalesVATAmount2,SalesNonTaxAmount,SalesTotal_VatAmount,TotalAmount"
        Dim PurRow = "PB Supplier " & N & "P,18,0,28.8,0,0,28.8,0,0,0,0,0,0,188.8", SalesRow = "SB Customer " & N & ",0,0,0,0,0,0,12,0,24,0,0,24,224"

        ' GST Register: both sides.
        Answering(Sub() frmLogin.FMain.MnuVatRegister.PerformClick())
        Assert.That(Messages, [Is].Empty, "opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormVATCSTReport).Single()
        Assert.That(Form.Tag & "," & Form.txtCompany.Text, [Is].EqualTo("VAT / CST Register," & Trim(gblCompDet.Company)))
        SetDates(Form, Today)
        Assert.That(Show(Form), [Is].Empty)
        Assert.That(Printed(Cols, N), [Is].EqualTo(PurRow & ";" & SalesRow), "purchase 160 at 18%: 28.80 tax; sales 200 at 12%: 24 tax, net 224")
        ' Refused: no company; and a day without documents.
        Form.txtCompany.Text = ""
        Assert.That(Show(Form), [Is].EqualTo("Please Enter the Company Name;"))
        Form.ButtonCancel.PerformClick()
        SetDates(Form, New Date(1950, 1, 1))
        Assert.That(Show(Form), [Is].EqualTo("Records Not Found;"))
        Form.Dispose()

        ' The purchase and the sales register: one side each.
        frmLogin.FMain.MnuVatPR.PerformClick()
        Dim PR = frmLogin.FMain.MdiChildren.OfType(Of FormVATPurchaseReport).Single()
        SetDates(PR, Today)
        Assert.That(Show(PR), [Is].Empty)
        Assert.That(Printed(Cols, N), [Is].EqualTo(PurRow))
        PR.Dispose()
        frmLogin.FMain.MnuVAT_SR.PerformClick()
        Dim SR = frmLogin.FMain.MdiChildren.OfType(Of FormVATSalesReport).Single()
        SetDates(SR, Today)
        Assert.That(Show(SR), [Is].Empty)
        Assert.That(Printed(Cols, N), [Is].EqualTo(SalesRow))
        Rows("update ELMEVEX_Sales_Bill_Header set Cancellation='Y' where Customer_Id=(select Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Name='SB Customer " & N & "') returning 1")
        Dim Shown = Show(SR)
        Assert.That(If(Shown = "", Printed(Cols, N), Shown), [Is].EqualTo("").Or.EqualTo("Records Not Found;"), "a cancelled bill is left out")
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
        ' Two bills of 2 x 100 saved through the sales bill screen: at 12% to a buyer with a GSTIN, at 18% to one without.
        Dim N = Now.Ticks.ToString
        SalesBillTest.SavedBill(N & "B", 12, "33ABCDE1234F1Z5")
        frmLogin.FMain.Dispose()
        SalesBillTest.SavedBill(N & "C", 18, "")
        For Each Item In {frmLogin.FMain.MenuItemHSNImportReport, frmLogin.FMain.MenuHSNSum, frmLogin.FMain.mnuHSNSACsummaryReport}
            Answering(Sub() Item.PerformClick())
            Assert.That(Messages, [Is].Empty, "opened")
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormHSNImportReport).Single()
            SetDates(Form, Today)
            Assert.That(Show(Form), [Is].Empty)
            Assert.That(Printed("PHSNCode,Descriptions,TypesOfSupply,TotalQty,TotalValue,TaxableAmt,CentralTaxAmt,StateTaxAmt,TotalTaxAmt", N),
                        [Is].EqualTo("8471,SB Item " & N & "B,B2B,2,224,200,12,12,24;8471,SB Item " & N & "C,B2C,2,236,200,18,18,36"))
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
