' GST > GST Export > Export to Excel GSTR 2B opens FrmExcelExportGSTR2B for the company logged in to: for the bill
' dates, Excel writes a workbook (the Excel stand-in's Book*.xlsx) of the sections its export procedures compute
' (ExportToB2B, ExportToB2CL, ExportToB2CS, ExportToCDNR, ExportToCDNUR, ExportToHsn) from the sales bills, not the
' cancelled ones, and the credit notes of those dates.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ExcelExportGSTR2BTest

    ''' <summary>A sales bill of Day to Customer with lines "amount/CGST%/SGST%/IGST%" of Product; returns its id.</summary>
    Private Shared Function NewSale(ByVal Customer As String, ByVal No As Long, ByVal Day As Date, ByVal Cancelled As String, ByVal Product As String, ByVal ParamArray Lines() As String) As String
        ' Each "amount/CGST%/SGST%/IGST%" line becomes four numbers.
        Dim L = Lines.Select(Function(s) s.Split("/"c).Select(Function(v) Val(v)).ToArray()).ToArray()
        ' Tax(i) totals amount × column i / 100. For "1000/9/9/0" and "500/2.5/2.5/0", Tax(1) =
        ' Tax(2) = 90 + 12.5 = 102.5 and Tax(3) = 0, giving a net of 1705.
        Dim Tax = Function(i As Integer) L.Sum(Function(x) x(0) * x(i) / 100)
        Dim Total = L.Sum(Function(x) x(0))
        ' VAT_Amount holds the CGST total. Cancellation stores the Cancelled flag as given ('N' or
        ' 'Y').
        Dim Id = ExcelExportGSTR2ATest.NewRow("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Company_Id,Customer_Id,Total_Amount,VAT_Amount,SGSTAmt,IGSTAmt,SalesExciseAmt,Net_Amount,Cancellation",
                                              No & ",'" & Format(Day, "yyyy-MM-dd") & "','R'," & gblCompId & "," & Customer & "," & Total & "," & Tax(1) & "," & Tax(2) & "," & Tax(3) & ",0," &
                                              (Total + Tax(1) + Tax(2) + Tax(3)) & ",'" & Cancelled & "'")
        For Each x In L
            ' Quantity 1 with Rate equal to Amount. GSTPer is the sum of the three rates, so
            ' "200/6/6/0" stores 12, 6, 6, 0.
            ExcelExportGSTR2ATest.NewRow("ELMEVEX_Sales_Bill_Detail", "Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,UOM_Id,Quantity,Rate,Amount,SalesDiscAmt,GSTPer,VAT_Percentage,SGSTPer,IGSTPer",
                                         Id & "," & Product & ",(select UOM_Id from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Product & "),1," & x(0) & "," & x(0) & ",0," & x(1) + x(2) + x(3) & "," & x(1) & "," & x(2) & "," & x(3))
        Next
        Return Id
    End Function

    <Test>
    Public Sub OutwardSuppliesExportedToExcel()
        ClientSession.InMessageLoop(AddressOf ExportJob)
    End Sub

    Private Shared Sub ExportJob()
        LogIn()
        Dim N = Now.Ticks Mod 100000000, Day = #1/1/1990#.AddDays(N Mod 9000), Shown = Format(Day, "dd-MMM-yyyy")
        ' Unlike the 2A suppliers, no StateCode column is written, only StateId.
        Dim Party = Function(Name As String, GSTNo As String, State As Integer) ExcelExportGSTR2ATest.NewRow("ELMEVEX_CUSTOMER_MST", "Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,GSTNo,StateId",
                                                                                                          "'" & Name & "'," & gblCompId & ",'Y',0,27,'" & GSTNo & "'," & State)
        Dim Registered = Party("2B Buyer " & N, "33AAAAA0000A1Z5", 5), Walkin = Party("2B Walkin " & N, "", 2)
        Dim Uom = ExcelExportGSTR2ATest.NewRow("ELMEVEX_UOM_MST", "UOM_Id,UOM_Description,UQC", "'Nos " & N & "','NOS'")
        Dim Product = ExcelExportGSTR2ATest.NewRow("ELMEVEX_Product_Details_MST", "Product_Details_Id,Product_Details_Description,PHSNCode,UOM_Id", "'2B Item " & N & "','85" & N Mod 1000000 & "'," & Uom)
        ' Bill N+3 is flagged 'Y' (cancelled) and must appear on no sheet. Bill N+2, at 6% + 6%,
        ' is the 12% b2cs row.
        Dim Bills = {NewSale(Registered, N, Day, "N", Product, "1000/9/9/0", "500/2.5/2.5/0"), NewSale(Walkin, N + 1, Day, "N", Product, "300000/0/0/18"),
                     NewSale(Walkin, N + 2, Day, "N", Product, "200/6/6/0"), NewSale(Registered, N + 3, Day, "Y", Product, "700/9/9/0")}
        ' Credit note N+5 against bill N: 100 at 9% + 9%, net 118.
        Dim Note = ExcelExportGSTR2ATest.NewRow("tbl_Item_return_customer_header", "Return_id,Return_no,Return_date,Sales_id,company_id,Customer_id,VAT_Amount,SGSTAmt,Net_Amount",
                                                 N + 5 & ",'" & Format(Day, "yyyy-MM-dd") & "'," & Bills(0) & "," & gblCompId & "," & Registered & ",9,9,118")
        ExcelExportGSTR2ATest.NewRow("tbl_Item_return_customer_detail", "Return_Dtl_Id,Return_id,Product_Details_Id,UOM_Id,Return_Qty,Amount,DiscAmt,GSTPer,CGSTPer,SGSTPer,IGSTPer", Note & "," & Product & "," & Uom & ",1,100,0,18,9,9,0")
        ' Credit note N+6 against bill N+1: 50 with 9 of IGST, net 59.
        Dim UrNote = ExcelExportGSTR2ATest.NewRow("tbl_Item_return_customer_header", "Return_id,Return_no,Return_date,Sales_id,company_id,Customer_id,IGSTAmt,Net_Amount",
                                                   N + 6 & ",'" & Format(Day, "yyyy-MM-dd") & "'," & Bills(1) & "," & gblCompId & "," & Walkin & ",9,59")
        ExcelExportGSTR2ATest.NewRow("tbl_Item_return_customer_detail", "Return_Dtl_Id,Return_id,Product_Details_Id,UOM_Id,Return_Qty,Amount,DiscAmt,GSTPer,CGSTPer,SGSTPer,IGSTPer", UrNote & "," & Product & "," & Uom & ",1,50,0,18,0,0,18")

        frmLogin.FMain.MenuItemExportExcelGSTR2B.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR2B).Single()
        Assert.That(Form.TextBoxCompany.Text, [Is].EqualTo(Trim(gblCompDet.Company)))
        Form.DateTimePickerFromDate.Value = Day : Form.DateTimePickerToDate.Value = Day
        Dim Before = Now
        Answering(Sub() Form.BtnExcel.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Book = ExcelExportGSTR2ATest.Workbook(Before)
        ' Here the note sheets are cdnr and cdnur, where 2A has dnr and dnur.
        Assert.That(String.Join("|", Book.Keys), [Is].EqualTo("b2b,sez,de|b2cl|b2cs|cdnr|cdnur|hsn|Exempted"))
        Dim Buyer = "33AAAAA0000A1Z5,2B Buyer " & N
        Assert.That(Book("b2b,sez,de"), [Is].EqualTo("1,,1,,1705,,,,,,,1500.00,0;" & Buyer & "," & N & "," & Shown & ",1705.00,33-Tamil Nadu,N,,Regular,,5.00,500.00,0.00;" &
                                                   Buyer & "," & N & "," & Shown & ",1705.00,33-Tamil Nadu,N,,Regular,,18.00,1000.00,0.00"), "B2B: a row per bill and rate, the cancelled bill left out")
        Assert.That(Book("b2cl"), [Is].EqualTo("1,,354000.00,,,,300000.00,0.00;" & N + 1 & "," & Shown & ",354000.00,27-Maharashtra,,18.00,300000.00,0.00"), "B2CL: no GSTIN, inter-state, over 2.5 lakh")
        ' 200 at 12%, with no trailing value after the taxable 200.00.
        Assert.That(Book("b2cs"), [Is].EqualTo(",,,,200.00,0.00;OE,27-Maharashtra,,12.00,200.00"), "B2CS: per place and rate")
        Assert.That(Book("cdnr"), [Is].EqualTo("1,,1,,,,,,118,,,100.00,0;" & Buyer & "," & N + 5 & "," & Shown & ",C,33-Tamil Nadu,N,Regular,118.00,,18.00,100.00,0.00"), "the credit note: one note of 118 in all")
        Assert.That(Book("cdnur"), [Is].EqualTo(",1,,,,59,,,50.00,0;B2CS," & N + 6 & "," & Shown & ",C,27-Maharashtra,59.00,,18.00,50.00,0.00"), "the credit note of the unregistered buyer")
        ' The 12% row is 200 + 12 + 12 = 224. The 18% row matches the 2A case (300850 + 53991 + 81
        ' + 81 = 355003). Totals: 525 + 224 + 355003 = 355752, and CGST 12.5 + 12 + 81 = 105.50.
        Assert.That(Book("hsn"), [Is].EqualTo("1,,,,355752.00,,301550.00,53991.00,105.50,105.50,0.00;" & String.Join(";", {"1.00,525.00,5.00,500.00,0.00,12.50,12.50", "1.00,224.00,12.00,200.00,0.00,12.00,12.00",
                                              "0.00,355003.00,18.00,300850.00,53991.00,81.00,81.00"}.Select(Function(x) "85" & N Mod 1000000 & ",2B Item " & N & ",NOS," & x & ",0.00"))),
                    "HSN per rate: the bills' lines less the credit notes' lines")

        ' Same child-before-parent cleanup order as the 2A test, ending with the UOM.
        Rows("delete from tbl_Item_return_customer_detail where Return_id in (" & Note & "," & UrNote & ") returning Return_id")
        Rows("delete from tbl_Item_return_customer_header where Return_id in (" & Note & "," & UrNote & ") returning Return_id")
        Rows("delete from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id in (" & String.Join(",", Bills) & ") returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id in (" & String.Join(",", Bills) & ") returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Product & " returning Product_Details_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Registered & "," & Walkin & ") returning Customer_Id")
        Rows("delete from ELMEVEX_UOM_MST where UOM_Id=" & Uom & " returning UOM_Id")
        Answering(Sub() Form.BtnExcel.PerformClick())
        Assert.That(Messages, [Is].Empty, "the day again, with no bills: no message")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub EscapeClosesTheScreenOnYes()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                frmLogin.FMain.MenuItemExportExcelGSTR2B.PerformClick()
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR2B).Single()
                ' Escape raises the close question. The expected result is that question shown
                ' once and the form disposed, i.e. the question answered Yes.
                SalesBillTest.Press(Form, Keys.Escape)
                Assert.That(Messages & Form.IsDisposed, [Is].EqualTo(Trim(Global_StrCloseMessage) & ";True"), "asked, and closed on Yes")
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
