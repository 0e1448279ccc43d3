' The sales order job: Sales > Sales Order opens FormPurchaseOrder1, which saves through SalesOrderSave into
' ELMEVEX_SalesOrder_Hdr and ELMEVEX_SalesOrder_Dtl, finds an order again with its line through ELMEVEX_Order_NoHelp,
' prints it through USP_Salesorder_CrystalNew_print into a workbook and deletes it; a save without customer or lines,
' and the delete of an order a challan was made from, are refused.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The STA apartment is needed because each job drives Windows Forms menus, forms and controls,
''' which expect a single-threaded apartment thread.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesOrderTest

    ''' <summary>A customer as the customer master leaves it (every text column at least ""); returns its id.</summary>
    Friend Shared Function NewCustomer(ByVal Name As String) As String
        ' An aggregate with no group by returns one row, and having not exists removes that row
        ' when an active base currency already exists. So INR is added only once, however many
        ' runs share the database.
        Rows("insert into CurrencyMaster (CurrencyId,Currency,BaseCurrency,Active,EXCHANGE_RATE) select coalesce(max(CurrencyId),0)+1,'INR','Y',1,1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1)")
        ' Every column of the customer table gets a default from information_schema: timestamps
        ' get now(), text and user-defined columns get the JSON string "" and the rest get 0. The
        ' || then overrides the named keys, and jsonb_populate_record turns the result into a full
        ' row. The keys are lowercase because that is how information_schema stores unquoted
        ' names.
        Return Rows("insert into ELMEVEX_CUSTOMER_MST select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_customer_mst') || jsonb_build_object('customer_id'," &
             "(select coalesce(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'customer_name','" & Name & "','type','C','active','Y','common','1','company_id'," & gblCompId &
             ",'group_id',27,'statecode','33','registertype','Regular'))).* returning Customer_Id")
    End Function

    ''' <summary>An unapproved, open order of this branch for a new customer, dated today; returns "id,number".</summary>
    Friend Shared Function NewOrder(ByVal Name As String) As String
        Dim Customer = NewCustomer(Name)
        ' Order_No is not supplied, so the returning clause reports whatever number the database
        ' stored. The id and the number come back together, which callers split on the comma.
        Return Rows("insert into ELMEVEX_SalesOrder_Hdr (Order_Id,Order_Date,Company_Id,CBranch_Id,Customer_Id,CurrencyId,Cust_PO_Ref,Net_Amount,Approve,ApproveDate)" &
                    " select coalesce(max(Order_Id),0)+1,current_date," & gblCompId & "," & gblBranchId & "," & Customer & ",(select min(CurrencyId) from CurrencyMaster),'PO " & Name &
                    "',500,'N','19000101' from ELMEVEX_SalesOrder_Hdr returning Order_Id,Order_No")
    End Function

    <Test>
    Public Sub SalesOrderSaveFindPrintRefuse()
        ClientSession.InMessageLoop(AddressOf SalesOrderJob)
    End Sub

    Private Shared Sub SalesOrderJob()
        LogIn()
        Dim Name = "SO customer " & Now.Ticks
        NewCustomer(Name)
        ' The item code is S followed by the tick count modulo 100000, which keeps it to at most
        ' six characters. The item's sales rate is 250.
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,Sales_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                        Name & " item','S" & Now.Ticks Mod 100000 & "',250,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' The smallest existing unit is used, or 1 when there are no units.
        Dim Uom = Rows("select coalesce(min(UOM_Id),1) from ELMEVEX_UOM_MST")

        frmLogin.FMain.MenuItemSalesOrder.PerformClick()
        ' Single requires exactly one open sales order child. On this screen the customer box is
        ' named TextBoxSupplierName.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder1).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Customer = CType(Find("TextBoxSupplierName"), TextBox), Number = CType(Find("txtSalesOrderNo"), TextBox)
        Dim Grid As Object = Find("GridDetails")

        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        ' Saving with no customer picked is refused first, before the lines are checked.
        Assert.That(Messages, [Is].EqualTo(Global_SelectCustomer_Message & ";"), "no customer: refused")
        Customer.Text = Name
        ' Keys.Return has the same value as Keys.Enter, so this fires the box's help. The picked
        ' id is then expected in TextBoxSupplierCode's Tag.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Customer, {New KeyEventArgs(Keys.Return)}))
        Assert.That(Val(Find("TextBoxSupplierCode").Tag), [Is].Not.EqualTo(0), "customer picked by its help")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Product Details;"), "no line: refused")

        ' One line as the product help leaves it (product, unit), then quantity and rate.
        Grid.Row = 1 : Grid.Col = 1 : Grid.Text = "1"
        ' The ids the save reads are carried in CellTag: the product here and the unit in column
        ' 9. The visible text is the description.
        Grid.Col = 5 : Grid.Text = Name & " item" : Grid.CellTag = Prod
        Grid.Col = 9 : Grid.CellTag = Uom
        Grid.Col = 13 : Grid.Text = "4"
        Grid.Col = 16 : Grid.Text = "250.00"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The fields come back in select order: 0 is the id, 1 the prefixed number, and from 2 on
        ' the amounts, approval and line values.
        Dim Stored = Rows("select H.Order_Id,H.prefix_order_no,H.Total_Amount,H.Net_Amount,H.Approve,D.Product_Id,D.Order_Qty,D.Rate,D.Amount from ELMEVEX_SalesOrder_Hdr as H" &
                          " inner join ELMEVEX_SalesOrder_Dtl as D on D.Order_Id=H.Order_Id inner join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id=H.Customer_Id where C.Customer_Name='" & Name & "'").Split(","c)
        ' Total and net are both 4 x 250 = 1000. The order stays unapproved, N.
        Assert.That(String.Join(",", Stored.Skip(2)), [Is].EqualTo("1000.0000,1000.0000,N," & Prod & ",4.0000,250.0000,1000.0000"), "header and its line")
        ' Tag holds the internal id, while the box shows the prefixed number.
        Assert.That(CStr(Number.Tag) & "," & Number.Text, [Is].EqualTo(Stored(0) & "," & Stored(1)), "its number shown")

        ClickToolbar(Form, "Mode")
        Number.Text = Stored(1)
        ' After Mode, entering the prefixed number and pressing Help loads the stored order back,
        ' with its customer.
        ClickToolbar(Form, "Help")
        Assert.That(CStr(Number.Tag) & "," & Customer.Text, [Is].EqualTo(Stored(0) & "," & Name), "found again by the help")
        Grid.Row = 1 : Grid.Col = 5
        Assert.That(Grid.Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo(Name & " item,1000.00"), "with its line and total")

        ' The time just before printing is kept and passed to WrittenBook, which opens the
        ' workbook that is read below.
        Dim Before = Now
        ClickToolbar(Form, "Print")
        Assert.That(Messages, [Is].EqualTo(Global_StrPrintMessage & ";Export Completed ;"))
        Using Wb = WrittenBook(Before)
            ' The sheet is named SO- plus the prefixed number. Row 2 holds the customer and the
            ' number, and row 9 holds the item and its amount of 1000.
            Dim Sheet = Wb.Worksheet("SO-" & Stored(1))
            Assert.That(Sheet.Cell(2, 2).GetString() & "," & Sheet.Cell(2, 8).GetString() & "," & Sheet.Cell(9, 2).GetString() & "," & Sheet.Cell(9, 9).GetString(),
                        [Is].EqualTo(Name & "," & Stored(1) & "," & Name & " item,1000"), "printed: customer, number, line")
        End Using

        ' An order that a challan was made from is kept; otherwise it goes with its lines.
        Rows("update ELMEVEX_SalesOrder_Dtl set Update_DC_Qty=1 where Order_Id=" & Stored(0))
        ' A nonzero Update_DC_Qty on a line makes the delete fail with error 50002.
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Error 50002: Delivery Challan / Invoice Raised For This Sales Order;"), "a delivered order is kept")
        ' Setting it back to 0 lets the second delete go through.
        Rows("update ELMEVEX_SalesOrder_Dtl set Update_DC_Qty=0 where Order_Id=" & Stored(0))
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' The two results are joined, so the assert holds only when both the header and its lines
        ' are gone.
        Assert.That(Rows("select Order_Id from ELMEVEX_SalesOrder_Hdr where Order_Id=" & Stored(0)) & Rows("select Order_Id from ELMEVEX_SalesOrder_Dtl where Order_Id=" & Stored(0)), [Is].Empty)
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub OrderLinesFromTheCustomersQuotation()
        ClientSession.InMessageLoop(AddressOf FromQuotationJob)
    End Sub

    ''' <summary>
    ''' A quotation of 3 of the item at 120 saved on the quotation screen; a new order with "Get Products from Quotation"
    ''' ticked lists that quotation's lines in the product help, takes the line with its quantity and rate (3 x 120 = 360)
    ''' and saves it with the quotation and its line.
    ''' </summary>
    Private Shared Sub FromQuotationJob()
        Dim N = CStr(Now.Ticks)
        ' The lookups below expect this call to have made SB Customer N, the SBI item code and the
        ' Nos unit.
        SalesBillTest.Masters(N)
        LogIn()
        Update_Visible = True
        Dim Prod = Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBI" & N & "'")
        frmLogin.FMain.MenuItemQuotation.PerformClick()
        Dim Quotation = frmLogin.FMain.MdiChildren.OfType(Of FormQuotation).Single()
        Dim QGrid As Object = Quotation.Controls.Find("GridDetails", True).First()
        ClickToolbar(Quotation, "Add")
        Quotation.Controls.Find("TextBoxCustomerName", True).First().Text = "SB Customer " & N
        SalesBillTest.Press(Quotation.Controls.Find("TextBoxCustomerName", True).First(), Keys.Return)
        ' The line as the product help leaves it (product, its unit), then quantity and rate.
        QGrid.Row = 1 : QGrid.Col = 1 : QGrid.Text = "1"
        ' The product id goes into both column 3 and column 4. The unit's id is looked up by its
        ' description.
        QGrid.Col = 3 : QGrid.CellTag = Prod
        QGrid.Col = 4 : QGrid.Text = "SB Item " & N : QGrid.CellTag = Prod
        QGrid.Col = 8 : QGrid.Text = "Nos" & N : QGrid.CellTag = Rows("select UOM_Id from ELMEVEX_UOM_MST where UOM_Description='Nos" & N & "'")
        QGrid.Col = 10 : QGrid.Text = "3"
        QGrid.Col = 11 : QGrid.Text = "120.00"
        ClickToolbar(Quotation, "Save")
        ' StartsWith allows more messages after the save.
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' 0 is the quotation id, 1 its number and 2 its single line's id, which the order line
        ' must keep.
        Dim Quoted = Rows("select H.Quotation_Id,H.Quotation_No,D.Quotation_Detail_Id from ELMEVEX_Quotation_Header H,ELMEVEX_Quotation_Detail D,ELMEVEX_CUSTOMER_MST C" &
                          " where D.Quotation_Id=H.Quotation_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'").Split(","c)
        Quotation.Dispose()

        frmLogin.FMain.MenuItemSalesOrder.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder1).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        ' The box is ticked before the customer is picked, so the product help lists that
        ' customer's quotation lines.
        CType(Find("ChkItemFromQuotation"), CheckBox).Checked = True
        Find("TextBoxSupplierName").Text = "SB Customer " & N
        SalesBillTest.Press(Find("TextBoxSupplierName"), Keys.Return)
        Grid.Col = 5 : Grid.Row = 1 : Grid.Text = "SB Item " & N
        Grid.SetActiveCell(5, 1)
        ' The first action ticks the first listed entry, and the second presses Return on the
        ' product cell. The assert below shows the quotation line arrives.
        SalesBillTest.Picking(Sub(List) List.Items(0).Checked = True, Sub() SalesBillTest.Press(Grid, Keys.Return))
        ' Columns 5, 13 and 16 hold the item, the quantity 3 and the rate 120.00.
        Assert.That(SalesBillTest.Cell(Grid, 5, 1) & "," & SalesBillTest.Cell(Grid, 13, 1) & "," & SalesBillTest.Cell(Grid, 16, 1), [Is].EqualTo("SB Item " & N & ",3,120.00"), "its line came in")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The amount is 3 x 120 = 360. Quotation_Id and QuotationDtlId must equal the quotation's
        ' id and its line's id.
        Assert.That(Rows("select D.Quotation_Id,D.QuotationDtlId,D.Product_Id,D.Order_Qty,D.Rate,D.Amount from ELMEVEX_SalesOrder_Hdr H,ELMEVEX_SalesOrder_Dtl D,ELMEVEX_CUSTOMER_MST C" &
                         " where D.Order_Id=H.Order_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo(Quoted(0) & "," & Quoted(2) & "," & Prod & ",3.0000,120.0000,360.0000"), "the line keeps its quotation")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
