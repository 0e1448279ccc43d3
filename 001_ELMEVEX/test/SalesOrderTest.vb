' The sales order job: Sales > Sales Order opens FormPurchaseOrder1, which saves through SalesOrderSave into
' ELMEVEX_SalesOrder_Hdr and ELMEVEX_SalesOrder_Dtl, finds an order again with its line through ELMEVEX_Order_NoHelp,
' prints it through USP_Salesorder_CrystalNew_print into a workbook and deletes it; a save without customer or lines,
' and the delete of an order a challan was made from, are refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesOrderTest

    ''' <summary>A customer as the customer master leaves it (every text column at least ""); returns its id.</summary>
    Friend Shared Function NewCustomer(ByVal Name As String) As String
        Rows("insert into CurrencyMaster (CurrencyId,Currency,BaseCurrency,Active,EXCHANGE_RATE) select coalesce(max(CurrencyId),0)+1,'INR','Y',1,1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1)")
        Return Rows("insert into ELMEVEX_CUSTOMER_MST select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_customer_mst') || jsonb_build_object('customer_id'," &
             "(select coalesce(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'customer_name','" & Name & "','type','C','active','Y','common','1','company_id'," & gblCompId &
             ",'group_id',1,'statecode','33','registertype','Regular'))).* returning Customer_Id")
    End Function

    ''' <summary>An unapproved, open order of this branch for a new customer, dated today; returns "id,number".</summary>
    Friend Shared Function NewOrder(ByVal Name As String) As String
        Dim Customer = NewCustomer(Name)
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
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,Sales_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                        Name & " item','S" & Now.Ticks Mod 100000 & "',250,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        Dim Uom = Rows("select coalesce(min(UOM_Id),1) from ELMEVEX_UOM_MST")

        frmLogin.FMain.MenuItemSalesOrder.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder1).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Customer = CType(Find("TextBoxSupplierName"), TextBox), Number = CType(Find("txtSalesOrderNo"), TextBox)
        Dim Grid As Object = Find("GridDetails")

        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo(Global_SelectCustomer_Message & ";"), "no customer: refused")
        Customer.Text = Name
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Customer, {New KeyEventArgs(Keys.Return)}))
        Assert.That(Val(Find("TextBoxSupplierCode").Tag), [Is].Not.EqualTo(0), "customer picked by its help")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Product Details;"), "no line: refused")

        ' One line as the product help leaves it (product, unit), then quantity and rate.
        Grid.Row = 1 : Grid.Col = 1 : Grid.Text = "1"
        Grid.Col = 5 : Grid.Text = Name & " item" : Grid.CellTag = Prod
        Grid.Col = 9 : Grid.CellTag = Uom
        Grid.Col = 13 : Grid.Text = "4"
        Grid.Col = 16 : Grid.Text = "250.00"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Stored = Rows("select H.Order_Id,H.prefix_order_no,H.Total_Amount,H.Net_Amount,H.Approve,D.Product_Id,D.Order_Qty,D.Rate,D.Amount from ELMEVEX_SalesOrder_Hdr as H" &
                          " inner join ELMEVEX_SalesOrder_Dtl as D on D.Order_Id=H.Order_Id inner join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id=H.Customer_Id where C.Customer_Name='" & Name & "'").Split(","c)
        Assert.That(String.Join(",", Stored.Skip(2)), [Is].EqualTo("1000.0000,1000.0000,N," & Prod & ",4.0000,250.0000,1000.0000"), "header and its line")
        Assert.That(CStr(Number.Tag) & "," & Number.Text, [Is].EqualTo(Stored(0) & "," & Stored(1)), "its number shown")

        ClickToolbar(Form, "Mode")
        Number.Text = Stored(1)
        ClickToolbar(Form, "Help")
        Assert.That(CStr(Number.Tag) & "," & Customer.Text, [Is].EqualTo(Stored(0) & "," & Name), "found again by the help")
        Grid.Row = 1 : Grid.Col = 5
        Assert.That(Grid.Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo(Name & " item,1000.00"), "with its line and total")

        Dim Before = Now
        ClickToolbar(Form, "Print")
        Assert.That(Messages, [Is].EqualTo(Global_StrPrintMessage & ";Export Completed ;"))
        Dim Book = New IO.DirectoryInfo(IO.Path.GetTempPath()).GetFiles("Book*.xlsx").Where(Function(f) f.LastWriteTime >= Before.AddSeconds(-1)).OrderBy(Function(f) f.LastWriteTime).Last()
        Using Wb As New ClosedXML.Excel.XLWorkbook(Book.FullName)
            Dim Sheet = Wb.Worksheet("SO-" & Stored(1))
            Assert.That(Sheet.Cell(2, 2).GetString() & "," & Sheet.Cell(2, 8).GetString() & "," & Sheet.Cell(9, 2).GetString() & "," & Sheet.Cell(9, 9).GetString(),
                        [Is].EqualTo(Name & "," & Stored(1) & "," & Name & " item,1000"), "printed: customer, number, line")
        End Using

        ' An order that a challan was made from is kept; otherwise it goes with its lines.
        Rows("update ELMEVEX_SalesOrder_Dtl set Update_DC_Qty=1 where Order_Id=" & Stored(0))
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Error 50002: Delivery Challan / Invoice Raised For This Sales Order;"), "a delivered order is kept")
        Rows("update ELMEVEX_SalesOrder_Dtl set Update_DC_Qty=0 where Order_Id=" & Stored(0))
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows("select Order_Id from ELMEVEX_SalesOrder_Hdr where Order_Id=" & Stored(0)) & Rows("select Order_Id from ELMEVEX_SalesOrder_Dtl where Order_Id=" & Stored(0)), [Is].Empty)
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
