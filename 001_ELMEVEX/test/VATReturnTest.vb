' GST > VAT Returns opens FormVATReturn (Tag VAT Return): for the company and a date range, OK computes the period's tax
' (Usp_VATReturn_Report): the sales (cancelled bills left out) and the purchases per tax rate with a total row, written
' to VATReturn.xml for the report, and the purchase and reverse-charge (journals to a tax ledger) totals handed to the
' report as its parameters; an empty company is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class VATReturnTest

    <Test>
    Public Sub TaxOfThePeriodPerRate()
        ClientSession.InMessageLoop(AddressOf ReturnJob)
    End Sub

    Private Shared Sub ReturnJob()
        LogIn()
        ' A day of its own, long past, so that only this test's documents fall in the period.
        Dim Day = New Date(1980, 1, 1).AddDays(Now.Ticks Mod 5000), No = Now.Ticks Mod 100000000, Name = "VR " & No
        Dim Party = GSTR1ReportTest.NewParty(Name), Item = ItemReceiptTest.NewStoreAndItem(Name)
        ' Only the first bill counts in the sales table: 1000 at 9 and 9 gives CGST 90 and SGST
        ' 90, and 500 at 12 gives IGST 60, for totals of 1500, 90, 90, 60 and VAT 240; the second
        ' bill's 200 is absent.
        GSTR1ReportTest.NewBill(Party, No, Day, "N", "1000/9/9/0", "500/0/0/12")
        GSTR1ReportTest.NewBill(Party, No + 1, Day, "Y", "200/9/9/0")
        ' Only this purchase falls in the period, 400 at 5 giving 10 and 10; the other is dated
        ' the next day, after DTPTo.
        GSTR2ReportTest.NewPurchase(Party, Item, "V" & No, Day, 0, "400/5")
        GSTR2ReportTest.NewPurchase(Party, Item, "W" & No, Day.AddDays(1), 0, "700/18")
        ' A tax ledger with TaxCat CGST and TaxPer 9, which the journal below debits.
        Dim Tax = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,TaxCat,TaxPer) select coalesce(max(Customer_Id),0)+1,'CGST " & Name & "'," &
                       gblCompId & ",'Y',0,2,'CGST',9 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Dim Jv = Rows("insert into tbl_Journal_Hdr (JournalId,JournalNo,JournalDate,CompanyId) select coalesce(max(JournalId),0)+1,'VR" & No & "','" & Format(Day, "yyyy-MM-dd") & "'," & gblCompId &
                      " from tbl_Journal_Hdr returning JournalId")
        Dim Expense = GSTR1ReportTest.NewParty("Exp " & Name)
        ' Three lines, ids being the detail maximum plus 1, 2 and 3: the party is credited 1090,
        ' the tax ledger debited 90 and the expense debited 1000, which the report shows as
        ' Rev_TotAmt 1000 and Rev_VATAmt 90.
        Rows("insert into tbl_Journal_Dtl (JvDtlId,JournalId,LedgerId,DebitAmount,CreditAmount) select (select coalesce(max(JvDtlId),0) from tbl_Journal_Dtl)+X.n," & Jv & ",X.l,X.d,X.c" &
             " from (values (1," & Party & ",0,1090),(2," & Tax & ",90,0),(3," & Expense & ",1000,0)) X(n,l,d,c) returning JvDtlId")

        frmLogin.FMain.MnuVATReturns.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormVATReturn).Single()
        Assert.That(Form.Tag & "," & Form.txtCompany.Text, [Is].EqualTo("VAT Return," & Trim(gblCompDet.Company)))
        ' Both ends set on Day make the period a single day.
        Form.DTPFrom.Value = Day : Form.DTPTo.Value = Day
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Written As New DataSet
        Written.ReadXml(CryXmlPath & "\VATReturn.xml")
        ' Table(i) turns each row's six columns into numbers through Val, so blank or decimal text
        ' compares as plain numbers, and joins the rows with semicolons.
        Dim Table = Function(i As Integer) String.Join(";", Written.Tables(i).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", {"Rate", "TotalAmt", "CGSTAmt", "SGSTAmt", "IGSTAmt", "VATAmt"}.Select(Function(c) Val(Convert.ToString(r(c)))))))
        Assert.That(Table(0), [Is].EqualTo("12,500,0,0,60,60;18,1000,90,90,0,180;0,1500,90,90,60,240"), "sales per rate and in all")
        Assert.That(Table(1), [Is].EqualTo("5,400,10,10,0,20;0,400,10,10,0,20"), "purchases of the period")
        Dim Viewer = Application.OpenForms.OfType(Of frmCryReport).Single()
        ' The text of the first tab page's first control is matched against the report file name
        ' and the parameter values.
        Dim Words = Viewer.crv.Controls.OfType(Of TabControl).Single().TabPages(0).Controls(0).Text
        Assert.That(Words, Does.Contain("VATReturn1.rpt").And.Contain("Pur_TotAmt = 400").And.Contain("Pur_VATAmt = 20").And.Contain("Rev_TotAmt = 1000").And.Contain("Rev_VATAmt = 90"))
        Viewer.Dispose()

        ' An emptied company box is refused.
        Form.txtCompany.Text = ""
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"))

        ' Details are deleted before their headers, and the parties last, after the documents that
        ' name them.
        Rows("delete from tbl_Journal_Dtl where JournalId=" & Jv & " returning JvDtlId")
        Rows("delete from tbl_Journal_Hdr where JournalId=" & Jv & " returning JournalId")
        Rows("delete from Elmevex_PurchaseBill_Dtl where PurId in (select PurId from Elmevex_PurchaseBill_Hdr where Supplier_Id=" & Party & ") returning PurId")
        Rows("delete from Elmevex_PurchaseBill_Hdr where Supplier_Id=" & Party & " returning PurId")
        Rows("delete from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id in (select Sales_Bill_Id from ELMEVEX_Sales_Bill_Header where Customer_Id=" & Party & ") returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Customer_Id=" & Party & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Party & "," & Tax & "," & Expense & ") returning Customer_Id")
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Item.Split(","c)(1) & " returning Product_Details_Id")
        Rows("delete from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Id=" & Item.Split(","c)(0) & " returning Warehouse_Id")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
