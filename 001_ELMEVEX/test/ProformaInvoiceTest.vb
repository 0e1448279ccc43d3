' The proforma invoice job: Sales > Proforma Invoice opens FormProformaInvoice, which refuses an invoice without
' lines, saves header and lines through ProformaInvoiceSave, prints from USP_ProfomaInvoice_Print, finds the invoice
' again through ELMEVEX_PIHelp (frmHelp), edits it and deletes it through ProformaDelete.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ProformaInvoiceTest

    <Test>
    Public Sub ProformaInvoiceRefuseSavePrintFindDelete()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "PI Ledger " & Now.Ticks
        Dim CustomerId = UpdateCustomerMasterTest.NewLedger(Name, "")
        ' An IGST 18% ledger, for the customer outside the company's state.
        Dim IgstId = UpdateCustomerMasterTest.NewLedger("IGST 18% " & Name, "")
        Rows("update ELMEVEX_CUSTOMER_MST set TaxCat='IGST',TaxPer=18 where Customer_Id=" & IgstId & " returning Customer_Id")
        Dim ProductId = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,UOM_Id,Snd_UOM,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                             Name & " Item',1,1,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' The base currency and a default warehouse of the company, which a new invoice takes.
        Rows("update CurrencyMaster set BaseCurrency='Y',Active=1 where CurrencyId=(select min(CurrencyId) from CurrencyMaster) and not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
        Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active,Defult) select coalesce(max(Warehouse_Id),0)+1,'PI Store',1,'Y','Y' from ELMEVEX_COMPANY_WAREHOUSE" &
             " having not exists (select 1 from ELMEVEX_COMPANY_WAREHOUSE where Active='Y' and Defult='Y' and Company_Id=" & gblCompId & ") returning Warehouse_Id")

        Update_Visible = True ' the user's setting that saves without asking first
        frmLogin.FMain.MnuPI.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormProformaInvoice).Single()
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        Dim Grid = CType(Form.Controls.Find("GridDetails", True).First(), AxFPUSpreadADO.AxfpSpread)

        ClickToolbar(Form, "Add")
        Box("TextBoxCustomerName").Text = Name
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box("TextBoxCustomerName"), {New KeyEventArgs(Keys.F2)}))
        Assert.That(Messages, [Is].Empty)
        Assert.That(Box("TextBoxCustomerCode").Tag, [Is].EqualTo(Val(CustomerId)), "the customer picked by its help")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Product Details;"), "an invoice needs a line")

        ' One line, as the product help leaves it: in use (column 1), product, unit, quantity, rate and its IGST ledger and %.
        Grid.Row = 1
        Grid.Col = 1 : Grid.Text = "1"
        Grid.Col = 5 : Grid.Text = Name & " Item" : Grid.CellTag = ProductId
        Grid.Col = 9 : Grid.CellTag = "1"
        Grid.Col = 11 : Grid.Text = "2"
        Grid.Col = 12 : Grid.Text = "50"
        Grid.Col = 23 : Grid.Text = "IGST 18% " & Name : Grid.CellTag = IgstId
        Grid.Col = 24 : Grid.Text = "18.00"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"), "saved, and printed when asked")
        Assert.That(Application.OpenForms.OfType(Of frmCryReport).Count, [Is].EqualTo(1), "the print shown")
        Dim Stored = Rows("select H.Quotation_Id,H.Quotation_No,H.NetAmount,D.Product_Details_Id,D.Quantity,D.Amount,D.IGSTId,D.IGSTPer from ELMEVEX_ProformaInvoice_Header as H" &
                          " join ELMEVEX_ProformaInvoice_Detail as D on D.Quotation_Id=H.Quotation_Id where H.Customer_Id=" & CustomerId)
        Assert.That(Stored, Does.Match("^\d+,\d+,118\.0*," & ProductId & ",2\.0*,100\.0*," & IgstId & ",18\.0*$"), "header and line with its tax, with an id and number given by the server")
        Dim Number = Stored.Split(","c)(1)

        Box("TextboxQuotationNo").Text = Number
        ClickToolbar(Form, "Help")
        Assert.That(Messages, [Is].Empty)
        Assert.That(Box("TextboxQuotationNo").Text & "," & Box("TextBoxCustomerName").Text & "," & Box("TextBoxNetAmount").Text, [Is].EqualTo(Number & "," & Name & ",118.00"), "found again")
        Grid.Row = 1 : Grid.Col = 5
        Assert.That(Grid.CellTag, [Is].EqualTo(ProductId), "with its line")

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
        Assert.That(Rows("select Quotation_Id from ELMEVEX_ProformaInvoice_Header where Customer_Id=" & CustomerId), [Is].Empty)
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & ProductId)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & CustomerId)
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub WarehousePickedByEnterIsSaved()
        ClientSession.InMessageLoop(AddressOf WarehouseJob)
    End Sub

    ''' <summary>A store that is not the default, typed in the warehouse box and picked by Enter, is the saved invoice's warehouse.</summary>
    Private Shared Sub WarehouseJob()
        Dim N = CStr(Now.Ticks)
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
        SalesBillTest.Press(Box("TxtWarehouse"), Keys.Enter)
        Assert.That(CStr(Box("TxtWarehouse").Tag), [Is].EqualTo(Store), "the store picked by its help")
        ' One line, as the product help leaves it: in use, product, unit, quantity and rate.
        Grid.Row = 1
        Grid.Col = 1 : Grid.Text = "1"
        Grid.Col = 5 : Grid.Text = "SB Item " & N : Grid.CellTag = Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBI" & N & "'")
        Grid.Col = 9 : Grid.CellTag = Rows("select UOM_Id from ELMEVEX_UOM_MST where UOM_Description='Nos" & N & "'")
        Grid.Col = 11 : Grid.Text = "2"
        Grid.Col = 12 : Grid.Text = "50"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        Assert.That(Rows("select H.Warehouse_id,H.NetAmount from ELMEVEX_ProformaInvoice_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    Does.Match("^" & Store & ",100\.0*$"), "saved with that store: 2 x 50")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
