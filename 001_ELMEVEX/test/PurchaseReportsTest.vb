' The purchase reports under Reports > Purchase MIS, each opened from its menu item: the purchase register, the month
' wise purchase register, supplier wise item purchase and the purchase order status (also opened as Purchase Order),
' loaded into their grids and printed, from a bill and an order that the test makes for its own supplier.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PurchaseReportsTest

    ''' <summary>A supplier under Sundry Creditors, two items, a bill today of 2 x 100 with 9% + 9% in the login branch, and
    ''' an order today of 5 of the first item (all received) and 4 of the second (1 received).</summary>
    Private Shared Sub Documents(ByVal N As String)
        ' NextId returns SQL text, not a number, so each insert computes max plus one of its own
        ' key at the moment it runs.
        Dim NextId = Function(Table As String, Key As String) "(select isnull(max(" & Key & "),0)+1 from " & Table & ")"
        ' The supplier as the master leaves it (every text column at least "", the supplier help reads them all).
        Rows("insert into ELMEVEX_CUSTOMER_MST select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_customer_mst') || jsonb_build_object('customer_id'," &
             "(select coalesce(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'customer_name','PR Supplier " & N & "','type','S','active','Y','common','0','company_id',1," &
             "'group_id',(select Group_Id from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Creditors')))).*")
        ' The unit's description carries N, so the two items below can find exactly this unit by
        ' description.
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & NextId("ELMEVEX_UOM_MST", "UOM_Id") & ",'Box" & N & "') returning UOM_Id")
        ' Items A and B get codes PRA and PRB plus N and descriptions "PR Item A" and "PR Item B"
        ' plus N, both in the new unit.
        For Each Item In {"A", "B"}
            Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Active) select " & NextId("ELMEVEX_Product_Details_Mst", "Product_Details_Id") &
                 ",'PR" & Item & N & "','PR Item " & Item & N & "',UOM_Id,'Y' from ELMEVEX_UOM_MST where UOM_Description='Box" & N & "' returning Product_Details_Id")
        Next
        ' Supplier is a shared FROM and WHERE tail that joins the supplier, found by name, with
        ' item A, found by code; being one row, it makes each select that ends with it insert a
        ' single row.
        Dim Supplier = " from ELMEVEX_CUSTOMER_MST C,ELMEVEX_Product_Details_Mst P where C.Customer_Name='PR Supplier " & N & "' and P.ItemCode='PRA" & N & "'"
        ' The header totals follow the summary: 200 taxable, 18 on each of the two tax columns and
        ' 200 + 18 + 18 = 236 net, in the login branch.
        Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,PurInvNo,PurInvDate,Supplier_Id,Company_Id,Branch_Id,Total_Amount,Discount_Amount,VAT_Amount,SGSTAmt,IGSTAmt,Net_Amount) select " &
             NextId("Elmevex_PurchaseBill_Hdr", "PurId") & ",'',current_date,'INV" & N & "',current_date,C.Customer_Id,1," & Val(gblBranchDet.Branch_Id) & ",200,0,18,18,0,236" & Supplier & " returning PurId")
        ' One bill line for item A of 2 at 100 = 200, linked to the header through its invoice
        ' number.
        Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,Product_Details_Id,Act_UOM,Act_Qty,Quantity,Purchase_Rate,Amount) select " & NextId("Elmevex_PurchaseBill_Dtl", "PurDtlId") &
             ",H.PurId,P.Product_Details_Id,P.UOM_Id,2,2,100,200 from Elmevex_PurchaseBill_Hdr H,ELMEVEX_Product_Details_Mst P where H.PurInvNo='INV" & N & "' and P.ItemCode='PRA" & N & "' returning PurDtlId")
        ' The order header is created for the same supplier, with company 1 and branch 1.
        Rows("insert into ELMEVEX_PO_Header (PO_Id,PO_No,PO_Date,Company_Id,Supplier_Id,Branch_Id) select " & NextId("ELMEVEX_PO_Header", "PO_Id") & ",0,current_date,1,C.Customer_Id,1" & Supplier & " returning PO_Id")
        ' Each entry is item, ordered and received: A is ordered 5 with 5 received, and B is
        ' ordered 4 with 1 received, the received quantity going into Update_Receipt_Quantity.
        For Each Line In {"A,5,5", "B,4,1"}
            Rows("insert into ELMEVEX_PO_Detail (PO_Detail_Id,PO_Id,Product_Details_Id,UOM_Id,Order_Quantity,Rate,Update_Receipt_Quantity) select " & NextId("ELMEVEX_PO_Detail", "PO_Detail_Id") &
                 ",H.PO_Id,P.Product_Details_Id,P.UOM_Id," & Line.Split(","c)(1) & ",100," & Line.Split(","c)(2) & " from ELMEVEX_CUSTOMER_MST C,ELMEVEX_Product_Details_Mst P,ELMEVEX_PO_Header H" &
                 " where C.Customer_Name='PR Supplier " & N & "' and P.ItemCode='PR" & Line.Split(","c)(0) & N & "' and H.Supplier_Id=C.Customer_Id returning PO_Detail_Id")
        Next
    End Sub

    ''' <summary>The screen of type T that this menu item opens, with the supplier of N picked through its help in this box.</summary>
    Private Shared Function Open(Of T As Form)(ByVal Item As MenuItem, ByVal N As String, Optional ByVal Box As String = "TextBoxSupplier") As T
        ' The menu click goes through Answering so that any error box it raises is recorded
        ' instead of blocking.
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        ' Last takes the newest form of this type, since the same form type is opened from more
        ' than one menu item.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of T).Last()
        Dim Supplier = Form.Controls.Find(Box, True).First()
        Supplier.Text = "PR Supplier " & N
        ' Enter is sent through the protected OnKeyDown by reflection, which runs the supplier
        ' help and sets the box's Tag to the chosen id.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Supplier, {New KeyEventArgs(Keys.Enter)}))
        ' The check fails only when there is no message and the Tag's value is 0; for example, an
        ' empty Tag with no message gives "0", while a picked supplier with id 57 gives "57".
        Assert.That(Messages & Val(Supplier.Tag), [Is].Not.EqualTo("0"), "the supplier picked")
        Return Form
    End Function

    Private Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        ' The button is found by name anywhere in the form and clicked with its message boxes
        ' answered.
        Answering(Sub() CType(Form.Controls.Find(Button, True).First(), Button).PerformClick())
    End Sub

    ''' <summary>The grid's rows, these columns of each joined by ",", rows by ";".</summary>
    Private Shared Function Grid(ByVal Form As Form, ByVal Name As String, ByVal ParamArray Cols As Integer()) As String
        Dim G As Object = Form.Controls.Find(Name, True).First()
        ' Rows run from 1 to MaxRows, and each cell is read by setting Row and Col first; for
        ' example, two rows read at columns 3 and 5 give "a,b;c,d".
        Return String.Join(";", Enumerable.Range(1, G.MaxRows).Select(Function(r) String.Join(",", Cols.Select(Function(c)
                                                                                                                   G.Row = r : G.Col = c
                                                                                                                   Return CStr(G.Text)
                                                                                                               End Function))))
    End Function

    ''' <summary>The viewer's rows (its first data source), these columns of each joined by ",", rows by ";"; the viewer is closed.</summary>
    Private Shared Function Printed(ByVal ParamArray Columns As String()) As String
        ' Printing must have raised no message, and Single requires exactly one report viewer to
        ' be open.
        Assert.That(Messages, [Is].Empty, "printed without a message")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The first data source's Value is taken as the report's DataTable before the viewer is
        ' disposed.
        Dim Table As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.First().Value
        Viewer.Dispose()
        ' Values are converted with CStr straight from the table, which is why decimal columns
        ' appear with four places, such as 200.0000.
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    <Test>
    Public Sub RegistersOfTheSupplierListedAndPrinted()
        ClientSession.InMessageLoop(AddressOf RegisterJob)
    End Sub

    Private Shared Sub RegisterJob()
        ' The ticks make every name and code unique, so reports filtered by this supplier see only
        ' the documents made here.
        Dim N = CStr(Now.Ticks)
        LogIn()
        Documents(N)
        Dim Register = Open(Of FormPurchaseReport)(frmLogin.FMain.MnuPurchaseRegister, N)
        Press(Register, "ButtonLoad")
        ' The register row reads supplier, invoice, 200.00 taxable, 0.00 discount, 36.00 tax (18 +
        ' 18) and 236.00 net.
        Assert.That(Grid(Register, "GridDtls", 3, 4, 6, 7, 8, 9), [Is].EqualTo("PR Supplier " & N & ",INV" & N & ",200.00,0.00,36.00,236.00"), "the bill in the register")
        Press(Register, "ButtonShowReport")
        ' The printed Vat field is the rate, 9% + 9% = 18, not the tax amount.
        Assert.That(Printed("Customer_Name", "SalesAmountWithoutAmt", "Vat", "BillNetAmt"), [Is].EqualTo("PR Supplier " & N & ",200.0000,18.00,236.0000"), "printed, 18% tax")
        ' With the company box cleared, Load must be refused with one message.
        Register.Controls.Find("TextBoxCompany", True).First().Text = ""
        Press(Register, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"), "no company, refused")
        Register.Dispose()

        ' The same report form type is opened from another menu item; Open picks it with Last, the
        ' register having been disposed.
        Dim Items = Open(Of FormPurchaseReport)(frmLogin.FMain.MenuItemSupplierwiseItemPurchase, N)
        Press(Items, "ButtonLoad")
        ' The item line reads supplier, item, unit, quantity 2.00, rate 100.00 and amount 200.00.
        Assert.That(Grid(Items, "GridDtls", 1, 3, 4, 5, 6, 7), [Is].EqualTo("PR Supplier " & N & ",PR Item A" & N & ",Box" & N & ",2.00,100.00,200.00"), "the item bought")
        Items.Dispose()

        ' The month-wise screen names its supplier box TextBoxCustomer.
        Dim Monthly = Open(Of FormPurchaseRegisterMonthWise)(frmLogin.FMain.MnuMnthWisePurchase, N, "TextBoxCustomer")
        Press(Monthly, "ButtonLoad")
        ' Month m sits in column m + 1 (March in column 4) and column 14 holds the total; the
        ' first row is the supplier, with 236 in today's month and in the total.
        Assert.That(Grid(Monthly, "GridDetails", 1, Today.Month + 1, 14).Split(";"c)(0), [Is].EqualTo("PR Supplier " & N & ",236,236"), "the bill in its month and the total")
        ' The grid ends with a TOTAL row that sums the months, formatted to two places.
        Assert.That(Grid(Monthly, "GridDetails", 1, Today.Month + 1, 14).Split(";"c).Last(), [Is].EqualTo("TOTAL,236.00,236.00"), "the TOTAL row, last in the grid")
        Press(Monthly, "ButtonShowReport")
        Assert.That(Printed("Customer_Name", "Total"), [Is].EqualTo("PR Supplier " & N & ",236.0000"), "printed")
        CType(Monthly.Controls.Find("ComboBoxDateType", True).First(), ComboBox).SelectedIndex = 1
        ' Date type 1 is chosen, and the month index becomes Today.Month Mod 12 + 1, which is the
        ' next month with December wrapping to 1, so the bill dated today falls outside it.
        CType(Monthly.Controls.Find("ComboBoxMonth", True).First(), ComboBox).SelectedIndex = Today.Month Mod 12 + 1
        Press(Monthly, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing on another month")
        ' Index 0 is the no-month choice, refused when loading.
        CType(Monthly.Controls.Find("ComboBoxMonth", True).First(), ComboBox).SelectedIndex = 0
        Press(Monthly, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Please select the month ;"), "no month, refused")
        Monthly.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub OrderLinesWithTheirStatus()
        ClientSession.InMessageLoop(AddressOf StatusJob)
    End Sub

    Private Shared Sub StatusJob()
        Dim N = CStr(Now.Ticks)
        LogIn()
        Documents(N)
        ' The status report is opened here from the Purchase Order Status menu item, and again
        ' below from Purchase Order.
        Dim Form = Open(Of FormPOStatusReport)(frmLogin.FMain.MenuItemPurchaseOrderStatus, N)
        Press(Form, "ButtonLoad")
        ' Balance is ordered minus received: item A has 5 - 5 = 0 and is Completed, item B has 4 -
        ' 1 = 3 and is Pending.
        Assert.That(Grid(Form, "GridDtls", 3, 5, 7, 8, 9, 10), [Is].EqualTo("PR Supplier " & N & ",PR Item A" & N & ",5.00,5.00,0.00,Completed;PR Supplier " & N & ",PR Item B" & N & ",4.00,1.00,3.00,Pending"), "both lines")
        ' Status index 1 narrows the report to pending lines, as the printed result shows.
        CType(Form.Controls.Find("ComboBoxStatus", True).First(), ComboBox).SelectedIndex = 1
        Press(Form, "ButtonShowReport")
        ' Only item B is printed, with its balance of 3.
        Assert.That(Printed("Product_Details_Description", "BalanceQty"), [Is].EqualTo("PR Item B" & N & ",3.0000"), "only the pending line printed")
        Form.Dispose()
        ' The rest of the second line billed straight from the order completes it.
        Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,PO_Id,PO_Detail_Id,PO_Receipt_Id,Product_Details_Id,Quantity,Amount) select (select max(PurDtlId)+1 from Elmevex_PurchaseBill_Dtl),(select PurId from Elmevex_PurchaseBill_Hdr where PurInvNo='INV" & N & "'),D.PO_Id,D.PO_Detail_Id,0,D.Product_Details_Id,3,300" &
             " from ELMEVEX_PO_Detail D join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id=D.Product_Details_Id where P.ItemCode='PRB" & N & "' returning PurDtlId")
        ' After the bill line of 3 linked to B's order line, 1 received plus 3 billed equals the 4
        ' ordered, so B is no longer pending.
        Form = Open(Of FormPOStatusReport)(frmLogin.FMain.MenuItemPurchaseOrderReport, N)
        CType(Form.Controls.Find("ComboBoxStatus", True).First(), ComboBox).SelectedIndex = 1
        Press(Form, "ButtonLoad")
        ' With the pending filter and both lines complete, loading finds nothing and reports it.
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing pending once billed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
