' GST > GST Export > Export to Excel GSTR 2A opens FrmExcelExportGSTR2A: for the bill dates, Export to Excel writes a
' workbook (the Excel stand-in's Book*.xlsx) with the company's inward supplies of those dates that the GST export API
' (Host: the stand-in's /portal/GstExport/GetGSTR2A... calls) computes from the purchase bills and debit notes: B2B from
' a supplier with a GSTIN, B2CL (unregistered, inter-state, over 2.5 lakh), B2CS, the debit notes of registered (dnr) and
' unregistered (dnur) suppliers, the HSN summary (bills less notes) and the nil-rated supplies.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Runs in a single-threaded apartment, which Windows Forms controls need. Each test also hands its
''' body to ClientSession.InMessageLoop.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ExcelExportGSTR2ATest

    ''' <summary>Inserts and returns the id (first column) of the new row: Values holds the other columns' values.</summary>
    Friend Shared Function NewRow(ByVal Table As String, ByVal Columns As String, ByVal Values As String) As String
        ' The first name in Columns is taken as the id column. Values therefore starts at the
        ' second column. For example, Columns "UOM_Id,UOM_Description,UQC" with Values "'Nos
        ' 5','NOS'" becomes "insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description,UQC) select
        ' coalesce(max(UOM_Id),0)+1,'Nos 5','NOS' from ELMEVEX_UOM_MST returning UOM_Id".
        Dim Key = Columns.Split(","c)(0)
        ' An aggregate with no GROUP BY yields one row even on an empty table, so coalesce makes
        ' the first id 1. The returned id comes back as text, and callers splice it straight into
        ' further SQL.
        Return Rows("insert into " & Table & " (" & Columns & ") select coalesce(max(" & Key & "),0)+1," & Values & " from " & Table & " returning " & Key)
    End Function

    ''' <summary>A purchase bill of Day from Supplier with lines "amount/GST%" of Product as the purchase bill screen saves
    ''' them (GSTPer the rate, VAT_Percentage and SGSTPer half of it each, IGSTPer all of it; the bill the supplier's state
    ''' code, its CGST and SGST when that is the company's, else its IGST); returns its id.</summary>
    Friend Shared Function NewPurchase(ByVal Supplier As String, ByVal InvNo As String, ByVal Day As Date, ByVal Product As String, ByVal ParamArray Lines() As String) As String
        ' Each "amount/rate" line becomes {amount, rate}; "1000/18" gives {1000, 18}. Val reads a
        ' non-numeric part as 0.
        Dim L = Lines.Select(Function(s) s.Split("/"c).Select(Function(v) Val(v)).ToArray()).ToArray()
        ' With "1000/18" and "500/5", Tax = 180 + 25 = 205 and Total = 1500, so Net_Amount below
        ' is 1705. That is the invoice value the b2b sheet is asserted to show.
        Dim Tax = L.Sum(Function(x) x(0) * x(1) / 100), Total = L.Sum(Function(x) x(0))
        ' True only when the count comes back as exactly "1", meaning the supplier's state code
        ' matches the logged-in company's.
        Dim Intra = Rows("select count(*) from ELMEVEX_CUSTOMER_MST C join ELMEVEX_COMPANY_MST M on M.StateCode=C.StateCode where C.Customer_Id=" & Supplier & " and M.Company_Id=" & gblCompId) = "1"
        ' PurInvDate and PurDate both get Day. StateCode is copied from the supplier. An
        ' intra-state bill splits Tax evenly into VAT_Amount and SGSTAmt; otherwise all of it goes
        ' to IGSTAmt.
        Dim Id = NewRow("Elmevex_PurchaseBill_Hdr", "PurId,PurInvNo,PurInvDate,PurDate,Supplier_Id,Company_Id,StateCode,Total_Amount,VAT_Amount,SGSTAmt,IGSTAmt,ExciseAmt,Net_Amount",
                        "'" & InvNo & "','" & Format(Day, "yyyy-MM-dd") & "','" & Format(Day, "yyyy-MM-dd") & "'," & Supplier & "," & gblCompId & ",(select StateCode from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Supplier & ")," &
                        Total & "," & If(Intra, Tax / 2, 0) & "," & If(Intra, Tax / 2, 0) & "," & If(Intra, 0, Tax) & ",0," & (Total + Tax))
        ' One detail row per line, quantity 1. The rate is stored whole in GSTPer and IGSTPer and
        ' halved in VAT_Percentage and SGSTPer whatever the state, so 18 gives 18, 9, 9, 18.
        For Each x In L
            NewRow("Elmevex_PurchaseBill_Dtl", "PurDtlId,PurId,Product_Details_Id,UOM_Id,Quantity,Amount,Discount_Amount,GSTPer,VAT_Percentage,SGSTPer,IGSTPer",
                   Id & "," & Product & ",(select UOM_Id from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Product & "),1," & x(0) & ",0," & x(1) & "," & x(1) / 2 & "," & x(1) / 2 & "," & x(1))
        Next
        Return Id
    End Function

    ''' <summary>The workbook the Excel stand-in wrote since Before: per sheet, its rows from row 3 on but the headers
    ''' (row 4), cells (a formula as written) joined by ",", rows by ";".</summary>
    Friend Shared Function Workbook(ByVal Before As Date) As Dictionary(Of String, String)
        ' Keyed by sheet name. The tests join the keys and expect them in the order the sheets
        ' were added.
        Dim Result As New Dictionary(Of String, String)
        ' WrittenBook picks the workbook by Before. The Using block disposes it once read.
        Using Wb = WrittenBook(Before)
            For Each Ws In Wb.Worksheets
                ' A sheet with no used cell yields "".
                Dim Last = Ws.LastCellUsed()
                ' Range(3, last row − 2) covers rows 3 to the last used row, and row 4 is then
                ' dropped; a last row of 6 gives rows 3, 5, 6. Math.Max stops a negative count
                ' when the sheet ends above row 3. TrimEnd drops every trailing empty cell, so an
                ' empty row becomes "".
                Result(Ws.Name) = If(Last Is Nothing, "", String.Join(";", Enumerable.Range(3, Math.Max(0, Last.Address.RowNumber - 2)).Where(Function(r) r <> 4).Select(
                    Function(r) String.Join(",", Enumerable.Range(1, Last.Address.ColumnNumber).Select(Function(c) If(Ws.Cell(r, c).HasFormula, "=" & Ws.Cell(r, c).FormulaA1, Ws.Cell(r, c).GetFormattedString()))).TrimEnd(","c))))
            Next
        End Using
        Return Result
    End Function

    <Test>
    Public Sub InwardSuppliesExportedToExcel()
        ClientSession.InMessageLoop(AddressOf ExportJob)
    End Sub

    Private Shared Sub ExportJob()
        ' LogIn comes first because the rows below are tagged with gblCompId.
        LogIn()
        ' N keeps the last eight digits of the clock ticks and makes names unique per run. Day
        ' falls within 9000 days after 1 Jan 1990, so a run's day is unlikely to carry another
        ' run's bills.
        Dim N = Now.Ticks Mod 100000000, Day = #1/1/1990#.AddDays(N Mod 9000)
        ' The registered supplier has a GSTIN. The unregistered one has an empty GSTNo and a
        ' different state code; the sheets tell the two apart by these.
        Dim Registered = NewRow("ELMEVEX_CUSTOMER_MST", "Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,GSTNo,StateId,StateCode", "'2A Supplier " & N & "'," & gblCompId & ",'Y',0,23,'33BBBBB1111B1Z5',5,'33'")
        Dim Unregistered = NewRow("ELMEVEX_CUSTOMER_MST", "Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,GSTNo,StateId,StateCode", "'2A Trader " & N & "'," & gblCompId & ",'Y',0,23,'',2,'27'")
        Dim Uom = NewRow("ELMEVEX_UOM_MST", "UOM_Id,UOM_Description,UQC", "'Nos " & N & "','NOS'")
        ' The product's HSN code is "84" followed by the last six digits of N, and the hsn sheet
        ' rows are expected to start with it.
        Dim Product = NewRow("ELMEVEX_Product_Details_MST", "Product_Details_Id,Product_Details_Description,PHSNCode,UOM_Id", "'2A Item " & N & "','84" & N Mod 1000000 & "'," & Uom)
        ' One bill per sheet: R (registered, 1500 + 205 = 1705) for b2b, L (300000 at 18% =
        ' 354000) for b2cl, S (200 at 0%) for b2cs and nil-rated. X is dated the next day and must
        ' be left out.
        Dim Bills = {NewPurchase(Registered, "R" & N, Day, Product, "1000/18", "500/5"), NewPurchase(Unregistered, "L" & N, Day, Product, "300000/18"),
                     NewPurchase(Unregistered, "S" & N, Day, Product, "200/0"), NewPurchase(Registered, "X" & N, Day.AddDays(1), Product, "700/18")}
        ' Debit note against bill R: 100 returned at 9% + 9%, net 118.
        Dim Note = NewRow("ELMEVEX_MaterialReturn_Header", "Return_Id,Mr_Date,PurId,Supp_Id,Company_Id,VAT_Amount,SGSTAmt,Net_Amount", "'" & Format(Day, "yyyy-MM-dd") & "'," & Bills(0) & "," & Registered & "," & gblCompId & ",9,9,118")
        NewRow("ELMEVEX_MaterialReturn_Detail", "Return_Dtl_Id,Return_Id,Product_Details_Id,UOM_Id,Return_Qty,Amount,DiscAmt,CGSTPer,SGSTPer,IGSTPer", Note & "," & Product & "," & Uom & ",1,100,0,9,9,0")
        ' Debit note against bill L from the unregistered supplier: 50 returned with 9 of IGST at
        ' 18%, net 59.
        Dim UrNote = NewRow("ELMEVEX_MaterialReturn_Header", "Return_Id,Mr_Date,PurId,Supp_Id,Company_Id,IGSTAmt,Net_Amount", "'" & Format(Day, "yyyy-MM-dd") & "'," & Bills(1) & "," & Unregistered & "," & gblCompId & ",9,59")
        NewRow("ELMEVEX_MaterialReturn_Detail", "Return_Dtl_Id,Return_Id,Product_Details_Id,UOM_Id,Return_Qty,Amount,DiscAmt,CGSTPer,SGSTPer,IGSTPer", UrNote & "," & Product & "," & Uom & ",1,50,0,0,0,18")
        ' Mr_No is not among the inserted columns, so it is read back as stored; the dnr and dnur
        ' rows show it.
        Dim NoteNo = Rows("select Mr_No from ELMEVEX_MaterialReturn_Header where Return_Id=" & Note), UrNoteNo = Rows("select Mr_No from ELMEVEX_MaterialReturn_Header where Return_Id=" & UrNote)

        frmLogin.FMain.MenuItemExportExcelGSTR2A.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR2A).Single()
        Assert.That(Form.TextBoxCompany.Text, [Is].EqualTo(Trim(gblCompDet.Company)))
        ' From and To are both Day, which is what keeps bill X (Day + 1) out.
        Form.DateTimePickerFromDate.Value = Day : Form.DateTimePickerToDate.Value = Day
        ' Marks the time so Workbook opens only the book written by this click.
        Dim Before = Now
        Answering(Sub() Form.BtnExcel.PerformClick())
        ' An empty Messages means the export raised no message box.
        Assert.That(Messages, [Is].Empty)
        Dim Book = Workbook(Before)
        Dim Shown = Format(Day, "dd-MMM-yyyy")
        Assert.That(String.Join("|", Book.Keys), [Is].EqualTo("b2b,sez,de|b2cl|b2cs|dnr|dnur|hsn|Exempted"))
        Dim Party = "33BBBBB1111B1Z5,2A Supplier " & N
        ' One summary row, then one row per rate of bill R. The invoice value 1705 repeats on each
        ' row, while the summary counts the bill once with 1500 taxable.
        Assert.That(Book("b2b,sez,de"), [Is].EqualTo("1,,1,,1705,,,,,,,1500.00,0;" & Party & ",R" & N & "," & Shown & ",1705.00,33-Tamil Nadu,N,,Regular,,5.00,500.00,0.00;" &
                                                   Party & ",R" & N & "," & Shown & ",1705.00,33-Tamil Nadu,N,,Regular,,18.00,1000.00,0.00"), "B2B: a row per bill and rate, the bill counted once, the next day's bill left out")
        Assert.That(Book("b2cl"), [Is].EqualTo("1,,354000.00,,,,300000.00,0.00;L" & N & "," & Shown & ",354000.00,27-Maharashtra,,18.00,300000.00,0.00"), "B2CL: unregistered, inter-state, over 2.5 lakh")
        Assert.That(Book("b2cs"), [Is].EqualTo(",,,,200.00,0.00;OE,27-Maharashtra,,0.00,200.00,0.00"), "B2CS: the small bill per place and rate")
        Assert.That(Book("dnr"), [Is].EqualTo("1,,1,,,,,,118,,,100.00,0;" & Party & "," & NoteNo & "," & Shown & ",D,33-Tamil Nadu,N,Regular,118.00,,18.00,100.00,0.00"), "the debit note")
        Assert.That(Book("dnur"), [Is].EqualTo(",1,,,,59,,,50.00,0;B2CS," & UrNoteNo & "," & Shown & ",D,27-Maharashtra,59.00,,18.00,50.00,0.00"), "the debit note of the unregistered supplier")
        ' At 18%, taxable is 1000 + 300000 − 100 − 50 = 300850 and IGST is 54000 − 9 = 53991. CGST
        ' and SGST are 90 − 9 = 81 each, so the value is 355003 and the quantity is 1 + 1 − 1 − 1
        ' = 0. The totals row adds 200 + 525 + 355003 = 355728.
        Assert.That(Book("hsn"), [Is].EqualTo("1,,,,355728.00,,301550.00,53991.00,93.50,93.50,0.00;" & String.Join(";", {"1.00,200.00,0.00,200.00,0.00,0.00,0.00", "1.00,525.00,5.00,500.00,0.00,12.50,12.50",
                                              "0.00,355003.00,18.00,300850.00,53991.00,81.00,81.00"}.Select(Function(x) "84" & N Mod 1000000 & ",2A Item " & N & ",NOS," & x & ",0.00"))),
                    "HSN per rate: the bills' lines less the returned lines")
        Assert.That(Book("Exempted"), [Is].EqualTo(",200.00;Intra-State supplies,200.00,0.00,0.00"), "nil-rated supplies")

        ' Cleanup deletes children before parents: note lines, notes, bill lines, bills, then the
        ' product before the UOM it refers to.
        Rows("delete from ELMEVEX_MaterialReturn_Detail where Return_Id in (" & Note & "," & UrNote & ") returning Return_Id")
        Rows("delete from ELMEVEX_MaterialReturn_Header where Return_Id in (" & Note & "," & UrNote & ") returning Return_Id")
        Rows("delete from Elmevex_PurchaseBill_Dtl where PurId in (" & String.Join(",", Bills) & ") returning PurId")
        Rows("delete from Elmevex_PurchaseBill_Hdr where PurId in (" & String.Join(",", Bills) & ") returning PurId")
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Product & " returning Product_Details_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Registered & "," & Unregistered & ") returning Customer_Id")
        Rows("delete from ELMEVEX_UOM_MST where UOM_Id=" & Uom & " returning UOM_Id")
        ' Runs the same range again once its rows are gone.
        Answering(Sub() Form.BtnExcel.PerformClick())
        Assert.That(Messages, [Is].Empty, "the day again, with no bills: no message")
        ' Disposes the screen before the main form that hosts it.
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CompanyBoxF2OpensTheCompanyHelp()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                Dim Company = AdminScreensTest.NewCompany()
                frmLogin.FMain.MenuItemExportExcelGSTR2A.PerformClick()
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR2A).Single()
                ' The box is emptied first so the value asserted below can only come from the help
                ' pick.
                Form.TextBoxCompany.Text = ""
                AdminScreensTest.Picking(Company, Sub() SalesBillTest.Press(Form.TextBoxCompany, Keys.F2))
                ' Picking fills both the name in Text and the company id in Tag.
                Assert.That(Form.TextBoxCompany.Text & "," & CStr(Form.TextBoxCompany.Tag), [Is].EqualTo(Company & "," & Rows("select Company_Id from ELMEVEX_COMPANY_MST where Company_Name='" & Company & "'")), "the company picked")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
