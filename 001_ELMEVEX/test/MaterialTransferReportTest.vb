' Inventory > Item Transfer and Item Transfer Receipt open FormMaterialTransferReport (Tag "Transfer" /
' "TransferReceipt"): the lines of the company's transfers to a warehouse and of its transfer receipts in the dates,
' from and to warehouse, quantity sent and received; loaded and printed, of one warehouse when picked.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Single-threaded apartment for the Windows Forms screens.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class MaterialTransferReportTest

    <Test>
    Public Sub TransfersAndReceiptsListedPrintedOtherWarehouseNone()
        ClientSession.InMessageLoop(AddressOf TransferJob)
    End Sub

    Private Shared Sub TransferJob()
        Dim N = CStr(Now.Ticks)
        LogIn()
        ' Each call inserts an active warehouse of the session's company, named by the prefix plus
        ' the ticks, and returns its id.
        Dim Store = Function(Name As String) Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active) select coalesce(max(Warehouse_Id),0)+1,'" & Name & N & "'," & gblCompId & ",'Y' from ELMEVEX_COMPANY_WAREHOUSE returning Warehouse_Id")
        ' A sends, B receives, and C takes part in nothing, so a search limited to C must come
        ' back empty.
        Dim A = Store("TA "), B = Store("TB "), C = Store("TC ")
        Dim Item = Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,Active) select coalesce(max(Product_Details_Id),0)+1,'TR" & N & "','TR Item " & N & "','Y' from ELMEVEX_Product_Details_Mst returning Product_Details_Id")
        ' The transfer is dated yesterday, from warehouse A (WareHouse_Id) to B (ToBranch_Id). Its
        ' number is inserted as 0 and read back below.
        Dim Tr = Rows("insert into ELMEVEX_BrachReturn_Header (Return_Id,Mtr_No,Mtr_Date,WareHouse_Id,ToBranch_Id,Branch_Id,Company_Id) select coalesce(max(Return_Id),0)+1,0,current_date-1," & A & "," & B & "," & gblBranchId & "," & gblCompId & " from ELMEVEX_BrachReturn_Header returning Return_Id")
        ' The transfer line sends 6 of the item. Its id is kept so the receipt line can point at
        ' it.
        Dim TrLine = Rows("insert into ELMEVEX_BrachReturn_Detail (Return_Dtl_Id,Return_Id,Product_Id,Transfer_Qty) select coalesce(max(Return_Dtl_Id),0)+1," & Tr & "," & Item & ",6 from ELMEVEX_BrachReturn_Detail returning Return_Dtl_Id")
        Dim Rc = Rows("insert into ELMEVEX_MaterialTransfer_Header (Mt_Return_Id,Tr_No,Tr_Date,FromBranch_Id,WareHouse_Id,Branch_Id,Company_Id) select coalesce(max(Mt_Return_Id),0)+1,0,current_date," & A & "," & B & "," & gblBranchId & "," & gblCompId & " from ELMEVEX_MaterialTransfer_Header returning Mt_Return_Id")
        ' The receipt line, tied to the transfer line through Return_Dtl_Id, shows 6 sent and 4
        ' received.
        Rows("insert into ELMEVEX_MaterialTransfer_Detail (Mt_Dtl_Id,Mt_Return_Id,Return_Dtl_Id,Product_Id,Transfer_Qty,Receive_Qty) select coalesce(max(Mt_Dtl_Id),0)+1," & Rc & "," & TrLine & "," & Item & ",6,4 from ELMEVEX_MaterialTransfer_Detail returning 1")
        Dim TrNo = Rows("select Mtr_No from ELMEVEX_BrachReturn_Header where Return_Id=" & Tr), RcNo = Rows("select Tr_No from ELMEVEX_MaterialTransfer_Header where Mt_Return_Id=" & Rc)
        Dim Day = Function(Days As Integer) Format(Today.AddDays(-Days), "dd/MM/yyyy")
        ' This tail is shared by both screens: from A, to B, the item, an empty column, 6.00 sent
        ' and 4.00 received.
        Dim Ends = ",TA " & N & ",TB " & N & ",TR Item " & N & ",,6.00,4.00"

        ' Both menu items open the same form class. Only the Tag tells the transfer listing from
        ' the receipt listing.
        For Each Menu In {frmLogin.FMain.MenuItemMaterialTransferReport, frmLogin.FMain.MenuItemMaterialTransferRecReport}
            ' A reference comparison decides which of the two menu items this pass is using.
            Dim Receipt = Menu Is frmLogin.FMain.MenuItemMaterialTransferRecReport
            Answering(AddressOf Menu.PerformClick)
            Assert.That(Messages, [Is].Empty, "opens without an error")
            ' Single works on the second pass only because the first pass's form is disposed at
            ' the end of the loop.
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialTransferReport).Single()
            Assert.That(Form.Tag, [Is].EqualTo(If(Receipt, "TransferReceipt", "Transfer")))
            Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
            ' The from-date is moved to yesterday so that yesterday's transfer falls in range. The
            ' to-date keeps the form's own value.
            CType(Find("DateTimePickerFromDate"), DateTimePicker).Value = Today.AddDays(-1)
            Answering(AddressOf CType(Find("ButtonLoad"), Button).PerformClick)
            Assert.That(Messages, [Is].Empty)
            Dim Grid As Object = Find("GridDtls")
            Dim Listed As New List(Of String)
            For R = 1 To Grid.MaxRows
                Dim Cells As New List(Of String)
                For Col = 1 To 9
                    Grid.Row = R : Grid.Col = Col : Cells.Add(CStr(Grid.Text))
                Next
                Listed.Add(String.Join(",", Cells))
            Next
            ' Has.Member allows other rows in the range. A transfer row is its number, yesterday,
            ' its number; a receipt row is the receipt number, today, the transfer number.
            Assert.That(Listed, Has.Member(If(Receipt, RcNo & "," & Day(0) & "," & TrNo, TrNo & "," & Day(1) & "," & TrNo) & Ends), "6 sent from A to B, 4 received")
            Answering(AddressOf CType(Find("ButtonShowReport"), Button).PerformClick)
            Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
            Dim Printed As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.First().Value
            Viewer.Dispose()
            ' The printed table must hold as many rows as the grid shows.
            Assert.That(Printed.Rows.Count, [Is].EqualTo(Grid.MaxRows), "printed")
            Find("TextBoxWarehouse").Text = "TC " & N
            ' OnKeyDown is protected, so Enter is raised on the warehouse box by reflection.
            Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find("TextBoxWarehouse"), {New KeyEventArgs(Keys.Enter)}))
            ' Rows returns C as text, and Val turns it into the number expected in the box's Tag.
            Assert.That(Find("TextBoxWarehouse").Tag, [Is].EqualTo(Val(C)), "warehouse C picked")
            Answering(AddressOf CType(Find("ButtonLoad"), Button).PerformClick)
            ' Nothing was sent from or received into C, so the load finds no rows.
            Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing moved through C")
            Form.Dispose()
        Next
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
