' A sales invoice made from a delivery challan: Sales > Sales Invoice, invoice type "From Delivery Challan", the challan help
' on the DC No cell (ELMEVEX_SalesBillMultipleDeliveryChellanHelp) and its lines (USP_MultipleDeliveryChellan_Retrive_DC).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesBillFromChallanTest

    ''' <summary>SalesBillTest.Masters(N) and a second item, SB Other N (sales rate 50, the same 18%); a challan to the customer
    ''' from the store saved through Inventory > Delivery Challan with two lines, 3 of SB Item N at 100 and 2 of SB Other N at
    ''' 50 (the goods go out of the store with it), the customer's PO "PO N", ordered by "OB N". Logged in; returns "challan id,challan no,item id,other item id,store id".</summary>
    Friend Shared Function SavedChallan(ByVal N As String) As String
        SalesBillTest.Masters(N)
        Dim Other = Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,Sales_Rate," &
                         "Purchase_Rate,MRP_Rate,Qty_On_Hand,Active,ServiceType,CheckBoxSerialNo) select (select max(Product_Details_Id)+1 from ELMEVEX_Product_Details_Mst),'SBJ" & N &
                         "','SB Other " & N & "',UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,50,40,60,0,Active,ServiceType,CheckBoxSerialNo from ELMEVEX_Product_Details_Mst" &
                         " where ItemCode='SBI" & N & "' returning Product_Details_Id")
        LogIn()
        frmLogin.FMain.MenuItemDeliveryChallan.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDeliveryChellan).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        Find("TextBoxName").Text = "SB Customer " & N : SalesBillTest.Press(Find("TextBoxName"), Keys.Return)
        Find("TxtWarehouse").Text = "SB Store " & N : SalesBillTest.Press(Find("TxtWarehouse"), Keys.Return)
        Find("TextBoxDC_PO_No").Text = "PO " & N : Find("txtOrderedBy").Text = "OB " & N
        Grid.MaxRows = 2 ' a row for the second line
        For Each Line In {"1,SB Item ,3", "2,SB Other ,2"}
            Dim L = Line.Split(","c)
            Grid.SetActiveCell(6, CInt(L(0))) : Grid.Row = CInt(L(0)) : Grid.Col = 6 : Grid.Text = L(1) & N
            AdminScreensTest.Picking(L(1) & N, Sub() SalesBillTest.Press(Grid, Keys.Return))
            Grid.Row = CInt(L(0)) : Grid.Col = 21 : Grid.Text = L(2)
        Next
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Dc = Find("TextboxDCNo")
        Dim Saved = Dc.Tag & "," & Dc.Text
        Assert.That(Rows("select string_agg(D.Quantity||' x '||D.Rate, ';' order by D.Delivery_Chellan_Detail_Id) from ELMEVEX_Delivery_Chellan_Detail D where D.Delivery_Chellan_Id=" & Dc.Tag),
                    [Is].EqualTo("3.0000 x 100.0000;2.0000 x 50.0000"), "the challan's two lines")
        Form.Dispose()
        Return Saved & "," & Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBI" & N & "'") & "," & Other & "," &
               Rows("select Warehouse_Id from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name='SB Store " & N & "'")
    End Function

    <Test>
    Public Sub BillTakesTheChallansLinesOnce()
        ClientSession.InMessageLoop(AddressOf BillJob)
    End Sub

    ''' <summary>
    ''' The challan's lines come into a new bill by the DC No help: 3 x 100 + 2 x 50 = 400, CGST 9% 36 + SGST 9% 36 = 472. Saved,
    ''' each line keeps its challan line, which counts it as billed (SaleQty, Invoice_Raised); the stock moved with the challan
    ''' only (50 - 3 and -2). Found again and saved again (an edit) it shows and counts the same; a second bill is offered the
    ''' challan no more; the bill's delete gives the lines back to the challan.
    ''' </summary>
    Private Shared Sub BillJob()
        Dim N = CStr(Now.Ticks)
        Dim Dc = SavedChallan(N).Split(","c)
        Dim Billed = "select string_agg(SaleQty||','||Invoice_Raised, ';' order by Delivery_Chellan_Detail_Id) from ELMEVEX_Delivery_Chellan_Detail where Delivery_Chellan_Id=" & Dc(0)
        Dim Stock = Function() ItemReceiptTest.Stock(Dc(2), Dc(4)) & ";" & ItemReceiptTest.Stock(Dc(3), Dc(4))
        Assert.That(Stock(), [Is].EqualTo("47.0000;-2.0000"), "the challan took the goods out")

        Update_Visible = True
        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        Dim NewFromChallan = Sub()
                                 ClickToolbar(Form, "Add")
                                 For Each Box In {"TextBoxCustomerName=SB Customer ", "TxtWarehouse=SB Store ", "txtSalesLedger=SB Sales "}
                                     Find(Box.Split("="c)(0)).Text = Box.Split("="c)(1) & N
                                     SalesBillTest.Press(Find(Box.Split("="c)(0)), Keys.Enter)
                                 Next
                                 CType(Find("ComboBoxInvoice"), ComboBox).SelectedIndex = 2
                                 Grid.SetActiveCell(4, 1)
                             End Sub
        Dim Shown = Function() String.Join(";", Enumerable.Range(1, 2).Select(Function(R) SalesBillTest.Cell(Grid, 4, R) & "," & SalesBillTest.Cell(Grid, 7, R) & "," &
                                                                                  Val(SalesBillTest.Cell(Grid, 21, R)) & "," & Val(SalesBillTest.Cell(Grid, 25, R)))) &
                                ";" & Find("TextBoxNetAmount").Text
        Dim Lines = Dc(1) & ",SB Item " & N & ",3,100;" & Dc(1) & ",SB Other " & N & ",2,50;472.00"

        NewFromChallan()
        SalesBillTest.Picking(Sub(List) List.Items(0).Checked = True, Sub() SalesBillTest.Press(Grid, Keys.Enter))
        Assert.That(Shown(), [Is].EqualTo(Lines), "the challan's lines with their tax")
        Assert.That(Find("txtOrderNo").Text & "," & Find("txtOrderedBy").Text, [Is].EqualTo("PO " & N & ",OB " & N), "the challan's PO and who ordered")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Dim Bill = "select H.Sales_Bill_No,H.Total_Amount,H.VAT_Amount,H.SGSTAmt,H.Net_Amount,string_agg(D.Delivery_Chellan_Detail_Id||':'||D.Act_Qty||' x '||D.Act_Rate, ';' order by D.Sales_Bill_Detail_Id)" &
                   " from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_Detail D where D.Sales_Bill_Id=H.Sales_Bill_Id and D.Delivery_Chellan_Id=" & Dc(0) & " group by H.Sales_Bill_No,H.Total_Amount,H.VAT_Amount,H.SGSTAmt,H.Net_Amount"
        Dim DcLines = Rows("select string_agg(Delivery_Chellan_Detail_Id::text, ';' order by Delivery_Chellan_Detail_Id) from ELMEVEX_Delivery_Chellan_Detail where Delivery_Chellan_Id=" & Dc(0)).Split(";"c)
        Dim Stored = Rows(Bill)
        Assert.That(Stored, [Is].EqualTo(Stored.Split(","c)(0) & ",400.0000,36.0000,36.0000,472.0000," & DcLines(0) & ":3.0000 x 100.0000;" & DcLines(1) & ":2.0000 x 50.0000"), "the bill with the challan's lines and tax")
        Assert.That(Rows(Billed), [Is].EqualTo("3.0000,Y;2.0000,Y"), "the challan's lines billed in full")
        Assert.That(Stock(), [Is].EqualTo("47.0000;-2.0000"), "the bill moved no stock again")

        ClickToolbar(Form, "Mode")
        Find("TextboxBillNo").Text = Stored.Split(","c)(0)
        ClickToolbar(Form, "Help")
        Assert.That(Shown(), [Is].EqualTo(Lines), "found again")
        ClickToolbar(Form, "Edit")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Assert.That(Rows(Bill).Split(","c).Skip(1), [Is].EqualTo(Stored.Split(","c).Skip(1)), "saved again: the same lines of the challan")
        Assert.That(Rows(Billed) & ";" & Stock(), [Is].EqualTo("3.0000,Y;2.0000,Y;47.0000;-2.0000"), "counted once, no stock moved")

        NewFromChallan()
        SalesBillTest.Press(Grid, Keys.Enter)
        Assert.That(Messages, Does.StartWith("Records Not Found;"), "the billed challan is offered no more")
        Assert.That(SalesBillTest.Cell(Grid, 7, 1), [Is].Empty)

        ClickToolbar(Form, "Mode")
        Find("TextboxBillNo").Text = Stored.Split(","c)(0)
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows(Billed) & ";" & Stock(), [Is].EqualTo("0.0000,N;0.0000,N;47.0000;-2.0000"), "the deleted bill's lines are the challan's to bill again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
