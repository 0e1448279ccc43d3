' Inventory > Pending Receipt Report opens FormPendingReceiptReport (Tag "Pending Receipt Report"): the item receipt
' lines of the company not yet billed in full, with the quantity still to bill, of the chosen supplier.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PendingReceiptReportTest

    <Test>
    Public Sub UnbilledReceiptLinesListedNoCompanyRefused()
        ClientSession.InMessageLoop(AddressOf PendingJob)
    End Sub

    Private Shared Sub PendingJob()
        Dim N = CStr(Now.Ticks)
        LogIn()
        Dim Supp = SalesOrderTest.NewCustomer("PR Supplier " & N)
        Dim Item = Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,Active) select coalesce(max(Product_Details_Id),0)+1,'PR" & N & "','PR Item " & N & "','Y' from ELMEVEX_Product_Details_Mst returning Product_Details_Id")
        ' Returns "header id,detail id", which Bill places directly into its values as
        ' PO_Receipt_Id and PO_Receipt_Detail_Id.
        Dim Receipt = Function(Qty As Integer) As String
                          Dim Id = Rows("insert into ELMEVEX_PURCHASE_RECEIPT_HEADER (PO_Receipt_Id,PO_Receipt_No,PO_Receipt_Date,DC_No,DC_Date,Supplier_Id,Company_Id,Branch_Id) select coalesce(max(PO_Receipt_Id),0)+1,0,current_date,'PRV" & Qty & "',current_date," &
                                        Supp & "," & gblCompId & "," & gblBranchId & " from ELMEVEX_PURCHASE_RECEIPT_HEADER returning PO_Receipt_Id")
                          Return Id & "," & Rows("insert into ELMEVEX_PURCHASE_RECEIPT_DETAIL (PO_Receipt_Detail_Id,PO_Receipt_Id,Product_Details_Id,Received_Quantity) select coalesce(max(PO_Receipt_Detail_Id),0)+1," & Id & "," & Item & "," & Qty & " from ELMEVEX_PURCHASE_RECEIPT_DETAIL returning PO_Receipt_Detail_Id")
                      End Function
        ' The bill lines use PurId 0, so they count against a receipt line without any bill header
        ' behind them.
        Dim Bill = Sub(Ids As String, Qty As Integer) Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,PO_Receipt_Id,PO_Receipt_Detail_Id,Product_Details_Id,Quantity) select coalesce(max(PurDtlId),0)+1,0," & Ids & "," & Item & "," & Qty & " from Elmevex_PurchaseBill_Dtl returning PurDtlId")
        ' Part receives 5 and is billed 2, leaving 3 to bill. Full receives 4 and is billed 4, so
        ' the report must leave it out.
        Dim Part = Receipt(5), Full = Receipt(4)
        Bill(Part, 2)
        Bill(Full, 4)
        ' The receipt number is read back rather than assumed, because the grid is compared with
        ' whatever is stored.
        Dim No = Rows("select PO_Receipt_No from ELMEVEX_PURCHASE_RECEIPT_HEADER where PO_Receipt_Id=" & Part.Split(","c)(0))

        Answering(AddressOf frmLogin.FMain.MnuPendingRep.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPendingReceiptReport).Single()
        Form.Controls.Find("TextBoxCustomer", True).First().Text = "PR Supplier " & N
        ' The supplier's id goes in the box's Tag, and the text is the name shown.
        Form.Controls.Find("TextBoxCustomer", True).First().Tag = Supp
        Dim Load = CType(Form.Controls.Find("Buttonload", True).First(), Button)
        Answering(AddressOf Load.PerformClick)
        Assert.That(Messages, [Is].Empty)
        ' Declared As Object, so MaxRows, Row, Col and Text are bound late on the spread.
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()
        Dim Cells = Grid.MaxRows & ":"
        ' Reads columns 1 to 8 of row 1, after the row count and a colon.
        For C = 1 To 8
            Grid.Row = 1 : Grid.Col = C : Cells &= Grid.Text & ","
        Next
        ' The grid shows both the receipt date and the delivery challan date as dd/MM/yyyy.
        Dim Day = Format(Today, "dd/MM/yyyy")
        Assert.That(Cells & Form.Controls.Find("TextTotalQty", True).First().Text, [Is].EqualTo("1:PR Supplier " & N & "," & No & "," & Day & ",PRV5," & Day & ",PR Item " & N & ",3.00,,3.00"),
                    "5 received, 2 billed: 3 to bill; the receipt billed in full is not listed")
        ' With the company box emptied, Load must refuse instead of listing.
        Form.Controls.Find("TextBoxCompany", True).First().Text = ""
        Answering(AddressOf Load.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"), "a company is needed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
