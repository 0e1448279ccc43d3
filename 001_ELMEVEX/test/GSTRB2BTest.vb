' The GSTR sales and purchase summaries (Accounts menu): GSTR B2B Summary opens FormGSTRB2B, GSTR B2C Summary
' FormGSTRB2C (both USP_GSTR1_Report: one row per bill and tax rate, B2B of the buyers with a GSTIN, B2C of those
' without; the viewer or an Excel book), GSTR Buyer Report
' FormGSTRBuyerReport (Usp_GSTRBuyer_Report: sales bill lines per HSN code) and GSTR Seller Report FormGSTRSellerReport
' (Usp_GSTRSeller_Report: purchase bill lines per HSN code, a bill saved through the purchase invoice screen).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class GSTRB2BTest

    Private Shared N, Buyer, Hsn1, Hsn2, SalesBill, SalesBillNo As String

    ''' <summary>A buyer (Sundry Debtors; GSTIN, Karnataka), two products (HSN codes Hsn1, Hsn2), and a sales bill
    ''' of today with 2 x 500 of the first at CGST 9 + SGST 9 and 1 x 200 of the second at 2.5 + 2.5.</summary>
    Private Shared Sub Documents()
        N = CStr(Now.Ticks)
        Buyer = ReceiptTest.NewLedger("GB " & N)
        Rows("update ELMEVEX_CUSTOMER_MST set GSTNo='29GB" & Right(N, 6) & "', StateId=3, Group_Id=(select Group_Id from ELMEVEX_AccGroup_Mst where GroupName='Sundry Debtors') where Customer_Id=" & Buyer & " returning Customer_Id")
        Hsn1 = "84" & Right(N, 6) : Hsn2 = "85" & Right(N, 6)
        Dim Product = Function(Hsn As String) Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,ItemCode,Product_Details_Description,PHSNCode,Active)" &
                                                   " select coalesce(max(Product_Details_Id),0)+1,'G" & Hsn & "','GST item " & Hsn & "','" & Hsn & "','Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        Dim P1 = Product(Hsn1), P2 = Product(Hsn2)
        SalesBill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Company_Id,Customer_Id,StateId,Total_Amount,Net_Amount,Cancellation)" &
                         " select coalesce(max(Sales_Bill_Id),0)+1,0,current_date,'R'," & gblCompId & "," & Buyer & ",3,1200,1390,'N' from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        SalesBillNo = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & SalesBill)
        For Each L In {P1 & ",2,1000,9,9", P2 & ",1,200,2.5,2.5"}
            Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,Act_Qty,Amount,VAT_Percentage,SGSTPer)" &
                 " select coalesce(max(Sales_Bill_Detail_Id),0)+1," & SalesBill & "," & L & " from ELMEVEX_Sales_Bill_Detail returning Sales_Bill_Detail_Id")
        Next
    End Sub

    Private Shared Sub Remove()
        Rows("delete from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id=" & SalesBill & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & SalesBill & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Product_Details_MST where PHSNCode in ('" & Hsn1 & "','" & Hsn2 & "') returning Product_Details_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Buyer & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>Opens the screen from its menu item (no message) and checks its Tag; the date range is today.</summary>
    Private Shared Function Open(Of T As Form)(ByVal Item As MenuItem, ByVal Tag As String) As T
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "the screen opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of T).Single()
        Assert.That(Form.Tag, [Is].EqualTo(Tag))
        For Each Picker In {"DateTimePickerFromDate", "DateTimePickerToDate"}
            CType(Form.Controls.Find(Picker, True).First(), DateTimePicker).Value = Today
        Next
        Return Form
    End Function

    ''' <summary>Show pressed: no message; the report viewer it opened, its parameters and the Columns of its rows
    ''' (cells joined by ",", rows by ";", only the rows where Key is Value when Key is given).</summary>
    Private Shared Function Shown(ByVal Form As Form, ByVal Columns As String, Optional ByVal Key As String = "", Optional ByVal Value As String = "") As String
        Answering(AddressOf CType(Form.Controls.Find("ButtonShowReport", True).First(), Button).PerformClick)
        Assert.That(Messages, [Is].Empty)
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Report = Viewer.ReportViewer1.LocalReport
        Dim Params = CType(Report.GetType().GetProperty("Parameters", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Report), IEnumerable(Of KeyValuePair(Of String, String)))
        Dim Table = Report.DataSources.Single().Value
        Dim Text = String.Join(",", Params.Select(Function(p) p.Key & "=" & p.Value)) & "|" &
                   String.Join(";", Table.Rows.Cast(Of DataRow).Where(Function(r) Key = "" OrElse CStr(r(Key)) = Value).Select(Function(r) String.Join(",", Columns.Split(","c).Select(Function(c) CStr(r(c))))))
        Viewer.Dispose()
        Return Text
    End Function

    <Test>
    Public Sub B2BSummaryShownAndExported()
        ClientSession.InMessageLoop(AddressOf B2BJob)
    End Sub

    Private Shared Sub B2BJob()
        ' A bill at 12% to a buyer without a GSTIN, saved through the sales bill screen (which logs in).
        Dim W = CStr(Now.Ticks)
        SalesBillTest.SavedBill(W, 12, "")
        Documents()
        Dim Form = Open(Of FormGSTRB2B)(frmLogin.FMain.MenuItemGSTRB2BSummary, "GSTRB2B Summary")
        ReceiptTest.EnterLedger(Form.txtCustomer, "GB " & N)
        Assert.That(Shown(Form, "GSTNo,Customer_Name,Sales_Bill_No,PlaceofSupply,Rate,TaxableValue,Net_Amount"), [Is].EqualTo(
                    "NoofInv=1,TotalAmt=1390,NoofCus=1,CessAmt=0|" &
                    "29GB" & Right(N, 6) & ",GB " & N & "," & SalesBillNo & ",29-Karnataka,5.0000,200.0000,1390.0000;" &
                    "29GB" & Right(N, 6) & ",GB " & N & "," & SalesBillNo & ",29-Karnataka,18.0000,1000.0000,1390.0000"))

        Form.chkExcel.Checked = True
        Dim Book = IO.Path.Combine(IO.Path.GetTempPath(), "b2b" & N)
        GSTR1ReportTest.SavingAs(Book, Sub() Answering(AddressOf Form.ButtonShowReport.PerformClick))
        Assert.That(Messages, [Is].Empty)
        Using Wb As New ClosedXML.Excel.XLWorkbook(Book & ".xlsx")
            Dim Sheet = Wb.Worksheets.First()
            Dim Cells = Function(Row As Integer, Cols As Integer()) String.Join(",", Cols.Select(Function(c) Sheet.Cell(Row, c).GetFormattedString()))
            Assert.That(Cells(4, {1, 3, 5}) & ";" & Cells(6, {1, 2, 3, 7, 8}) & ";" & Cells(7, {3, 7, 8}), [Is].EqualTo(
                        "1,1,1,390.00;29GB" & Right(N, 6) & ",GB " & N & "," & SalesBillNo & ",5.00,200.00;" & SalesBillNo & ",18.00,1,000.00"), "the summary and its rows")
        End Using
        IO.File.Delete(Book & ".xlsx")

        ' A buyer without a GSTIN is no B2B buyer: its bill of today is not listed.
        Form.chkExcel.Checked = False
        ReceiptTest.EnterLedger(Form.txtCustomer, "SB Customer " & W)
        Answering(AddressOf Form.ButtonShowReport.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "no B2B rows for a buyer without a GSTIN")
        ReceiptTest.EnterLedger(Form.txtCustomer, "GB " & N)

        ' Nothing to show: an empty company is refused; a day without this buyer's bills has no rows.
        Form.chkExcel.Checked = False
        Form.txtCompany.Text = ""
        Answering(AddressOf Form.ButtonShowReport.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"))
        Form.ButtonCancel.PerformClick()
        ReceiptTest.EnterLedger(Form.txtCustomer, "GB " & N)
        Form.DateTimePickerFromDate.Value = Today.AddDays(-1) : Form.DateTimePickerToDate.Value = Today.AddDays(-1)
        Answering(AddressOf Form.ButtonShowReport.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"))
        Remove()
    End Sub

    <Test>
    Public Sub B2CSummaryShown()
        ClientSession.InMessageLoop(AddressOf B2CJob)
    End Sub

    Private Shared Sub B2CJob()
        ' A bill at 12% (2 x 100) to a buyer without a GSTIN, saved through the sales bill screen (which logs in).
        Dim W = CStr(Now.Ticks)
        Dim Walkin = SalesBillTest.SavedBill(W, 12, "").Split(","c)(0)
        Dim WalkinNo = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Walkin)
        Documents()
        Dim Form = Open(Of FormGSTRB2C)(frmLogin.FMain.MenuItemB2CSummary, "GSTRB2C Summary")
        Assert.That(Shown(Form, "Customer_Name,Sales_Bill_No,Rate,TaxableValue", "Sales_Bill_Id", Walkin).Split("|"c)(1), [Is].EqualTo(
                    "SB Customer " & W & "," & WalkinNo & ",12.0000,200.0000"), "the bill to the buyer without a GSTIN")
        Assert.That(Shown(Form, "Customer_Name", "Sales_Bill_Id", SalesBill).Split("|"c)(1), [Is].Empty, "the bill to the buyer with a GSTIN is B2B")

        Form.chkExcel.Checked = True
        Dim Book = IO.Path.Combine(IO.Path.GetTempPath(), "b2c" & N)
        GSTR1ReportTest.SavingAs(Book, Sub() Answering(AddressOf Form.ButtonShowReport.PerformClick))
        Assert.That(Messages, [Is].Empty)
        Using Wb As New ClosedXML.Excel.XLWorkbook(Book & ".xlsx")
            Dim Sheet = Wb.Worksheets.First()
            Dim RowsOf = Function(Name As String) String.Join(";", Sheet.RowsUsed().Where(Function(r) r.Cell(2).GetString() = Name).Select(Function(r) r.Cell(3).GetString() & "," & r.Cell(7).GetFormattedString() & "," & r.Cell(8).GetFormattedString()))
            Assert.That(RowsOf("SB Customer " & W) & "|" & RowsOf("GB " & N), [Is].EqualTo(WalkinNo & ",12.00,200.00|"), "the B2C bill's row in the book, not the B2B one")
        End Using
        IO.File.Delete(Book & ".xlsx")
        Remove()
    End Sub

    <Test>
    Public Sub BuyerReportByHsnCode()
        ClientSession.InMessageLoop(AddressOf BuyerJob)
    End Sub

    Private Shared Sub BuyerJob()
        LogIn()
        Documents()
        Dim Form = Open(Of FormGSTRBuyerReport)(frmLogin.FMain.MenuItemGSTRBuyerReport, "GSTR Buyer Report")
        ReceiptTest.EnterLedger(Form.txtBuyerName, "GB " & N)
        Dim Columns = "Customer_Name,GSTNo,Sales_Bill_No,PHSNCode,Rate,Quantity,TaxableValue,CGSTAmt,SGSTAmt,IGSTAmt,TotalAmount"
        Assert.That(Shown(Form, Columns), [Is].EqualTo("|GB " & N & ",29GB" & Right(N, 6) & "," & SalesBillNo & "," & Hsn1 & ",18.0000,2.0000,1000.0000,90.00,90.00,0.00,1180.0000;" &
                                                       "GB " & N & ",29GB" & Right(N, 6) & "," & SalesBillNo & "," & Hsn2 & ",5.0000,1.0000,200.0000,5.00,5.00,0.00,210.0000"))
        Form.TextBoxHsnCode.Text = Hsn2
        Assert.That(Shown(Form, "PHSNCode,TotalAmount"), [Is].EqualTo("|" & Hsn2 & ",210.0000"), "only that HSN code")
        Form.TextBoxHsnCode.Text = "0" & Hsn2
        Answering(AddressOf Form.ButtonShowReport.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "an HSN code this buyer was not billed")
        Remove()
    End Sub

    <Test>
    Public Sub SellerReportByHsnCode()
        ClientSession.InMessageLoop(AddressOf SellerJob)
    End Sub

    Private Shared Sub SellerJob()
        ' 2 x 80 at 18% from a supplier in the company's state, saved through the purchase invoice screen; its item under an HSN code.
        LogIn()
        N = CStr(Now.Ticks) : Hsn1 = "84" & Right(N, 6)
        PurchaseBillTest.SavedBill(N, "2")
        Rows("update ELMEVEX_Product_Details_MST set PHSNCode='" & Hsn1 & "' where ItemCode='PBI" & N & "' returning Product_Details_Id")
        Dim Form = Open(Of FormGSTRSellerReport)(frmLogin.FMain.MenuItemGSTRSellerReport, "GSTR Seller Report")
        ReceiptTest.EnterLedger(Form.txtSeller, "PB Supplier " & N)
        Assert.That(Shown(Form, "Supplier_Name,PurInvNo,PHSNCode,Rate,Quantity,TaxableValue,CGSTAmt,SGSTAmt,IGSTAmt,TotalAmount"), [Is].EqualTo(
                    "|PB Supplier " & N & ",INV" & N & "," & Hsn1 & ",18.0000,2.0000,160.0000,14.40,14.40,0.00,188.8000"), "160 at 18% within the state: CGST and SGST 14.40 each, no IGST")
        Form.ComboBoxDateType.SelectedIndex = 1 : Form.DateTimePickerFromDate.Value = Today.AddDays(-1)
        Answering(AddressOf Form.ButtonShowReport.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "On: the from date alone, a day without this seller's bills")
        Form.ComboBoxDateType.SelectedIndex = 0 : Form.DateTimePickerFromDate.Value = Today
        Form.TextBoxHsnCode.Text = "0" & Hsn1
        Answering(AddressOf Form.ButtonShowReport.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "an HSN code not bought from this seller")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
