' Inventory > Item Issue Report opens FormMaterialIssue (Tag "MaterialIssue"): the items that went out to customers in
' the dates, by delivery challan and by sales bills not made from a challan, of the chosen item.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Single-threaded apartment for the Windows Forms screens.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class MaterialIssueTest

    <Test>
    Public Sub ChallanAndBillIssuesListedNoneRefused()
        ClientSession.InMessageLoop(AddressOf IssueJob)
    End Sub

    Private Shared Sub IssueJob()
        Dim N = CStr(Now.Ticks)
        LogIn()
        Dim Cust = SalesOrderTest.NewCustomer("MI Customer " & N)
        ' A UOM with a per-run description, so the grid's unit column can be matched exactly.
        Dim Uom = Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) select coalesce(max(UOM_Id),0)+1,'Nos" & N & "' from ELMEVEX_UOM_MST returning UOM_Id")
        Dim Cat = Rows("insert into ELMEVEX_PRODUCT_CATEGORY_MST (Category_Id,Category_Description,Active) select coalesce(max(Category_Id),0)+1,'MI Cat " & N & "','Y' from ELMEVEX_PRODUCT_CATEGORY_MST returning Category_Id")
        ' A second category that the item does not belong to. Its id is dropped because it is
        ' picked later by name.
        Rows("insert into ELMEVEX_PRODUCT_CATEGORY_MST (Category_Id,Category_Description,Active) select coalesce(max(Category_Id),0)+1,'MI Other " & N & "','Y' from ELMEVEX_PRODUCT_CATEGORY_MST returning Category_Id")
        Dim Item = Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Category_Id,Active) select coalesce(max(Product_Details_Id),0)+1,'MI" & N & "','MI Item " & N & "'," & Uom & "," & Cat & ",'Y' from ELMEVEX_Product_Details_Mst returning Product_Details_Id")
        ' The challan number is "9" followed by the ticks from index 10. It is dated today with
        ' the session's company and branch.
        Dim DC = Rows("insert into ELMEVEX_Delivery_Chellan_Header (Delivery_Chellan_Id,Delivery_Chellan_No,Delivery_Chellan_Date,Customer_Id,CBranch_Id,Company_Id) select coalesce(max(Delivery_Chellan_Id),0)+1,9" & N.Substring(10) & ",current_date," &
                      Cust & "," & gblBranchId & "," & gblCompId & " from ELMEVEX_Delivery_Chellan_Header returning Delivery_Chellan_Id")
        ' The challan line issues 4 of the item.
        Rows("insert into ELMEVEX_Delivery_Chellan_Detail (Delivery_Chellan_Detail_Id,Delivery_Chellan_Id,Product_Details_Id,UOM_Id,Act_UOM,Quantity,Act_Qty) select coalesce(max(Delivery_Chellan_Detail_Id),0)+1," & DC & "," & Item & "," & Uom & "," & Uom & ",4,4 from ELMEVEX_Delivery_Chellan_Detail returning 1")
        ' The bill has no challan link, so its line should show as a bill issue. Its number is
        ' inserted as 0 and read back below.
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,CBranch_Id,Customer_Id) select coalesce(max(Sales_Bill_Id),0)+1,0,current_date,'R','MI'," & gblCompId & "," & gblBranchId & "," & Cust & " from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        ' The bill line issues 3 of the item.
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,UOM_Id,Quantity,Pri_Qty) select coalesce(max(Sales_Bill_Detail_Id),0)+1," & Bill & "," & Item & "," & Uom & ",3,3 from ELMEVEX_Sales_Bill_Detail returning 1")
        Dim DCNo = Rows("select Delivery_Chellan_No from ELMEVEX_Delivery_Chellan_Header where Delivery_Chellan_Id=" & DC)
        Dim BillNo = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill)

        Answering(AddressOf frmLogin.FMain.MenuItemMaterialIssueReport.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialIssue).Single()
        Assert.That(Form.Tag, [Is].EqualTo("MaterialIssue"))
        Dim Box = Form.Controls.Find("TextBoxItem", True).First()
        Box.Text = "MI Item " & N
        ' The Tag carries the item id next to its name, without going through the box's help.
        Box.Tag = Item
        Dim Show = CType(Form.Controls.Find("ButtonShowReport", True).First(), Button)
        Answering(AddressOf Show.PerformClick)
        Assert.That(Messages, [Is].Empty)
        Dim Grid As Object = Form.Controls.Find("GrdDtls", True).First()
        Dim Got As New List(Of String)
        ' Every grid row is read, with 9 columns per row and a trailing comma after each cell.
        For R = 1 To Grid.MaxRows
            Dim Cells = ""
            For C = 1 To 9
                Grid.Row = R : Grid.Col = C : Cells &= Grid.Text & ","
            Next
            Got.Add(Cells)
        Next
        ' Each expected row starts with customer and item. Day is today in the grid's dd/MM/yyyy
        ' form.
        Dim Day = Format(Today, "dd/MM/yyyy"), Name = "MI Customer " & N & ",MI Item " & N & ","
        ' Two rows in this order: the bill row (challan columns empty, then unit, bill number,
        ' date, 3.0000) and then the challan row (challan number, date, 4.0000, unit, with its
        ' bill columns empty).
        Assert.That(String.Join(";", Got), [Is].EqualTo(Name & ",,,Nos" & N & "," & BillNo & "," & Day & ",3.0000,;" & Name & DCNo & "," & Day & ",4.0000,Nos" & N & ",,,,"),
                    "the bill's 3 and the challan's 4")
        ' A category picked (text + Enter): another one lists none, the item's own lists its two lines again.
        Dim Category = Form.Controls.Find("TextBoxCategory", True).First()
        ItemDetailsTest.Pick(Category, "MI Other " & N)
        Answering(AddressOf Show.PerformClick)
        ' The item belongs to no other category, so filtering by the other one must find nothing.
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing of the item in another category")
        ItemDetailsTest.Pick(Category, "MI Cat " & N)
        Answering(AddressOf Show.PerformClick)
        ' Empty Messages plus ",2" means no message and both lines listed again.
        Assert.That(Messages & "," & Grid.MaxRows, [Is].EqualTo(",2"), "the item's own category")
        ' Both ends of the range lie 30 to 40 days back, before today's challan and bill.
        CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker).Value = Today.AddDays(-40)
        CType(Form.Controls.Find("DateTimePickerToDate", True).First(), DateTimePicker).Value = Today.AddDays(-30)
        Answering(AddressOf Show.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing issued then")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
