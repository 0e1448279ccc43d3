' Reports > Track Product opens LedgerPrint (Tag "LedgerPrint"): where a product, or one serial of it, went in a date
' range: its opening serials, purchase bill lines and sales bill lines (with the serials the bill took), in the grid
' (Load) or in the report viewer (Print).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Tracks one product through an opening serial, a purchase and a sale, all dated in February 2001
''' so the dates are fixed.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class LedgerPrintTest

    ''' <summary>The movements (each a reader of its cells by column name): the columns a user reads, joined.</summary>
    Private Shared Function Moves(ByVal Lines As IEnumerable(Of Func(Of String, Object))) As String
        Dim Cols = {"RType", "VoucherNo", "VoucherDt", "SQty", "PQty", "SerialNo", "Customer_Name", "Product_Details_Description"}
        Return String.Join(";", Lines.Select(Function(Cell) String.Join(",", Cols.Select(Function(c) Convert.ToString(Cell(c))))))
    End Function

    <Test>
    Public Sub ProductAndSerialTracked()
        ClientSession.InMessageLoop(AddressOf TrackJob)
    End Sub

    Private Shared Sub TrackJob()
        LogIn()
        ' One party is used both as supplier and as customer, so its name appears on the purchase
        ' and sales lines.
        Dim Name = "TP " & Now.Ticks, Party = SalesOrderTest.NewCustomer(Name), Serial = "SN" & Now.Ticks
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,Active) select coalesce(max(Product_Details_Id),0)+1,'" & Name & " Item','IC1','Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' PurNo is built as 'PB' plus the new id. RETURNING gives "PurId,PurNo", which Split
        ' separates into Pur(0) and Pur(1).
        Dim Pur = Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,Company_Id,Supplier_Id) select coalesce(max(PurId),0)+1,'PB'||(coalesce(max(PurId),0)+1),'20010202'," &
                       gblCompId & "," & Party & " from Elmevex_PurchaseBill_Hdr returning PurId,PurNo").Split(","c)
        Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,Product_Details_Id,Quantity) select coalesce(max(PurDtlId),0)+1," & Pur(0) & "," & Prod & ",5 from Elmevex_PurchaseBill_Dtl returning PurDtlId")
        ' Bill(1) is the stored bill number, and the expected sales voucher is Prefix "SB"
        ' followed by it.
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Prefix,Sales_Bill_Date,Company_Id,Customer_Id) select coalesce(max(Sales_Bill_Id),0)+1,0,'SB','20010203'," &
                        gblCompId & "," & Party & " from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id,Sales_Bill_No").Split(","c)
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,Quantity) select coalesce(max(Sales_Bill_Detail_Id),0)+1," & Bill(0) & "," & Prod & ",1 from ELMEVEX_Sales_Bill_Detail returning Sales_Bill_Detail_Id")
        ' The serial is an opening ('OP') serial dated 2001-02-01 and tied to the sales bill. That
        ' ties it to both the opening row and the sales row.
        Rows("insert into TblSerialNoHdr (SerialId,ProductId,SerialNo,BranchId,Type,SerialDate,ExpiryDate,Sales_Bill_Id,CompanyId) select coalesce(max(SerialId),0)+1," & Prod & ",'" & Serial & "'," &
             gblBranchDet.Branch_Id & ",'OP','20010201','20030201'," & Bill(0) & "," & gblCompId & " from TblSerialNoHdr returning SerialId")
        ' Expected lines follow Moves' column order with dd/MM/yyyy dates. The opening serial
        ' counts 1 in PQty and has no voucher or customer.
        Dim Opening = "Opening,,01/02/2001,0.00,1.00," & Serial & ",," & Name & " Item"
        ' The purchase line carries 5 in PQty and no serial.
        Dim Bought = "Purchase," & Pur(1) & ",02/02/2001,0.00,5.00,," & Name & "," & Name & " Item"
        ' The sale carries 1 in SQty and the serial the bill took.
        Dim Sold = "Sales,SB" & Bill(1) & ",03/02/2001,1.00,0.00," & Serial & "," & Name & "," & Name & " Item"

        frmLogin.FMain.MnuTrackProduct.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of LedgerPrint).Single()
        Assert.That(Form.Tag, [Is].EqualTo("LedgerPrint"))
        ' 1 to 3 February covers all three movements.
        Form.DateTimePickerFromDate.Value = #2/1/2001# : Form.DateTimePickerToDate.Value = #2/3/2001#
        Answering(Sub() Form.ButtonLoad.PerformClick())
        ' Neither a product nor a serial is given yet, so Load refuses.
        Assert.That(Messages, [Is].EqualTo("Please select the product or enter the serial no;"))
        ' Tag carries the product id. The text alone is the name a user would see.
        Form.TextBoxProduct.Text = Name : Form.TextBoxProduct.Tag = Prod
        Answering(Sub() Form.ButtonLoad.PerformClick())
        Assert.That(Messages & Moves(Form.GridDtls.Rows.Cast(Of DataGridViewRow).Select(Function(r) New Func(Of String, Object)(Function(c) r.Cells(c).Value))),
                    [Is].EqualTo(Opening & ";" & Bought & ";" & Sold), "the product's opening serial, purchase and sale")
        Form.TextBoxProduct.Text = "" : Form.TextBoxProduct.Tag = ""
        ' With only the serial given, the purchase line drops out because no serial is tied to it.
        Form.TextBoxSerialNo.Text = Serial
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        Assert.That(Messages & Moves(Table.Rows.Cast(Of DataRow).Select(Function(r) New Func(Of String, Object)(Function(c) r(c)))), [Is].EqualTo(Opening & ";" & Sold), "the serial: where it came from and who took it")
        Viewer.Dispose()

        ' A From date of 4 February is after the To date of 3 February.
        Form.DateTimePickerFromDate.Value = #2/4/2001#
        Answering(Sub() Form.ButtonLoad.PerformClick())
        Assert.That(Messages, [Is].EqualTo("From date should not be greater than To date;"))
        Form.ButtonCancel.PerformClick()
        ' The product id is set again after Cancel, before the next load.
        Form.TextBoxProduct.Tag = Prod
        ' 4 February has none of the three movements.
        Form.DateTimePickerFromDate.Value = #2/4/2001# : Form.DateTimePickerToDate.Value = #2/4/2001#
        Answering(Sub() Form.ButtonLoad.PerformClick())
        Assert.That(Messages & Form.GridDtls.Rows.Count, [Is].EqualTo("Records Not Found;0"), "nothing on that day")

        Form.Dispose()
        ' The rows are deleted in reverse of their insert order: serial, sale, purchase, product,
        ' then the party.
        Rows("delete from TblSerialNoHdr where SerialNo='" & Serial & "' returning SerialId")
        Rows("delete from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id=" & Bill(0) & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill(0) & " returning Sales_Bill_Id")
        Rows("delete from Elmevex_PurchaseBill_Dtl where PurId=" & Pur(0) & " returning PurId")
        Rows("delete from Elmevex_PurchaseBill_Hdr where PurId=" & Pur(0) & " returning PurId")
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & " returning Product_Details_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Party & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
