' Outstanding Bill Wise (Reports > Sales, MenuItemCustOutBillWise) opens FormDCReportBillWise (Tag
' CustomerOutstadingBillWise): Show lists the sales bills still owed (net less received and credit-noted), for the
' customer picked or grouped per customer with their totals; Print hands them to the report viewer.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Windows Forms screens must be created on an STA thread, so every test of the fixture runs in
''' that apartment.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DCReportBillWiseTest

    ''' <summary>A customer "OB Customer N" under Sundry Debtors, an item and today's bill of 2 x 100 with 9% + 9% (net 236), of which Received is paid; returns the bill id.</summary>
    Friend Shared Function Bill(ByVal N As String, ByVal Received As Integer) As String
        ' Builds a subquery for a table's next key: the largest key plus one. An empty table gives
        ' 1 and a table whose largest key is 7 gives 8. It is evaluated inside each insert rather
        ' than read beforehand.
        Dim NextId = Function(Table As String, Key As String) "(select isnull(max(" & Key & "),0)+1 from " & Table & ")"
        ' The customer "OB Customer " plus N goes under the Sundry Debtors group. Callers take N
        ' from the clock's ticks, so each run's names differ from earlier runs' and the lookups by
        ' name below match only this run's rows.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Type,Company_Id,Active,Common,Group_Id,Phone,State,GSTNo) select " & NextId("ELMEVEX_CUSTOMER_MST", "Customer_Id") &
             ",'OB Customer " & N & "','Corporate',1,'Y',0,Group_Id,'0442','Tamil Nadu','33AAA' from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Debtors' returning Customer_Id")
        ' The customer help reads every column of the customer: the ones not given are blank (0, today, False).
        Dim Blanks = String.Join(",", Rows("select column_name, data_type from information_schema.columns where table_name='elmevex_customer_mst'").Split(";"c).Select(
            Function(c) c.Split(","c)(0) & "=coalesce(" & c.Split(","c)(0) & "," & If(c.EndsWith("USER-DEFINED"), "''", If(c.Contains("timestamp"), "now()", If(c.EndsWith("boolean"), "false", "0"))) & ")"))
        ' Each information_schema row comes back as "name,type", so every column becomes
        ' name=coalesce(name,blank). The blank is '' for a user-defined type, now() for a
        ' timestamp, false for a boolean and 0 for any other type. Coalesce keeps the values just
        ' inserted.
        Rows("update ELMEVEX_CUSTOMER_MST set " & Blanks & " where Customer_Name='OB Customer " & N & "' returning Customer_Id")
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & NextId("ELMEVEX_UOM_MST", "UOM_Id") & ",'Nos" & N & "') returning UOM_Id")
        ' The item, coded OBI plus N, is tied to the unit "Nos" plus N just inserted by looking
        ' that unit up by its description.
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,PHSNCode,Active) select " & NextId("ELMEVEX_Product_Details_Mst", "Product_Details_Id") &
             ",'OBI" & N & "','OB Item " & N & "',UOM_Id,'8471','Y' from ELMEVEX_UOM_MST where UOM_Description='Nos" & N & "' returning Product_Details_Id")
        ' Header totals: 200, VAT and SGST 18 each, IGST 0, so net 200 + 18 + 18 = 236, on credit,
        ' with Received stored as Update_Received_Amount. Bill(N, 36) thus leaves 236 - 36 = 200
        ' owed, and Bill("P" & N, 236) leaves nothing.
        Dim Id = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,CBranch_Id,Customer_Id,Branch_Id,Total_Amount,VAT_Amount,SGSTAmt,IGSTAmt,Net_Amount,PayMode,Order_Reference_No,Update_Received_Amount,Created_By) select " &
             NextId("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id") & ",0,current_date,'R','OB',1,1,Customer_Id,0,200,18,18,0,236,'Credit','PO" & N & "'," & Received & ",1 from ELMEVEX_CUSTOMER_MST where Customer_Name='OB Customer " & N & "' returning Sales_Bill_Id")
        ' One line of 2 at 100, amount 200, at 9% and 9%, matching the 18 + 18 of the header.
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,Act_UOM,Act_Qty,Quantity,Act_Rate,Amount,GSTPer,SGSTPer,IGSTPer) select " &
             NextId("ELMEVEX_Sales_Bill_Detail", "Sales_Bill_Detail_Id") & "," & Id & ",Product_Details_Id,UOM_Id,2,2,100,200,9,9,0 from ELMEVEX_Product_Details_Mst where ItemCode='OBI" & N & "' returning Sales_Bill_Detail_Id")
        Return Id
    End Function

    ''' <summary>Opens the screen of this menu item; with a name, picks that customer through the screen's help.</summary>
    Friend Shared Function Open(Of T As Form)(ByVal Item As MenuItem, Optional ByVal Customer As String = "") As T
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        ' Last rather than Single takes the newest instance of the screen when an earlier one is
        ' still open.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of T).Last()
        If Customer <> "" Then
            Dim Box = Form.Controls.Find("TextBoxCustomer", True).First()
            Box.Text = Customer
            Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)}))
            ' The box's Tag carries the picked customer's id. Val of an empty or non-numeric Tag
            ' is 0, so a name the help did not pick fails here, with Messages in the failure text.
            Assert.That(Val(Box.Tag), [Is].GreaterThan(0), "the customer picked " & Messages)
        End If
        Return Form
    End Function

    Friend Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        Answering(Sub() CType(Form.Controls.Find(Button, True).First(), Button).PerformClick())
    End Sub

    ''' <summary>The grid's rows: these columns of each joined by ",", rows by ";".</summary>
    Friend Shared Function Grid(ByVal Form As Form, ByVal Name As String, ByVal ParamArray Cols As Integer()) As String
        Dim G As Object = Form.Controls.Find(Name, True).First()
        Dim Lines As New List(Of String)
        ' The grid is late bound. For each row from 1 to MaxRows, Row and then Col are set before
        ' Text is read, so Text is the cell at that row and column. A grid of no rows gives an
        ' empty string.
        For r = 1 To CInt(G.MaxRows)
            G.Row = r
            Lines.Add(String.Join(",", Cols.Select(Function(c)
                                                       G.Col = c
                                                       Return CStr(G.Text)
                                                   End Function)))
        Next
        Return String.Join(";", Lines)
    End Function

    ''' <summary>The viewer's rows (its first data source), these columns of each joined by ",", rows by ";"; the viewer is closed.</summary>
    Friend Shared Function Printed(ByVal ParamArray Columns As String()) As String
        ' Single fails when no viewer or more than one is open, so each print must be read before
        ' the next one is made.
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.First().Value
        Viewer.Dispose()
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    <Test>
    Public Sub OwedBillOfTheCustomerShownAndPrinted()
        ClientSession.InMessageLoop(
            Sub()
                Dim N = CStr(Now.Ticks)
                Bill(N, 36)
                LogIn()
                Dim Form = Open(Of FormDCReportBillWise)(frmLogin.FMain.MenuItemCustOutBillWise, "OB Customer " & N)
                Assert.That(Form.Tag, [Is].EqualTo("CustomerOutstadingBillWise"))
                Press(Form, "ButtonShowReport")
                Assert.That(Messages, [Is].Empty)
                ' Row 1 is the bill: net 236.0000, received 36.00, balance 200.00 and reference PO
                ' plus N. Row 2 is the ON Accounts line with 0.
                Assert.That(Grid(Form, "GridDetails", 1, 3, 6, 7, 8, 11), [Is].EqualTo("OB Customer " & N & ",, 0442,236.0000,36.00,200.00,PO" & N & ";ON Accounts,,,0,,"))
                Assert.That(Form.Controls.Find("TextBoxBal", True).First().Text, [Is].EqualTo("200.00"), "the balance owed")
                Press(Form, "Button1")
                ' The printed data source carries the same balance of 200, with four decimals.
                Assert.That(Printed("Customer_Name", "Balance"), [Is].EqualTo("OB Customer " & N & ",200.0000"), "printed")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

    <Test>
    Public Sub AllCustomersGroupedPaidAndCancelledBillsLeftOut()
        ClientSession.InMessageLoop(
            Sub()
                Dim N = CStr(Now.Ticks)
                Bill(N, 36)
                Dim Paid = Bill("P" & N, 236)
                LogIn()
                Dim Form = Open(Of FormDCReportBillWise)(frmLogin.FMain.MenuItemCustOutBillWise)
                Press(Form, "ButtonShowReport")
                ' Every customer is listed, including rows from other runs, so Contain is used
                ' rather than equality.
                Assert.That(Grid(Form, "GridDetails", 1, 6, 7, 8), Does.Contain("OB Customer " & N & ",236.0000,36.00,200.00"), "bill wise: the owed bill")
                Assert.That(Grid(Form, "GridDetails", 1), Does.Not.Contain("OB Customer P" & N), "a paid bill is not owed")
                ' Unticking chkboxbillwise switches Show to the per-customer layout checked next,
                ' where a Total row follows the ON Accounts line.
                CType(Form.Controls.Find("chkboxbillwise", True).First(), CheckBox).Checked = False
                Press(Form, "ButtonShowReport")
                Assert.That(Grid(Form, "GridDetails", 1, 6, 7, 8), Does.Contain("OB Customer " & N & ",236.0000,36.00,200.00;ON Accounts,,0,;Total,236.00,36,200"), "per customer: the bill, on account and total")
                Form.Dispose()
                ' Received is reset to 0, so the paid bill would be owed in full; only the
                ' cancellation can keep it off the report checked below.
                Rows("update ELMEVEX_Sales_Bill_Header set Update_Received_Amount=0,Cancellation='Y' where Sales_Bill_Id=" & Paid & " returning 1")
                Form = Open(Of FormDCReportBillWise)(frmLogin.FMain.MenuItemCustOutBillWise, "OB Customer P" & N)
                Press(Form, "ButtonShowReport")
                Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a cancelled bill is not owed")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
