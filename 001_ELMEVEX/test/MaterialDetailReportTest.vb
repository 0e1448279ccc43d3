' Inventory > Item Detail Report opens FormMaterialDetailReport (Tag "MaterialReceipt"): the lines of the item receipts
' in the dates, of the chosen supplier, with the purchase order they were received against; loaded and printed.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs on a single-threaded apartment thread, as the forms it opens require.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class MaterialDetailReportTest

    <Test>
    Public Sub ReceiptLinesOfASupplierLoadedPrintedNoneRefused()
        ClientSession.InMessageLoop(AddressOf ReceiptJob)
    End Sub

    Private Shared Sub ReceiptJob()
        ' The tick count gives names, the item code, the invoice number and the order number that
        ' differ from run to run.
        Dim N = CStr(Now.Ticks)
        LogIn()
        ' The id returned by SalesOrderTest.NewCustomer is used as Supplier_Id on both the order
        ' and the receipt.
        Dim Supp = SalesOrderTest.NewCustomer("MD Supplier " & N)
        Dim Item = Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,Active) select coalesce(max(Product_Details_Id),0)+1,'MD" & N & "','MD Item " & N & "','Y' from ELMEVEX_Product_Details_Mst returning Product_Details_Id")
        ' PO_No is "7" followed by the ticks from index 12. For ticks 638400000012345678 that is
        ' 7345678. The order is dated three days back, which D(3) checks below.
        Dim PO = Rows("insert into ELMEVEX_PO_Header (PO_Id,PO_No,PO_Date,Company_Id,Supplier_Id) select coalesce(max(PO_Id),0)+1,7" & N.Substring(12) & ",current_date-3," & gblCompId & "," & Supp & " from ELMEVEX_PO_Header returning PO_Id")
        ' The receipt is dated today and its invoice (DC) yesterday, matching D(0) and D(1). Its
        ' number is read back below rather than taken as 0.
        Dim GRN = Rows("insert into ELMEVEX_PURCHASE_RECEIPT_HEADER (PO_Receipt_Id,PO_Receipt_No,PO_Receipt_Date,DC_No,DC_Date,Supplier_Id,Company_Id,Branch_Id) select coalesce(max(PO_Receipt_Id),0)+1,0,current_date,'INV" & N & "',current_date-1," &
                       Supp & "," & gblCompId & "," & gblBranchId & " from ELMEVEX_PURCHASE_RECEIPT_HEADER returning PO_Receipt_Id")
        ' The line is 5 received at a rate of 80 against the order, so the report's amount is 5 ×
        ' 80 = 400.
        Rows("insert into ELMEVEX_PURCHASE_RECEIPT_DETAIL (PO_Receipt_Detail_Id,PO_Receipt_Id,PO_Id,Product_Details_Id,Received_Quantity,Purchase_Rate,RateinAED) select coalesce(max(PO_Receipt_Detail_Id),0)+1," & GRN & "," & PO & "," & Item & ",5,80,80 from ELMEVEX_PURCHASE_RECEIPT_DETAIL returning 1")
        ' Nos(0) is the receipt number and Nos(1) the order number.
        Dim Nos = Rows("select H.PO_Receipt_No,P.PO_No from ELMEVEX_PURCHASE_RECEIPT_HEADER H,ELMEVEX_PO_Header P where H.PO_Receipt_Id=" & GRN & " and P.PO_Id=" & PO).Split(","c)

        Answering(AddressOf frmLogin.FMain.MnuMatReciptDtl.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialDetailReport).Single()
        Assert.That(Form.Tag, [Is].EqualTo("MaterialReceipt"))
        Form.Controls.Find("TextBoxSupplier", True).First().Text = "MD Supplier " & N
        ' Both the name and the id (Tag) of the supplier are set directly, without going through
        ' the box's help.
        Form.Controls.Find("TextBoxSupplier", True).First().Tag = Supp
        Dim Load = CType(Form.Controls.Find("btnLoad", True).First(), Button)
        Answering(AddressOf Load.PerformClick)
        Assert.That(Messages, [Is].Empty)
        Dim Grid As Object = Form.Controls.Find("GridMaterialDetail", True).First()
        ' Grid is late-bound, so MaxRows, Row, Col and Text resolve at run time. The "1:" prefix
        ' asserts exactly one row.
        Dim Cells = Grid.MaxRows & ":"
        For C = 1 To 11
            Grid.Row = 1 : Grid.Col = C : Cells &= Grid.Text & ","
        Next
        ' D formats the date Days before today as dd/MM/yyyy, the form in which the grid shows
        ' dates.
        Dim D = Function(Days As Integer) Format(Today.AddDays(-Days), "dd/MM/yyyy")
        ' The expected columns are supplier, receipt number, receipt date, invoice, invoice date,
        ' order number, order date, item, quantity, rate and amount. Each cell is followed by a
        ' comma, hence the trailing one.
        Assert.That(Cells, [Is].EqualTo("1:MD Supplier " & N & "," & Nos(0) & "," & D(0) & ",INV" & N & "," & D(1) & "," & Nos(1) & "," & D(3) & ",MD Item " & N & ",5.0000,80.0000,400,"),
                    "the receipt line of 5 at 80 against the order")
        Answering(Sub() CType(Form.Controls.Find("ButtonShowReport", True).First(), Button).PerformClick())
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Printed As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.First().Value
        Viewer.Dispose()
        ' The printed table must also hold one row, with the amount 400.0000 computed from 5 × 80.
        Assert.That(Printed.Rows.Count & ":" & Printed.Rows(0)("Product_Details_Description") & "," & Printed.Rows(0)("Amount"), [Is].EqualTo("1:MD Item " & N & ",400.0000"), "printed")
        ' The range of 20 to 10 days ago leaves out every date inserted above, all between today
        ' and three days back.
        CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker).Value = Today.AddDays(-20)
        CType(Form.Controls.Find("DateTimePickerToDate", True).First(), DateTimePicker).Value = Today.AddDays(-10)
        Answering(AddressOf Load.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing received then")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
