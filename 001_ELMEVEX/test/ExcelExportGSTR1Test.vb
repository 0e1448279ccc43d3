' Export to Excel GSTR 1: Accounts > GST Export > Export to Excel GSTR 1 (and its twin Accounts > Export to
' Excel GSTR 1) opens FrmExcelExportGSTR1, which writes the GSTR 1 sections of the chosen dates to a workbook, one sheet
' each, from the GST export API (stubs/WovenService/PortalGstr1.vb, db/procs/GetExport*.sql).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ExcelExportGSTR1Test

    ''' <summary>A day after every sales bill and credit note there is, for this run's documents alone.</summary>
    Private Shared Function FreeDay() As Date
        Return Date.ParseExact(Rows("select to_char(greatest(coalesce(max(Sales_Bill_Date),'20000101'),(select coalesce(max(Return_date),'20000101') from tbl_Item_return_customer_header))+interval '1 day','YYYYMMDD')" &
                                    " from ELMEVEX_Sales_Bill_Header where Sales_Bill_Date<'21000101'"), "yyyyMMdd", Nothing)
    End Function

    ''' <summary>A customer of this run: registered (a GSTIN) or not, in Tamil Nadu (the company's state, 5) or Karnataka (3).</summary>
    Private Shared Function Customer(ByVal Name As String, ByVal GSTNo As String, ByVal StateId As Integer) As String
        Return Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,GSTNo,StateId) select isnull(max(Customer_Id),0)+1,'" &
                    Name & "',1,'Y',0,27,'" & GSTNo & "'," & StateId & " from ELMEVEX_CUSTOMER_MST returning Customer_Id")
    End Function

    ''' <summary>A bill of that day to that customer with lines of (product, qty, rate, CGST %, SGST %, IGST %); its number.</summary>
    Private Shared Function Bill(ByVal Day As Date, ByVal CustomerId As String, ByVal Net As Decimal, ByVal ParamArray Lines()() As Object) As String
        Dim Id = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Prefix,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,Customer_Id,InvoiceType,IGSTApplicable,Net_Amount,Cancellation)" &
                      " select isnull(max(Sales_Bill_Id),0)+1,0,'','" & Format(Day, "yyyyMMdd") & "','GST1','GST1',1," & CustomerId & ",'L','" & If(CDec(Lines(0)(5)) > 0, "Y", "N") & "'," & Net & ",'N'" &
                      " from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        For Each L In Lines
            Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,UOM_Id,Act_Qty,Act_Rate,Amount,SalesDiscAmt,VAT_Percentage,SGSTPer,IGSTPer)" &
                 " select (select isnull(max(Sales_Bill_Detail_Id),0)+1 from ELMEVEX_Sales_Bill_Detail)," & Id & ",P.Product_Details_Id,P.UOM_Id," & L(1) & "," & L(2) & "," & CDec(L(1)) * CDec(L(2)) & ",0," & L(3) & "," & L(4) & "," & L(5) &
                 " from ELMEVEX_Product_Details_Mst P where P.ItemCode='" & CStr(L(0)) & "' returning Sales_Bill_Detail_Id")
        Next
        Return Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id)
    End Function

    ''' <summary>A credit note of that day from that customer: 1 x 100 of the taxed item back at CGST 9% + SGST 9%; its number.</summary>
    Private Shared Function NoteOf(ByVal Day As Date, ByVal CustomerId As String, ByVal N As String) As String
        Dim Note = Rows("insert into tbl_Item_return_customer_header (Return_id,Return_no,Return_date,CNType,Sales_id,company_id,Branch_id,Customer_id,Net_Amount,IGSTApplicable)" &
                        " select isnull(max(Return_id),0)+1,0,'" & Format(Day, "yyyyMMdd") & "','G',0,1,1," & CustomerId & ",118,'N' from tbl_Item_return_customer_header returning Return_id")
        Rows("insert into tbl_Item_return_customer_detail (Return_Dtl_Id,Return_id,Product_Details_Id,UOM_Id,Return_Qty,Rate,Amount,GSTPer,CGSTPer,SGSTPer)" &
             " select (select isnull(max(Return_Dtl_Id),0)+1 from tbl_Item_return_customer_detail)," & Note & ",Product_Details_Id,UOM_Id,1,100,100,18,9,9 from ELMEVEX_Product_Details_Mst where ItemCode='G1T" & N & "' returning Return_Dtl_Id")
        Return Rows("select Return_no from tbl_Item_return_customer_header where Return_id=" & Note)
    End Function

    ''' <summary>The texts of a grid's row from column 1 to Last, joined by ",", and after "/" its number of rows.</summary>
    Private Shared Function Grid(ByVal Form As Form, ByVal Name As String, ByVal Row As Integer, ByVal Last As Integer) As String
        Dim G As Object = Form.Controls.Find(Name, True).First()
        Dim Texts As New List(Of String)
        For C = 1 To Last
            G.Row = Row : G.Col = C
            Texts.Add(CStr(G.Text))
        Next
        Return String.Join(",", Texts) & "/" & G.MaxRows
    End Function
    ''' <summary>A click on a control as Windows raises it (a hidden button, a label, the tabs), its message boxes not answered.</summary>
    Private Shared Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

    ''' <summary>The tab page of this name chosen and clicked, as the user shows its section: no message.</summary>
    Private Shared Sub ShowTab(ByVal Form As FrmExcelExportGSTR1, ByVal Page As String)
        Form.TabGSTR1.SelectedTab = Form.TabGSTR1.TabPages(Page)
        Answering(Sub() Click(Form.TabGSTR1))
        Assert.That(Messages, [Is].Empty, Page & " shown without an error")
    End Sub

    ''' <summary>The texts of a grid's row from column 1 to Last, joined by ",".</summary>
    Private Shared Function Texts(ByVal Grid As Object, ByVal Row As Integer, ByVal Last As Integer) As String
        Return String.Join(",", Enumerable.Range(1, Last).Select(Function(c) SalesBillTest.Cell(Grid, c, Row)))
    End Function

    ''' <summary>The first row of the grid whose column Col holds Id in its CellTag.</summary>
    Private Shared Function RowOf(ByVal Grid As Object, ByVal Col As Integer, ByVal Id As String) As Integer
        Return Enumerable.Range(1, Grid.MaxRows).First(Function(r)
                                                           Grid.Row = r : Grid.Col = Col
                                                           Return CStr(Grid.CellTag) = Id
                                                       End Function)
    End Function

    ''' <summary>A double click on a grid's cell as the grid raises it (the cell made active first); returns the screen it opened.</summary>
    Private Shared Function Opened(Of T As Form)(ByVal Grid As Object, ByVal Col As Integer, ByVal Row As Integer) As T
        Grid.SetActiveCell(Col, Row)
        Dim DblClick = CType(GetType(AxFPSpreadADO.AxfpSpread).GetField("DblClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Grid), [Delegate])
        Answering(Sub() DblClick.DynamicInvoke(Grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent With {.col = Col, .row = Row}))
        Assert.That(Messages, [Is].Empty)
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    ''' <summary>The workbook that the export just wrote (the Excel stand-in writes a shown book to the temp folder).</summary>
    Private Shared Function Export(ByVal Form As Form, ByVal Day As Date) As ClosedXML.Excel.XLWorkbook
        CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker).Value = Day
        CType(Form.Controls.Find("DateTimePickerToDate", True).First(), DateTimePicker).Value = Day
        Dim Before = Now
        Answering(AddressOf CType(Form.Controls.Find("BtnExcel", True).First(), Button).PerformClick)
        Assert.That(Messages, [Is].Empty, "exported without an error")
        Return WrittenBook(Before)
    End Function

    ''' <summary>The cells of a sheet's row from column 1 to Last, joined by ",".</summary>
    Private Shared Function Line(ByVal Wb As ClosedXML.Excel.XLWorkbook, ByVal Sheet As String, ByVal Row As Integer, ByVal Last As Integer) As String
        Return String.Join(",", Enumerable.Range(1, Last).Select(Function(c) Wb.Worksheet(Sheet).Cell(Row, c).GetString()))
    End Function

    <Test>
    Public Sub SectionsOfTheDaysBillsAndNotesExported()
        ClientSession.InMessageLoop(AddressOf ExportJob)
    End Sub

    Private Shared Sub ExportJob()
        Dim N = CStr(Now.Ticks), Day = FreeDay(), Gstin = "33AAAAA" & Right(N, 4) & "A1Z5"
        Dim Registered = Customer("G1 Registered " & N, Gstin, 5), Karnataka = Customer("G1 Karnataka " & N, "", 3), Local = Customer("G1 Local " & N, "", 5)
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) select isnull(max(UOM_Id),0)+1,'G1U" & N & "' from ELMEVEX_UOM_MST returning UOM_Id")
        For Each P In {"T", "Z"}
            Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,PHSNCode,UOM_Id,Active) select (select isnull(max(Product_Details_Id),0)+1 from ELMEVEX_Product_Details_Mst),'G1" & P & N &
                 "','G1 Item " & P & N & "','" & P & Right(N, 7) & "',UOM_Id,'Y' from ELMEVEX_UOM_MST where UOM_Description='G1U" & N & "' returning Product_Details_Id")
        Next
        ' B2B: 2 x 100 at CGST 9% + SGST 9%; B2CL: inter-state, unregistered, 3000 x 100 at IGST 18% (over 2,50,000);
        ' B2CS: in the state, unregistered, 1 x 100 taxed and 1 x 50 at nil rate.
        Dim B2B = Bill(Day, Registered, 236, {"G1T" & N, 2, 100, 9, 9, 0})
        Dim B2CL = Bill(Day, Karnataka, 354000, {"G1T" & N, 3000, 100, 0, 0, 18})
        Bill(Day, Local, 168, {"G1T" & N, 1, 100, 9, 9, 0}, {"G1Z" & N, 1, 50, 0, 0, 0})
        ' CDNR: the registered customer returns 1 of his bill; CDNUR: the local customer returns his taxed item.
        Dim NoteNo = NoteOf(Day, Registered, N), LocalNoteNo = NoteOf(Day, Local, N)
        Dim Shown = Format(Day, "dd-MMM-yyyy")

        LogIn()
        Answering(AddressOf frmLogin.FMain.MenuItemExporttoExcelGSTR1.PerformClick)
        Assert.That(Messages, [Is].Empty, "the screen opens without an error")
        Using Wb = Export(frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR1).Single(), Day)
            Assert.That(String.Join(";", Wb.Worksheets.Select(Function(s) s.Name)), [Is].EqualTo("b2b,sez,de;b2cl;b2cs;cdnr;cdnur;hsn;Exempted"), "one sheet per section")
            Assert.That(Line(Wb, "b2b,sez,de", 3, 5) & ";" & Line(Wb, "b2b,sez,de", 5, 12) & ";" & Line(Wb, "b2b,sez,de", 6, 1), [Is].EqualTo(
                        "1,,1,,236;" & Gstin & ",G1 Registered " & N & "," & B2B & "," & Shown & ",236,33-Tamil Nadu,N,,Regular,,18,200;"), "B2B: the registered customer's bill")
            Assert.That(Line(Wb, "b2cl", 3, 3) & ";" & Line(Wb, "b2cl", 5, 7), [Is].EqualTo("1,,354000;" & B2CL & "," & Shown & ",354000,29-Karnataka,,18,300000"), "B2CL: the large inter-state bill")
            Assert.That(Line(Wb, "b2cs", 5, 5) & ";" & Line(Wb, "b2cs", 6, 1), [Is].EqualTo("OE,33-Tamil Nadu,,18,100;"), "B2CS: the local bill's taxed line")
            Assert.That(Line(Wb, "cdnr", 3, 3) & ";" & Line(Wb, "cdnr", 5, 12), [Is].EqualTo(
                        "1,,1;" & Gstin & ",G1 Registered " & N & "," & NoteNo & "," & Shown & ",C,33-Tamil Nadu,N,Regular,118,,18,100"), "CDNR: the credit note")
            Assert.That(Line(Wb, "cdnur", 3, 6) & ";" & Line(Wb, "cdnur", 5, 9), [Is].EqualTo(",1,,,,118;B2CL," & LocalNoteNo & "," & Shown & ",C,33-Tamil Nadu,118,,18,100"), "CDNUR: the local customer's note")
            Assert.That(Line(Wb, "hsn", 3, 1) & ";" & Line(Wb, "hsn", 5, 7) & ";" & Line(Wb, "hsn", 6, 7), [Is].EqualTo(
                        "2;T" & Right(N, 7) & ",G1 Item T" & N & ",G1U" & N & ",3001,354118,18,300100;Z" & Right(N, 7) & ",G1 Item Z" & N & ",G1U" & N & ",1,50,0,50"),
                        "HSN: sold 2 + 3000 + 1 less 2 returned, and the nil rated item")
            Assert.That(Line(Wb, "Exempted", 3, 2) & ";" & Line(Wb, "Exempted", 8, 2), [Is].EqualTo(",50;Intra-State supplies to unregistered persons,50"), "nil rated: the local bill's 50")
        End Using

        ' The B2B and CDNUR tabs show their sections when clicked.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR1).Single()
        For Each Page In {"TabPage2", "TabPage6"}
            ShowTab(Form, Page)
        Next
        Assert.That(Grid(Form, "GridB2BSEZ", 1, 5) & ";" & Grid(Form, "GridB2BSEZ", 3, 8), [Is].EqualTo(
                    "1,,1,,236.00/3;" & Gstin & ",G1 Registered " & N & "," & B2B & "," & Shown & ",236.00,18,200.00,0.00/3"), "B2B tab: the bill")
        Assert.That(Grid(Form, "GridCdnur", 3, 9), [Is].EqualTo("B2CL," & LocalNoteNo & "," & Shown & ",C,33-Tamil Nadu,118.00,18,100.00,0.00/3"), "CDNUR tab: the local note")

        ' B2CS cess: the next day the local customer buys 1 x 100 at CGST 9% + SGST 9% with a cess of 1.
        Bill(Day.AddDays(1), Local, 119, {"G1T" & N, 1, 100, 9, 9, 0})
        Rows("update ELMEVEX_Sales_Bill_Header set SalesExciseAmt=1 where Customer_Id=" & Local & " and Sales_Bill_Date='" & Format(Day.AddDays(1), "yyyyMMdd") & "' returning Sales_Bill_Id")
        Using Wb = Export(Form, Day.AddDays(1))
            Assert.That(Line(Wb, "b2cs", 3, 6) & ";" & Line(Wb, "b2cs", 5, 6), [Is].EqualTo(",,,,100,1;OE,33-Tamil Nadu,,18,100,1"), "B2CS: the line's cess and the total cess")
        End Using
    End Sub

    <Test>
    Public Sub RowsDrillDownToTheirVouchers()
        ClientSession.InMessageLoop(AddressOf DrillJob)
    End Sub

    ''' <summary>
    ''' Two B2B bills (2 x 100 at 18% and at 12%, each of its own item and HSN code), a B2C bill (1 x 100 at 18% of an item of
    ''' the first HSN code and unit) and a credit note of that bill (1 back), saved today through the sales invoice and
    ''' credit note screens: a double click or Enter on a B2B or CDNUR row opens the voucher in its screen; Enter on an HSN
    ''' row lists the vouchers of that code, unit and rate on the HSN Detail tab, whose rows open theirs.
    ''' </summary>
    Private Shared Sub DrillJob()
        Dim T = Now.Ticks, N1 = CStr(T), N2 = CStr(T + 1), N3 = CStr(T + 2), Hsn1 = "71" & Right(N1, 6), Hsn2 = "72" & Right(N2, 6)
        Dim Gstin1 = "33AAAAA" & Right(N1, 4) & "A1Z5", Gstin2 = "33BBBBB" & Right(N2, 4) & "B1Z5"
        Dim A = SalesBillTest.SavedBill(N1, 18, Gstin1).Split(","c), B = SalesBillTest.SavedBill(N2, 12, Gstin2).Split(","c)
        SalesBillTest.Masters(N3)
        ' The IGST ledgers of the two rates, which a shown bill's lines look up beside their CGST and SGST ones.
        For Each Igst In {18, 12}
            Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,TaxCat,TaxPer) select isnull(max(Customer_Id),0)+1,'IGST " & Igst & "% " & N1 &
                 "',1,'Y','0',23,'IGST'," & Igst & " from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Next
        ' Product master: the HSN codes, and the B2C item sold in the first item's unit.
        Rows("update ELMEVEX_Product_Details_Mst set PHSNCode=case when ItemCode='SBI" & N2 & "' then '" & Hsn2 & "' else '" & Hsn1 & "' end where ItemCode in ('SBI" & N1 & "','SBI" & N2 & "','SBI" & N3 & "') returning Product_Details_Id")
        Rows("update ELMEVEX_Product_Details_Mst set UOM_Id=U.UOM_Id,Snd_UOM=U.UOM_Id from ELMEVEX_UOM_MST U where U.UOM_Description='Nos" & N1 & "' and ItemCode='SBI" & N3 & "' returning Product_Details_Id")
        Dim Sale = SalesBillTest.NewBill(N3, "1")
        ClickToolbar(Sale, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Sale.Dispose()
        Dim C = Rows("select H.Sales_Bill_Id,H.Sales_Bill_No from ELMEVEX_Sales_Bill_Header H join ELMEVEX_CUSTOMER_MST M on M.Customer_Id=H.Customer_Id where M.Customer_Name='SB Customer " & N3 & "'").Split(","c)
        frmLogin.FMain.Other_CreditNote_ToolStripMenuItem1.PerformClick()
        Dim Note = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialReturnfromcustomer).Single()
        Dim Find = Function(Name As String) Note.Controls.Find(Name, True).First()
        ClickToolbar(Note, "Add")
        Find("TxtSalesBillNo").Text = C(1)
        SalesBillTest.Press(Find("TxtSalesBillNo"), Keys.Return)
        Note.GridDetails.Row = 1 : Note.GridDetails.Col = 13 : Note.GridDetails.Text = "1"
        ClickToolbar(Note, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"), "the credit note saved")
        Dim NoteId = CStr(Find("TextBoxMRNo").Tag), NoteNo = Find("TextBoxMRNo").Text, Day = Format(Today, "dd-MMM-yyyy"), Dmy = Format(Today, "dd/MM/yyyy")
        Note.Dispose()

        Answering(AddressOf frmLogin.FMain.MenuItemExporttoExcelGSTR1.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR1).Single()
        Form.DateTimePickerFromDate.Value = Today : Form.DateTimePickerToDate.Value = Today
        ShowTab(Form, "TabPage2")
        Dim RowA = RowOf(Form.GridB2BSEZ, 3, A(0)), RowB = RowOf(Form.GridB2BSEZ, 3, B(0))
        Assert.That(Texts(Form.GridB2BSEZ, RowA, 8) & ";" & Texts(Form.GridB2BSEZ, RowB, 8), [Is].EqualTo(
                    Gstin1 & ",SB Customer " & N1 & "," & A(1) & "," & Day & ",236.00,18,200.00,0.00;" & Gstin2 & ",SB Customer " & N2 & "," & B(1) & "," & Day & ",224.00,12,200.00,0.00"), "the two B2B bills")
        Dim Bill = Opened(Of FormSalesBill)(Form.GridB2BSEZ, 3, RowA)
        Assert.That(Shows(Bill), [Is].EqualTo(A(1) & ",SB Customer " & N1), "a double click shows the first bill")
        Bill.Dispose()
        Form.GridB2BSEZ.SetActiveCell(3, RowB)
        SalesBillTest.Press(Form.GridB2BSEZ, Keys.Enter)
        Bill = Application.OpenForms.OfType(Of FormSalesBill).Single()
        Assert.That(Shows(Bill), [Is].EqualTo(B(1) & ",SB Customer " & N2), "Enter shows the second")
        Bill.Dispose()

        ShowTab(Form, "TabPage6")
        Dim RowN = RowOf(Form.GridCdnur, 2, NoteId)
        Assert.That(Texts(Form.GridCdnur, RowN, 9), [Is].EqualTo("B2CL," & NoteNo & "," & Day & ",C,33-Tamil Nadu,118.00,18,100.00,0.00"), "the credit note")
        Note = Opened(Of FormMaterialReturnfromcustomer)(Form.GridCdnur, 2, RowN)
        Assert.That(Note.Controls.Find("TextBoxMRNo", True).First().Text, [Is].EqualTo(NoteNo), "a double click shows the note")
        Note.Dispose()

        ShowTab(Form, "TabPage7")
        Dim Hsn = Form.GridHSN
        Dim Code = Function(Code1 As String) Enumerable.Range(2, Hsn.MaxRows - 1).Single(Function(r) SalesBillTest.Cell(Hsn, 1, r) = Code1)
        Assert.That(Texts(Hsn, 1, 3) & ";" & Texts(Hsn, Code(Hsn1), 12) & ";" & Texts(Hsn, Code(Hsn2), 12), [Is].EqualTo("HSN,Type of Supply,Description;" &
                    Hsn1 & ",,SB Item " & N1 & ",Nos" & N1 & ",2.00,236.00,18.00,200.00,0.00,18.00,18.00,0.00;" &
                    Hsn2 & ",,SB Item " & N2 & ",Nos" & N2 & ",2.00,224.00,12.00,200.00,0.00,12.00,12.00,0.00"), "sold 2 + 1 less 1 of the first code, 2 of the second")
        Hsn.SetActiveCell(1, Code(Hsn1))
        SalesBillTest.Press(Hsn, Keys.Enter)
        Assert.That(Messages, [Is].Empty)
        Dim Detail = Form.GridHSNHypl
        Assert.That(Form.TabGSTR1.SelectedTab Is Form.TabPage8, "Enter shows the HSN Detail tab")
        Assert.That(Detail.MaxRows & ";" & Texts(Detail, 1, 13) & ";" & Texts(Detail, 2, 13) & ";" & Texts(Detail, 3, 13), [Is].EqualTo("3;" &
                    A(1) & "," & Dmy & ",SB Customer " & N1 & "," & Gstin1 & ",Sales,Nos" & N1 & ",2.00,236.00,200.00,0.00,18.00,18.00,0.00;" &
                    C(1) & "," & Dmy & ",SB Customer " & N3 & ",,Sales,Nos" & N1 & ",1.00,118.00,100.00,0.00,9.00,9.00,0.00;" &
                    NoteNo & "," & Dmy & ",SB Customer " & N3 & ",,Credit Note,Nos" & N1 & ",-1.00,-118.00,-100.00,0.00,-9.00,-9.00,0.00"), "the code's vouchers")
        Note = Opened(Of FormMaterialReturnfromcustomer)(Detail, 3, 3)
        Assert.That(Note.Controls.Find("TextBoxMRNo", True).First().Text, [Is].EqualTo(NoteNo), "the note's row shows the note")
        Note.Dispose()
        Bill = Opened(Of FormSalesBill)(Detail, 3, 2)
        Assert.That(Shows(Bill), [Is].EqualTo(C(1) & ",SB Customer " & N3), "the B2C bill's row shows the bill")
        Bill.Dispose()
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>The bill number and customer that the opened sales invoice screen shows.</summary>
    Friend Shared Function Shows(ByVal Bill As Form) As String
        Return Bill.Controls.Find("TextboxBillNo", True).First().Text & "," & Bill.Controls.Find("TextBoxCustomerName", True).First().Text
    End Function

    <Test>
    Public Sub CompanyCaptionOpensTheCompanyHelp()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                Dim Company = AdminScreensTest.NewCompany()
                Answering(AddressOf frmLogin.FMain.MenuItemExporttoExcelGSTR1.PerformClick)
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR1).Single()
                AdminScreensTest.Picking(Company, Sub() Click(Form.Label1))
                Assert.That(Form.TextBoxCompany.Text & "," & CStr(Form.TextBoxCompany.Tag), [Is].EqualTo(Company & "," & Rows("select Company_Id from ELMEVEX_COMPANY_MST where Company_Name='" & Company & "'")), "the company picked")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

    <Test>
    Public Sub DaysWithoutDocumentsGiveEmptySectionsAndTheTwinOpensTheScreen()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                Answering(AddressOf frmLogin.FMain.MnuExportExcel.PerformClick)
                Assert.That(Messages, [Is].Empty, "the Accounts menu's twin opens the screen")
                Using Wb = Export(frmLogin.FMain.MdiChildren.OfType(Of FrmExcelExportGSTR1).Single(), FreeDay())
                    Assert.That(Line(Wb, "b2b,sez,de", 3, 5) & ";" & Line(Wb, "b2b,sez,de", 5, 1) & ";" & Line(Wb, "b2cs", 5, 1) & ";" & Line(Wb, "hsn", 3, 1) & ";" & Line(Wb, "Exempted", 3, 2),
                                [Is].EqualTo("0,,0,,0;;;0;,0"), "no bills: zero totals and no rows")
                End Using
            End Sub)
    End Sub

End Class
End Namespace
