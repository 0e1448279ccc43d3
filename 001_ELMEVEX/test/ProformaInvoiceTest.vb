' The proforma invoice job: Sales > Proforma Invoice opens FormProformaInvoice, which refuses an invoice without
' lines, saves header and lines through ProformaInvoiceSave, prints from USP_ProfomaInvoice_Print, finds the invoice
' again through ELMEVEX_PIHelp (frmHelp), edits it and deletes it through ProformaDelete.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Four tests, each in its own message loop: every test logs in, makes masters named with the tick
''' count, drives FormProformaInvoice through its toolbar or keys, and disposes the main form at the
''' end.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ProformaInvoiceTest

    <Test>
    Public Sub ProformaInvoiceRefuseSavePrintFindDelete()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "PI Ledger " & Now.Ticks
        ' NewLedger returns the new customer id as text, which goes into SQL as it is and is
        ' compared as a number through Val.
        Dim CustomerId = UpdateCustomerMasterTest.NewLedger(Name, "")
        ' An IGST 18% ledger, for the customer outside the company's state.
        Dim IgstId = UpdateCustomerMasterTest.NewLedger("IGST 18% " & Name, "")
        ' Turning the second ledger into an IGST ledger at 18% is what lets the invoice line carry
        ' that tax.
        Rows("update ELMEVEX_CUSTOMER_MST set TaxCat='IGST',TaxPer=18 where Customer_Id=" & IgstId & " returning Customer_Id")
        ' The product gets unit 1 as both units and an id of max plus one, taken in the same
        ' statement.
        Dim ProductId = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,UOM_Id,Snd_UOM,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                             Name & " Item',1,1,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' The base currency and a default warehouse of the company, which a new invoice takes.
        Rows("update CurrencyMaster set BaseCurrency='Y',Active=1 where CurrencyId=(select min(CurrencyId) from CurrencyMaster) and not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
        ' An aggregate without GROUP BY returns one row, and HAVING drops it when an active
        ' default store already exists, so a store is inserted only when the company has none.
        Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active,Defult) select coalesce(max(Warehouse_Id),0)+1,'PI Store',1,'Y','Y' from ELMEVEX_COMPANY_WAREHOUSE" &
             " having not exists (select 1 from ELMEVEX_COMPANY_WAREHOUSE where Active='Y' and Defult='Y' and Company_Id=" & gblCompId & ") returning Warehouse_Id")

        Update_Visible = True ' the user's setting that saves without asking first
        frmLogin.FMain.MnuPI.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormProformaInvoice).Single()
        ' Controls.Find with true searches nested containers, so a box inside a panel or tab is
        ' still found by its name.
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        ' The grid is an ActiveX spread: setting Row and Col selects a cell, and Text and CellTag
        ' then read or write that cell.
        Dim Grid = CType(Form.Controls.Find("GridDetails", True).First(), AxFPUSpreadADO.AxfpSpread)

        ClickToolbar(Form, "Add")
        Box("TextBoxCustomerName").Text = Name
        ' OnKeyDown is protected, so it is invoked by reflection to raise the box's KeyDown as a
        ' real F2 would, opening the customer help.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box("TextBoxCustomerName"), {New KeyEventArgs(Keys.F2)}))
        Assert.That(Messages, [Is].Empty)
        ' After the help, the code box's Tag holds the chosen customer's id.
        Assert.That(Box("TextBoxCustomerCode").Tag, [Is].EqualTo(Val(CustomerId)), "the customer picked by its help")
        ClickToolbar(Form, "Save")
        ' With no grid line filled in, the save must be refused.
        Assert.That(Messages, [Is].EqualTo("Please Enter the Product Details;"), "an invoice needs a line")

        ' One line, as the product help leaves it: in use (column 1), product, unit, quantity, rate and its IGST ledger and %.
        Grid.Row = 1
        Grid.Col = 1 : Grid.Text = "1"
        ' The name only labels the cell; the product id the save stores is kept in CellTag.
        Grid.Col = 5 : Grid.Text = Name & " Item" : Grid.CellTag = ProductId
        Grid.Col = 9 : Grid.CellTag = "1"
        Grid.Col = 11 : Grid.Text = "2"
        Grid.Col = 12 : Grid.Text = "50"
        ' Column 23 carries the IGST ledger's id in its tag, and column 24 holds its rate.
        Grid.Col = 23 : Grid.Text = "IGST 18% " & Name : Grid.CellTag = IgstId
        Grid.Col = 24 : Grid.Text = "18.00"
        ' 2 x 50 = 100, plus IGST 18% of 18, gives the 118 expected below.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"), "saved, and printed when asked")
        Assert.That(Application.OpenForms.OfType(Of frmCryReport).Count, [Is].EqualTo(1), "the print shown")
        Dim Stored = Rows("select H.Quotation_Id,H.Quotation_No,H.NetAmount,D.Product_Details_Id,D.Quantity,D.Amount,D.IGSTId,D.IGSTPer from ELMEVEX_ProformaInvoice_Header as H" &
                          " join ELMEVEX_ProformaInvoice_Detail as D on D.Quotation_Id=H.Quotation_Id where H.Customer_Id=" & CustomerId)
        ' The numeric columns may come back with trailing zeros such as 118.0000, so the pattern
        ' accepts any number of them.
        Assert.That(Stored, Does.Match("^\d+,\d+,118\.0*," & ProductId & ",2\.0*,100\.0*," & IgstId & ",18\.0*$"), "header and line with its tax, with an id and number given by the server")
        ' The invoice number is given by the server, so it is read back from the stored row.
        Dim Number = Stored.Split(","c)(1)

        Box("TextboxQuotationNo").Text = Number
        ClickToolbar(Form, "Help")
        Assert.That(Messages, [Is].Empty)
        Assert.That(Box("TextboxQuotationNo").Text & "," & Box("TextBoxCustomerName").Text & "," & Box("TextBoxNetAmount").Text, [Is].EqualTo(Number & "," & Name & ",118.00"), "found again")
        Grid.Row = 1 : Grid.Col = 5
        Assert.That(Grid.CellTag, [Is].EqualTo(ProductId), "with its line")

        ' Editing the quantity to 3 makes 150 plus 27 tax = 177, stored under the same invoice
        ' number.
        ClickToolbar(Form, "Edit")
        Grid.Row = 1 : Grid.Col = 11 : Grid.Text = "3"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        Assert.That(Rows("select H.Quotation_No,H.NetAmount,D.Quantity from ELMEVEX_ProformaInvoice_Header as H join ELMEVEX_ProformaInvoice_Detail as D on D.Quotation_Id=H.Quotation_Id" &
                         " where H.Customer_Id=" & CustomerId), Does.Match("^" & Number & ",177\.0*,3\.0*$"), "edited: the same invoice, its line stored again with its tax")
        Box("TextboxQuotationNo").Text = Number
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' After the delete no header is left for this customer.
        Assert.That(Rows("select Quotation_Id from ELMEVEX_ProformaInvoice_Header where Customer_Id=" & CustomerId), [Is].Empty)
        ' Cleans up only the product and customer ledger this test made.
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & ProductId)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & CustomerId)
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub AltKeysDriveTheToolbar()
        ClientSession.InMessageLoop(AddressOf AltKeysJob)
    End Sub

    ''' <summary>Alt+N starts an invoice, Alt+S saves it, Alt+H finds it again and Alt+D deletes it, each typed in a box.</summary>
    Private Shared Sub AltKeysJob()
        LogIn()
        Dim Name = "PI Alt " & Now.Ticks
        Dim CustomerId = UpdateCustomerMasterTest.NewLedger(Name, "")
        Dim ProductId = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,UOM_Id,Snd_UOM,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                             Name & " Item',1,1,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        Rows("update CurrencyMaster set BaseCurrency='Y',Active=1 where CurrencyId=(select min(CurrencyId) from CurrencyMaster) and not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
        Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active,Defult) select coalesce(max(Warehouse_Id),0)+1,'PI Store',1,'Y','Y' from ELMEVEX_COMPANY_WAREHOUSE" &
             " having not exists (select 1 from ELMEVEX_COMPANY_WAREHOUSE where Active='Y' and Defult='Y' and Company_Id=" & gblCompId & ") returning Warehouse_Id")
        Update_Visible = True
        frmLogin.FMain.MnuPI.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormProformaInvoice).Single()
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()

        ' Keyed sends the key through the form with focus in the given box; Alt+N starts a new
        ' invoice.
        DeliveryChallanTest.Keyed(Form, Box("TextboxQuotationNo"), Keys.Alt Or Keys.N)
        Box("TextBoxCustomerName").Text = Name
        DeliveryChallanTest.Keyed(Form, Box("TextBoxCustomerName"), Keys.F2)
        ' One line, as the product help leaves it: in use, product, unit, 2 at 40.
        Grid.Row = 1
        Grid.Col = 1 : Grid.Text = "1"
        Grid.Col = 5 : Grid.Text = Name & " Item" : Grid.CellTag = ProductId
        Grid.Col = 9 : Grid.CellTag = "1"
        Grid.Col = 11 : Grid.Text = "2"
        ' 2 x 40 = 80 with no tax columns set, so the net amount is 80.
        Grid.Col = 12 : Grid.Text = "40"
        DeliveryChallanTest.Keyed(Form, Box("TextBoxCustomerName"), Keys.Alt Or Keys.S)
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' The print opens Crystal viewers, which are closed before the check.
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        Dim Stored = Rows("select H.Quotation_No,H.NetAmount,D.Product_Details_Id,D.Quantity from ELMEVEX_ProformaInvoice_Header as H" &
                          " join ELMEVEX_ProformaInvoice_Detail as D on D.Quotation_Id=H.Quotation_Id where H.Customer_Id=" & CustomerId).Split(","c)
        ' The invoice number is skipped; only the net amount, product and quantity are matched.
        Assert.That(String.Join(",", Stored.Skip(1)), Does.Match("^80\.0*," & ProductId & ",2\.0*$"), "saved by Alt+S")

        Box("TextboxQuotationNo").Text = Stored(0)
        DeliveryChallanTest.Keyed(Form, Box("TextboxQuotationNo"), Keys.Alt Or Keys.H)
        ' Messages is prefixed to the text, so any message shown would break the match.
        Assert.That(Messages & Box("TextBoxCustomerName").Text & "," & Box("TextBoxNetAmount").Text, [Is].EqualTo(Name & ",80.00"), "found again by Alt+H")
        DeliveryChallanTest.Keyed(Form, Box("TextboxQuotationNo"), Keys.Alt Or Keys.D)
        ' The count is appended after the messages, so both the delete's messages and zero headers
        ' are checked in one string.
        Assert.That(Messages & Rows("select count(*) from ELMEVEX_ProformaInvoice_Header where Customer_Id=" & CustomerId), [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;0"), "deleted by Alt+D")
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ExcelHoldsTheLinesTaxAndTotals()
        ClientSession.InMessageLoop(AddressOf ExcelJob)
    End Sub

    ''' <summary>
    ''' An invoice within the state saved with two lines as the product help leaves them, 2 x 250 at 12% and 1 x 300 at
    ''' 18% (CGST and SGST ledgers at half the rate): 800 + CGST 57 + SGST 57 = 914; toolbar Excel writes both lines and
    ''' the totals with the tax.
    ''' </summary>
    Private Shared Sub ExcelJob()
        LogIn()
        Dim N = CStr(Now.Ticks)
        Dim CustomerId = UpdateCustomerMasterTest.NewLedger("PX Customer " & N, "")
        ' State code 33 with a regular registration makes the customer one within the state, so
        ' the lines take CGST and SGST.
        Rows("update ELMEVEX_CUSTOMER_MST set StateCode='33',RegisterType='Regular' where Customer_Id=" & CustomerId & " returning Customer_Id")
        Dim Ledgers As New Dictionary(Of String, String)
        ' Each label splits into tax category and rate: "CGST 6" gives TaxCat CGST and TaxPer 6,
        ' one ledger for each half of the 12% and 18% rates.
        For Each Tax In {"CGST 6", "SGST 6", "CGST 9", "SGST 9"}
            Ledgers(Tax) = UpdateCustomerMasterTest.NewLedger(Tax & "% " & N, "")
            Rows("update ELMEVEX_CUSTOMER_MST set TaxCat='" & Tax.Split(" "c)(0) & "',TaxPer=" & Tax.Split(" "c)(1) & " where Customer_Id=" & Ledgers(Tax) & " returning Customer_Id")
        Next
        ' A base currency named INR is added only when no active base currency exists, by the same
        ' HAVING pattern as the store.
        Rows("insert into CurrencyMaster (CurrencyId,Currency,BaseCurrency,Active,EXCHANGE_RATE) select coalesce(max(CurrencyId),0)+1,'INR','Y',1,1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1)")
        Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active,Defult) select coalesce(max(Warehouse_Id),0)+1,'PI Store',1,'Y','Y' from ELMEVEX_COMPANY_WAREHOUSE" &
             " having not exists (select 1 from ELMEVEX_COMPANY_WAREHOUSE where Active='Y' and Defult='Y' and Company_Id=" & gblCompId & ") returning Warehouse_Id")

        Update_Visible = True
        frmLogin.FMain.MnuPI.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormProformaInvoice).Single()
        Dim Box As Func(Of String, TextBox) = Function(Named) CType(Form.Controls.Find(Named, True).First(), TextBox)
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()
        ClickToolbar(Form, "Add")
        Box("TextBoxCustomerName").Text = "PX Customer " & N
        SalesBillTest.Press(Box("TextBoxCustomerName"), Keys.F2)
        Grid.MaxRows = 3 ' the product help adds a row for each product it gives
        ' Each spec is row, label, quantity, rate and half rate: "1,12,2,250,6" is 2 x 250 = 500
        ' with 30 CGST and 30 SGST, and "2,18,1,300,9" is 300 with 27 each; totals are 800, 57, 57
        ' and 914.
        For Each Line In {"1,12,2,250,6", "2,18,1,300,9"}
            Dim L = Line.Split(","c)
            Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,UOM_Id,Snd_UOM,Active) select coalesce(max(Product_Details_Id),0)+1,'PX item " &
                            L(1) & " " & N & "',1,1,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
            Grid.Row = CInt(L(0))
            Grid.Col = 1 : Grid.Text = "1"
            Grid.Col = 5 : Grid.Text = "PX item " & L(1) & " " & N : Grid.CellTag = Prod
            Grid.Col = 9 : Grid.CellTag = "1"
            Grid.Col = 11 : Grid.Text = L(2)
            Grid.Col = 12 : Grid.Text = L(3)
            Grid.Col = 19 : Grid.Text = "CGST " & L(4) & "% " & N : Grid.CellTag = Ledgers("CGST " & L(4))
            Grid.Col = 20 : Grid.Text = L(4)
            Grid.Col = 21 : Grid.Text = "SGST " & L(4) & "% " & N : Grid.CellTag = Ledgers("SGST " & L(4))
            Grid.Col = 22 : Grid.Text = L(4)
        Next
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        Dim Stored = Rows("select H.Quotation_No,H.TotalAmount,H.VatAmount,H.SGSTAmt,H.NetAmount from ELMEVEX_ProformaInvoice_Header H where H.Customer_Id=" & CustomerId)
        Assert.That(Stored, Does.Match(",800\.0*,57\.0*,57\.0*,914\.0*$"), "saved with its tax")
        Box("TextboxQuotationNo").Text = Stored.Split(","c)(0)
        ClickToolbar(Form, "Help")

        ' Before marks the time just ahead of the export and is handed to WrittenBook.
        Dim Before = Now
        ClickToolbar(Form, "Excel")
        Assert.That(Messages, [Is].EqualTo(Global_eXPORT_Message & ";Export Completed ;"))
        Using Wb = WrittenBook(Before)
            ' The sheet is named after the invoice number with a "PI-" prefix.
            Dim Sheet = Wb.Worksheet("PI-" & Box("TextboxQuotationNo").Text)
            ' B2 holds the customer; rows 8 to 16 hold the two item lines and then seven total
            ' lines, read from columns 3, 9 and 10.
            Assert.That(Sheet.Cell(2, 2).GetString() & ";" & String.Join(";", Enumerable.Range(8, 9).Select(Function(R) Sheet.Cell(R, 3).GetString() & "," & Sheet.Cell(R, 9).GetString() & "," & Sheet.Cell(R, 10).GetString())),
                        [Is].EqualTo("PX Customer " & N & ";PX item 12 " & N & ",12,500;PX item 18 " & N & ",18,300;,Gross Amount,800;,Discount Amount,0;,CGST Amount,57;,SGST Amount,57;" &
                                     ",Cess Amount,0;,Round Off(+),0;,Net Amount(INR),914"))
        End Using
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub WarehousePickedByEnterIsSaved()
        ClientSession.InMessageLoop(AddressOf WarehouseJob)
    End Sub

    ''' <summary>A store that is not the default, typed in the warehouse box and picked by Enter, is the saved invoice's warehouse.</summary>
    Private Shared Sub WarehouseJob()
        Dim N = CStr(Now.Ticks)
        ' Masters makes the SB-named customer, store, item and unit used below.
        SalesBillTest.Masters(N)
        LogIn()
        Dim Store = Rows("select Warehouse_Id from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name='SB Store " & N & "'")
        Update_Visible = True
        frmLogin.FMain.MnuPI.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormProformaInvoice).Single()
        Dim Box As Func(Of String, TextBox) = Function(Named) CType(Form.Controls.Find(Named, True).First(), TextBox)
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()
        ClickToolbar(Form, "Add")
        Box("TextBoxCustomerName").Text = "SB Customer " & N
        SalesBillTest.Press(Box("TextBoxCustomerName"), Keys.F2)
        Box("TxtWarehouse").Text = "SB Store " & N
        ' Enter picks the typed store, and its id ends up in the box's Tag.
        SalesBillTest.Press(Box("TxtWarehouse"), Keys.Enter)
        Assert.That(CStr(Box("TxtWarehouse").Tag), [Is].EqualTo(Store), "the store picked by its help")
        ' One line, as the product help leaves it: in use, product, unit, quantity and rate.
        Grid.Row = 1
        Grid.Col = 1 : Grid.Text = "1"
        ' The product and unit ids are looked up by the codes Masters gave them.
        Grid.Col = 5 : Grid.Text = "SB Item " & N : Grid.CellTag = Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBI" & N & "'")
        Grid.Col = 9 : Grid.CellTag = Rows("select UOM_Id from ELMEVEX_UOM_MST where UOM_Description='Nos" & N & "'")
        Grid.Col = 11 : Grid.Text = "2"
        Grid.Col = 12 : Grid.Text = "50"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        ' 2 x 50 = 100 with no tax, saved under the store picked rather than the default.
        Assert.That(Rows("select H.Warehouse_id,H.NetAmount from ELMEVEX_ProformaInvoice_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    Does.Match("^" & Store & ",100\.0*$"), "saved with that store: 2 x 50")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
