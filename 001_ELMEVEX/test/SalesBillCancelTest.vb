' The Sales Bill Cancel job: Sales > Sales Bill Cancel opens FormSalesBillCancellation, which lists the invoices of
' the dates that are not cancelled; the ticked ones are cancelled through SalesBillCancellation (Cancellation "Y").
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesBillCancelTest

    ''' <summary>A saved invoice of this company, dated Day, stored directly; returns its id.</summary>
    Public Shared Function NewBill(ByVal Day As Date) As String
        Return Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Type,Fiscal_Year,Sales_Bill_Date,Company_Id,Customer_Id,Net_Amount,Cancellation,APPROVED,UpdatedInTally)" &
            " select coalesce(max(Sales_Bill_Id),0)+1,0,'R','T7','" & Day.ToString("yyyyMMdd") & "'," & gblCompId & ",(select min(Customer_Id) from ELMEVEX_CUSTOMER_MST),1180,'N','N','N'" &
            " from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
    End Function

    ''' <summary>Opens the screen from its menu item and lists the invoices of Day; returns the screen.</summary>
    Public Shared Function Listed(Of T As Form)(ByVal Item As MenuItem, ByVal Day As Date) As T
        Item.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of T).Single()
        CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker).Value = Day
        CType(Form.Controls.Find("DateTimePickerToDate", True).First(), DateTimePicker).Value = Day
        Return Form
    End Function

    ''' <summary>The grid row of this invoice (Nothing when it is not listed).</summary>
    Public Shared Function BillRow(ByVal Form As Form, ByVal Id As String) As DataGridViewRow
        Return CType(Form.Controls.Find("GridDetails", True).First(), DataGridView).Rows.Cast(Of DataGridViewRow).SingleOrDefault(Function(r) CStr(r.Cells("Sales_Bill_Id").Value) = Id)
    End Function

    <Test>
    Public Sub InvoiceListedCancelledNoneTickedRefused()
        ClientSession.InMessageLoop(AddressOf CancelJob)
    End Sub

    Private Shared Sub CancelJob()
        LogIn()
        Dim Day As New Date(2001, 2, 3)
        Dim Id = NewBill(Day)
        Dim Form = Listed(Of FormSalesBillCancellation)(frmLogin.FMain.MenuItemInvoiceCancellation, Day)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Invoice to Cancel;"))

        ClickToolbar(Form, "Help")
        BillRow(Form, Id).Cells("Select").Value = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Do you want to cancel the selected Invoice(s) ?;Record Cancelled;"))
        Assert.That(Rows("select Cancellation from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id), [Is].EqualTo("Y"))
        Assert.That(BillRow(Form, Id), [Is].Null, "a cancelled bill is no longer listed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CancelledBillsGoodsBackInStock()
        ClientSession.InMessageLoop(AddressOf StockJob)
    End Sub

    ''' <summary>A bill of 2 of the item (50 in stock) saved on the sales invoice screen leaves 48; cancelled here, the 50 are back.</summary>
    Private Shared Sub StockJob()
        Dim N = CStr(Now.Ticks)
        SalesBillTest.Masters(N)
        Dim Bill = SalesBillTest.NewBill(N, "2")
        ClickToolbar(Bill, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Bill.Dispose()
        Dim Stock = "select sum(S.Stock) from ELMEVEX_Stock_Warehouse S,ELMEVEX_Product_Details_Mst P where S.Product_Details_Id=P.Product_Details_Id and P.ItemCode='SBI" & N & "'"
        Assert.That(Rows(Stock), [Is].EqualTo("48.0000"), "the bill took 2 out of stock")
        Dim Id = Rows("select H.Sales_Bill_Id from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'")

        Dim Form = Listed(Of FormSalesBillCancellation)(frmLogin.FMain.MenuItemInvoiceCancellation, Today)
        ClickToolbar(Form, "Help")
        BillRow(Form, Id).Cells("Select").Value = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Do you want to cancel the selected Invoice(s) ?;Record Cancelled;"))
        Assert.That(Rows("select Cancellation from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id) & "," & Rows(Stock), [Is].EqualTo("Y,50.0000"), "cancelled, its 2 back in stock")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
