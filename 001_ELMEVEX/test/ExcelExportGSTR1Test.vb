' Export to Excel GSTR 1: Accounts > GST Export > Export to Excel GSTR 1 (and its "(no code)" twin Accounts > Export to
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
        Dim Tabs = CType(Form.Controls.Find("TabGSTR1", True).First(), TabControl)
        For Each Page In {"TabPage2", "TabPage6"}
            Tabs.SelectedTab = Tabs.TabPages(Page)
            Answering(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tabs, {EventArgs.Empty}))
            Assert.That(Messages, [Is].Empty, Page & " shown without an error")
        Next
        Assert.That(Grid(Form, "GridB2BSEZ", 1, 5) & ";" & Grid(Form, "GridB2BSEZ", 3, 8), [Is].EqualTo(
                    "1,,1,,236.00/3;" & Gstin & ",G1 Registered " & N & "," & B2B & "," & Shown & ",236.00,18,200.00,0.00/3"), "B2B tab: the bill")
        Assert.That(Grid(Form, "GridCdnur", 3, 9), [Is].EqualTo("B2CL," & LocalNoteNo & "," & Shown & ",C,33-Tamil Nadu,118.00,18,100.00,0.00/3"), "CDNUR tab: the local note")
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
