' The sales invoice made from a proforma: Sales > Sales Invoice, invoice type "From Proforma Invoice", takes the lines
' of a proforma saved through Sales > Proforma Invoice by the help on the PI No cell (FormSalesBill.PINo_Help); each
' saved line keeps the proforma and the proforma line it came from (PIId, PI_Detail_Id).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs in a single-threaded apartment because the job drives Windows Forms screens.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesBillFromProformaTest

    <Test>
    Public Sub BillFromAProformaKeepsItsLines()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    ''' <summary>
    ''' A proforma of 2 x 100 at 18% and 3 x 250 at 12% within the state (each product picked by its help on the
    ''' proforma's product cell): 950 + CGST 63 + SGST 63 = 1076, no stock moved. The bill "From Proforma Invoice" takes
    ''' both lines by the PI No help: the same figures, each line keeping its proforma line; the bill takes 2 and 3 out of
    ''' the store (50 each), and found again its lines carry the proforma and its lines.
    ''' </summary>
    Private Shared Sub Job()
        ' The tick count makes every name, item code and store unique to this run.
        Dim N = CStr(Now.Ticks)
        ' A second set of masters with the suffix "T" & N gives the item SBIT N and the tax GST 18
        ' T N.
        SalesBillTest.Masters("T" & N)
        ' The second tax becomes 12% and its item is split as CGST 6 and SGST 6 at a rate of 250,
        ' so the two lines carry different tax. The returning clause gives Rows a value to read.
        Rows("update ELMEVEX_TAX_MST set Tax_Percentage=12 where Tax_Description='GST 18 T" & N & "' returning Tax_Id")
        Rows("update ELMEVEX_Product_Details_Mst set CGSTPer=6,SGSTPer=6,Sales_Rate=250 where ItemCode='SBIT" & N & "' returning Product_Details_Id")
        ' Ledger rows for CGST 6% and SGST 6% of this run are stored as customer rows with TaxCat
        ' and TaxPer, for the 12% line's tax to find.
        For Each Cat In {"CGST", "SGST"}
            Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,TaxCat,TaxPer) select isnull(max(Customer_Id),0)+1,'" & Cat & " 6% " & N & "',1,'Y','0',23,'" &
                 Cat & "',6 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Next
        SalesBillTest.Masters(N)
        Dim Store = Rows("select Warehouse_Id from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name='SB Store " & N & "'")
        ' The T item's opening balance is moved into this run's store, so both items hold 50 where
        ' InStock reads them.
        Rows("update ELMEVEX_Branch_Wise_Opening_Balance set WareHouseId=" & Store & " where Product_Details_Id=(select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBIT" & N & "') returning OpeningBal_Id")
        ' SBI N sorts before SBIT N because it is a prefix of it. So Products(0) is the 18% item
        ' at 100 and Products(1) the 12% item at 250, in the same order as the lines.
        Dim Products = Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode in ('SBI" & N & "','SBIT" & N & "') order by ItemCode").Split(";"c)
        LogIn()
        Update_Visible = True

        frmLogin.FMain.MnuPI.PerformClick()
        Dim PI = frmLogin.FMain.MdiChildren.OfType(Of FormProformaInvoice).Single()
        Dim PFind = Function(Name As String) PI.Controls.Find(Name, True).First()
        Dim PGrid As Object = PFind("GridDetails")
        ClickToolbar(PI, "Add")
        PFind("TextBoxCustomerName").Text = "SB Customer " & N
        SalesBillTest.Press(PFind("TextBoxCustomerName"), Keys.F2)
        PFind("TxtWarehouse").Text = "SB Store " & N
        SalesBillTest.Press(PFind("TxtWarehouse"), Keys.Enter)
        For Each Line In {"1,SB Item " & N & ",2", "2,SB Item T" & N & ",3"}
            Dim L = Line.Split(","c)
            ' The product name is typed into column 5 and that cell is made active before Enter,
            ' so the help lists that product and its first entry is ticked.
            PGrid.Col = 5 : PGrid.Row = CInt(L(0)) : PGrid.Text = L(1)
            PGrid.SetActiveCell(5, CInt(L(0)))
            SalesBillTest.Picking(Sub(List) List.Items(0).Checked = True, Sub() SalesBillTest.Press(PGrid, Keys.Enter))
            SalesBillTest.TypeInto(PGrid, 11, CInt(L(0)), L(2))
        Next
        ClickToolbar(PI, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        ' ToArray copies the list first, because disposing a viewer changes OpenForms while it is
        ' being walked.
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        PI.Dispose()
        Dim Proforma = Rows("select H.Quotation_Id,H.Quotation_No,H.TotalAmount,H.VatAmount,H.SGSTAmt,H.NetAmount from ELMEVEX_ProformaInvoice_Header H,ELMEVEX_CUSTOMER_MST C" &
                            " where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'").Split(","c)
        ' 2 x 100 + 3 x 250 = 950. CGST is 200 x 9% + 750 x 6% = 18 + 45 = 63, and SGST is the
        ' same. 950 + 63 + 63 = 1076.
        Assert.That(String.Join(",", Proforma.Skip(2)), [Is].EqualTo("950.0000,63.0000,63.0000,1076.0000"), "the proforma: 200 + 750, CGST and SGST 18 + 45")
        ' Ordered by detail id, so PILines(0) and PILines(1) follow the lines as entered.
        Dim PILines = Rows("select Quotation_Detail_Id from ELMEVEX_ProformaInvoice_Detail where Quotation_Id=" & Proforma(0) & " order by Quotation_Detail_Id").Split(";"c)
        Dim InStock = Function() ItemReceiptTest.Stock(Products(0), Store) & "," & ItemReceiptTest.Stock(Products(1), Store)
        Assert.That(InStock(), [Is].EqualTo("50.0000,50.0000"), "the proforma moves no stock")

        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        For Each Box In {"TextBoxCustomerName=SB Customer ", "TxtWarehouse=SB Store ", "txtSalesLedger=SB Sales "}
            Find(Box.Split("="c)(0)).Text = Box.Split("="c)(1) & N
            SalesBillTest.Press(Find(Box.Split("="c)(0)), Keys.Enter)
        Next
        ' Index 3 is the "From Proforma Invoice" type, which is stored as "From PI" in
        ' SalesInvoice.
        CType(Find("ComboBoxInvoice"), ComboBox).SelectedIndex = 3
        ' Column 2 of row 1 is the PI No cell, where Enter opens the proforma help and every
        ' listed line is ticked.
        Grid.SetActiveCell(2, 1)
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(Item) Item.Checked = True), Sub() SalesBillTest.Press(Grid, Keys.Enter))
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("1076.00"), "950, CGST 63 and SGST 63")
        ' The number is read before saving and checked against the stored header.
        Dim BillNo = Find("TextboxBillNo").Text
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Assert.That(Rows("select H.Sales_Bill_No,H.SalesInvoice,H.Total_Amount,H.VAT_Amount,H.SGSTAmt,H.Net_Amount from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C" &
                         " where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo(BillNo & ",From PI,950.0000,63.0000,63.0000,1076.0000"), "the proforma's totals and tax")
        Assert.That(Rows("select D.Product_Details_Id,D.Act_Qty,D.Act_Rate,D.Amount,D.VAT_Percentage,D.SGSTPer,D.PIId,D.PI_Detail_Id from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_Detail D,ELMEVEX_CUSTOMER_MST C" &
                         " where D.Sales_Bill_Id=H.Sales_Bill_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "' order by D.Sales_Bill_Detail_Id"),
                    [Is].EqualTo(Products(0) & ",2.0000,100.0000,200.0000,9.0000,9.0000," & Proforma(0) & "," & PILines(0) & ";" &
                                 Products(1) & ",3.0000,250.0000,750.0000,6.0000,6.0000," & Proforma(0) & "," & PILines(1)), "each line keeps the proforma line it came from")
        ' The bill takes 2 and 3 out of 50 each, leaving 48 and 47, while the proforma had moved
        ' nothing.
        Assert.That(InStock(), [Is].EqualTo("48.0000,47.0000"), "the bill moves the stock once")

        Find("TextboxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
        ' Reads one row of the found bill. Column 2 gives the proforma number as text and its id
        ' as CellTag, column 18 gives the proforma line as CellTag, and columns 21 and 43 give
        ' quantity and amount. Val drops the formatting, so "2.00" becomes 2.
        Dim Found = Function(Row As Integer)
                        Grid.Row = Row
                        Grid.Col = 2 : Dim Text = Grid.Text & "," & Grid.CellTag
                        Grid.Col = 18 : Text &= "," & Grid.CellTag
                        Return Text & "," & Val(SalesBillTest.Cell(Grid, 21, Row)) & "," & Val(SalesBillTest.Cell(Grid, 43, Row))
                    End Function
        Assert.That(Found(1) & ";" & Found(2), [Is].EqualTo(Proforma(1) & "," & Proforma(0) & "," & PILines(0) & ",2,200;" & Proforma(1) & "," & Proforma(0) & "," & PILines(1) & ",3,750"),
                    "found again: each line's proforma number and id, its proforma line, quantity and amount")
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("1076.00"))
        ' The bill screen is closed before the main form that holds it.
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
