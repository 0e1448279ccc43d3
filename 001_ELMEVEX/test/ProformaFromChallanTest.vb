' A proforma invoice made from a delivery challan: Sales > Proforma Invoice, invoice type "From Delivery Challan", the
' challan help on the DC No cell (its condition: Invoice_Raised, SI_Raised, PF_Inv_Raised) and its lines
' (USP_MultipleDeliveryChellan_Retrive_DC, USP_DC_REFRENCE_DTL).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ProformaFromChallanTest

    <Test>
    Public Sub ProformaTakesTheChallansLinesOnce()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    ''' <summary>
    ''' The challan of SalesBillFromChallanTest.SavedChallan (3 x 100 + 2 x 50) comes into a new proforma by the DC No help:
    ''' 400 + CGST 9% 36 + SGST 9% 36 = 472. Saved, its lines keep the challan lines, which are marked taken by a proforma
    ''' (PF_Inv_Raised); the stock stays as the challan left it. Found again it shows the same; a second proforma gets no line
    ''' of the challan, nor does the sales invoice's challan help offer it; a bill made from the proforma moves no stock again;
    ''' the proforma's delete frees the lines.
    ''' </summary>
    Private Shared Sub Job()
        Dim N = CStr(Now.Ticks)
        ' SavedChallan returns comma-joined fields: Dc(0) is the challan id used in every query,
        ' Dc(1) is what the grid shows in column 3, and Dc(2), Dc(3) and Dc(4) are handed to
        ' ItemReceiptTest.Stock.
        Dim Dc = SalesBillFromChallanTest.SavedChallan(N).Split(","c)
        ' The query lists the PF_Inv_Raised flags of the challan's lines in line-id order, joined
        ' by ";", so two lines read "Y;Y" once taken and "N;N" once freed.
        Dim Raised = "select string_agg(PF_Inv_Raised::text, ';' order by Delivery_Chellan_Detail_Id) from ELMEVEX_Delivery_Chellan_Detail where Delivery_Chellan_Id=" & Dc(0)
        Update_Visible = True
        frmLogin.FMain.MnuPI.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormProformaInvoice).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ' Each call starts a new invoice for the test's customer and store, sets invoice type 1
        ' and opens the DC No help on row 1, ticking its first entry; it runs twice, and the
        ' second run finds nothing left.
        Dim NewFromChallan = Sub()
                                 ClickToolbar(Form, "Add")
                                 Find("TextBoxCustomerName").Text = "SB Customer " & N
                                 SalesBillTest.Press(Find("TextBoxCustomerName"), Keys.F2)
                                 Find("TxtWarehouse").Text = "SB Store " & N
                                 SalesBillTest.Press(Find("TxtWarehouse"), Keys.Enter)
                                 CType(Find("ComboBoxInvoice"), ComboBox).SelectedIndex = 1
                                 Grid.SetActiveCell(3, 1)
                                 SalesBillTest.Picking(Sub(List) List.Items(0).Checked = True, Sub() SalesBillTest.Press(Grid, Keys.Enter))
                             End Sub
        ' Rows 1 and 2 are read as DC number, product, quantity and rate; Val drops the cell's
        ' decimals, so "3.00" reads 3, and the net amount is appended last.
        Dim Shown = Function() String.Join(";", Enumerable.Range(1, 2).Select(Function(R) SalesBillTest.Cell(Grid, 3, R) & "," & SalesBillTest.Cell(Grid, 5, R) & "," &
                                                                                  Val(SalesBillTest.Cell(Grid, 11, R)) & "," & Val(SalesBillTest.Cell(Grid, 12, R)))) &
                                ";" & Find("TextBoxNetAmount").Text
        ' The expected lines are 3 x 100 + 2 x 50 = 400, plus CGST 9% of 36 and SGST 9% of 36,
        ' giving 472.00.
        Dim Lines = Dc(1) & ",SB Item " & N & ",3,100;" & Dc(1) & ",SB Other " & N & ",2,50;472.00"

        NewFromChallan()
        Assert.That(Shown(), [Is].EqualTo(Lines), "the challan's lines with their tax")
        Assert.That(Find("txtLPONo").Text, [Is].EqualTo("PO " & N), "the challan's PO")
        ClickToolbar(Form, "Save")
        ' Two messages are expected, the save and the print prompt; the print opens Crystal
        ' viewers, which the next line closes.
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        For Each Viewer In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Viewer.Dispose() : Next
        ' The challan's line ids in id order, compared below with the Delivery_Chellan_Detail_Id
        ' each proforma line stored.
        Dim DcLines = Rows("select string_agg(Delivery_Chellan_Detail_Id::text, ';' order by Delivery_Chellan_Detail_Id) from ELMEVEX_Delivery_Chellan_Detail where Delivery_Chellan_Id=" & Dc(0)).Split(";"c)
        Dim Stored = Rows("select H.Quotation_No,H.TotalAmount,H.VatAmount,H.SGSTAmt,H.NetAmount,string_agg(D.Delivery_Chellan_Detail_Id||':'||D.Quantity||' x '||D.Rate, ';' order by D.Quotation_Detail_Id)" &
                          " from ELMEVEX_ProformaInvoice_Header H,ELMEVEX_ProformaInvoice_Detail D where D.Quotation_Id=H.Quotation_Id and D.Delivery_Chellan_Id=" & Dc(0) &
                          " group by H.Quotation_No,H.TotalAmount,H.VatAmount,H.SGSTAmt,H.NetAmount")
        ' The quotation number is given by the server, so it is taken from the row itself and only
        ' the amounts and lines are checked.
        Assert.That(Stored, [Is].EqualTo(Stored.Split(","c)(0) & ",400.0000,36.0000,36.0000,472.0000," & DcLines(0) & ":3.0000 x 100.0000;" & DcLines(1) & ":2.0000 x 50.0000"),
                    "the proforma with the challan's lines and tax")
        ' The challan moved the stock when it was saved; the proforma must leave these balances as
        ' they were.
        Assert.That(Rows(Raised) & ";" & ItemReceiptTest.Stock(Dc(2), Dc(4)) & ";" & ItemReceiptTest.Stock(Dc(3), Dc(4)), [Is].EqualTo("Y;Y;47.0000;-2.0000"),
                    "the challan's lines taken by a proforma; the stock as the challan left it")

        ' Looking the saved proforma up by its number reloads it from the database, so the grid
        ' shown next comes from the stored rows.
        Find("TextboxQuotationNo").Text = Stored.Split(","c)(0)
        ClickToolbar(Form, "Help")
        Assert.That(Shown(), [Is].EqualTo(Lines), "found again")

        ' A second proforma for the same customer must find every line already taken and leave the
        ' DC cell empty.
        NewFromChallan()
        Assert.That(Messages, [Is].EqualTo("DC Not available For This Ledger;"), "a second proforma gets no line of the challan")
        Assert.That(SalesBillTest.Cell(Grid, 5, 1), [Is].Empty)
        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Bill = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim BillGrid As Object = Bill.Controls.Find("GridDetails", True).First()
        ClickToolbar(Bill, "Add")
        For Each Box In {"TextBoxCustomerName=SB Customer ", "TxtWarehouse=SB Store ", "txtSalesLedger=SB Sales "}
            Bill.Controls.Find(Box.Split("="c)(0), True).First().Text = Box.Split("="c)(1) & N
            SalesBillTest.Press(Bill.Controls.Find(Box.Split("="c)(0), True).First(), Keys.Enter)
        Next
        ' Invoice type 2 opens a challan help from column 4 of the sales bill; the proforma's
        ' challan must not be offered there.
        CType(Bill.Controls.Find("ComboBoxInvoice", True).First(), ComboBox).SelectedIndex = 2
        BillGrid.SetActiveCell(4, 1)
        SalesBillTest.Press(BillGrid, Keys.Enter)
        Assert.That(Messages, Does.StartWith("Records Not Found;"), "the sales invoice is not offered a challan its proforma took")
        ' Invoice type 3 builds the bill from a proforma through the help on column 2; ticking
        ' every entry brings both proforma lines, 472.00 in all.
        CType(Bill.Controls.Find("ComboBoxInvoice", True).First(), ComboBox).SelectedIndex = 3
        BillGrid.SetActiveCell(2, 1)
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(Item) Item.Checked = True), Sub() SalesBillTest.Press(BillGrid, Keys.Enter))
        Assert.That(Bill.Controls.Find("TextBoxNetAmount", True).First().Text, [Is].EqualTo("472.00"), "the proforma's two lines")
        ClickToolbar(Bill, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        ' The bill made from the proforma must leave the stock where the challan put it.
        Assert.That(ItemReceiptTest.Stock(Dc(2), Dc(4)) & ";" & ItemReceiptTest.Stock(Dc(3), Dc(4)), [Is].EqualTo("47.0000;-2.0000"),
                    "the bill from the proforma moves no stock: the challan moved it")
        Bill.Dispose()

        ' Mode leaves the add state, so the number typed next finds the saved proforma before the
        ' delete.
        ClickToolbar(Form, "Mode")
        Find("TextboxQuotationNo").Text = Stored.Split(","c)(0)
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' Deleting the proforma must reset its challan lines to not taken.
        Assert.That(Rows(Raised), [Is].EqualTo("N;N"), "the deleted proforma's lines are free again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
