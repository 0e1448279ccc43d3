' The opening stock job: Masters > Opening Stock Quantity opens OpeningBalanceBranchWise, which saves a warehouse's
' opening quantities through BranchWiswOpeningBalanceSave into ELMEVEX_Branch_Wise_Opening_Balance; the product's
' stock (master Qty_On_Hand, the product helps, the stock report) starts from them.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class OpeningStockTest

    ''' <summary>Presses F2 in the control (a text box, or the grid at its active cell) as a user does.</summary>
    Friend Shared Sub F2(ByVal Form As Form, ByVal Name As String)
        ' Controls.Find looks through nested controls; First throws when no control has the name.
        Dim C = Form.Controls.Find(Name, True).First()
        ' For the spread grid the key goes to the form's own handler, found by reflection as a
        ' non-public instance method named the control name plus "_KeyDownEvent". If the form has
        ' no such method, Handler is Nothing and Invoke throws.
        If TypeOf C Is AxFPUSpreadADO.AxfpSpread Then
            Dim Handler = Form.GetType().GetMethod(Name & "_KeyDownEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Answering(Sub() Handler.Invoke(Form, {C, New AxFPUSpreadADO._DSpreadEvents_KeyDownEvent With {.keyCode = Keys.F2}}))
        Else
            ' For any other control the protected Control.OnKeyDown is invoked with F2, which
            ' raises its KeyDown event as a real key press would.
            Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {New KeyEventArgs(Keys.F2)}))
        End If
        ' Success is an empty Messages; any message fails the assert, naming the control in the
        ' failure text.
        Assert.That(Messages, [Is].Empty, Name & " help found one")
    End Sub

    ''' <summary>A new product (serialised or not) and a new warehouse of the company, for the test's own rows.</summary>
    Friend Shared Function NewProductAndWarehouse(ByVal Name As String, Optional ByVal Serial As String = "N") As String()
        ' Each id is the table's largest id plus one, returned by the insert. The product's
        ' purchase rate 5 is the rate the opening line takes later, and the warehouse is called
        ' Name & " Store", the text typed before F2. Serial goes into CheckBoxSerialNo ("N" unless
        ' given). Every other warehouse column gets an empty string, 0 or today's date.
        Return {Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,Purchase_Rate,CheckBoxSerialNo,Active) select coalesce(max(Product_Details_Id),0)+1,'" & Name & "',5,'" & Serial & "','Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id"),
                Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active,Defult,Head_Office,Contact_Person,Address1,Address2,Area_Code,City,Zip_Code,State,Country,Phone,Fax,EmailId,VAT_No," &
                     "banner,website,prefix,remark,mobileno,rfax,issuedate,expirydate,StateCode,StateId) select coalesce(max(Warehouse_Id),0)+1,'" & Name & " Store'," & gblCompId &
                     ",'Y','N','N','','','','','','','','','','','','','','','','','','',current_date,current_date,'',0 from ELMEVEX_COMPANY_WAREHOUSE returning Warehouse_Id")}
    End Function

    <Test>
    Public Sub OpeningStockSavedAndInTheProductsStock()
        ClientSession.InMessageLoop(AddressOf OpeningJob)
    End Sub

    Private Shared Sub OpeningJob()
        LogIn()
        Dim Name = "Opening Product " & Now.Ticks, Ids = NewProductAndWarehouse(Name), Prod = Ids(0), Wh = Ids(1)
        ' Stock joins the master's Qty_On_Hand and the view's Stock for this warehouse with "|".
        ' After the delete the master reads 0.0000 and the view reads 0, hence "0.0000|0" at the
        ' end.
        Dim Stock = Function() Rows("select Qty_On_Hand from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod) & "|" &
                                 Rows("select Stock from ELMEVEX_View_Product_Details_ForAllTrans where Product_Details_Id=" & Prod & " and Warehouse_Id=" & Wh)
        frmLogin.FMain.MenuItemOPBranchWise.PerformClick()
        Dim Form = Application.OpenForms.OfType(Of OpeningBalanceBranchWise).Single()
        ClickToolbar(Form, "Add")
        Form.TextBoxWarehouse.Text = Name & " Store" : F2(Form, "TextBoxWarehouse")
        With Form.GridDetails
            ' SetActiveCell with Row and Col puts row 1, column 1 in focus before the product name
            ' is typed, so the grid's F2 acts at that cell; column 3 is the quantity.
            .SetActiveCell(1, 1) : .Row = 1 : .Col = 1 : .Text = Name : F2(Form, "GridDetails")
            .Col = 3 : .Text = "12"
        End With
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Amount 60.0000 is quantity 12 times the purchase rate 5 set by NewProductAndWarehouse.
        Assert.That(Rows("select Branch_id,Quantity,Rate,Amount from ELMEVEX_Branch_Wise_Opening_Balance where Product_Details_Id=" & Prod & " and WareHouseId=" & Wh),
                    [Is].EqualTo(gblBranchId & ",12.0000,5.0000,60.0000"), "the line, at the product's purchase rate")
        Assert.That(Stock(), [Is].EqualTo("12.0000|12.0000"), "the product's stock, in that warehouse")
        ' The help object is called directly, without the screen, and must report the 12 as on
        ' hand.
        Assert.That(New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Name).Qty_On_Hand, [Is].EqualTo(12), "the product help shows it")

        ' A second opening of the product in that warehouse is refused.
        ClickToolbar(Form, "Add")
        Form.TextBoxWarehouse.Text = Name & " Store" : F2(Form, "TextBoxWarehouse")
        ' A second line for the same product and warehouse, quantity 4, is entered so the save
        ' meets the existing opening.
        Form.GridDetails.SetActiveCell(1, 1) : Form.GridDetails.Row = 1 : Form.GridDetails.Col = 1 : Form.GridDetails.Text = Name : F2(Form, "GridDetails")
        Form.GridDetails.Col = 3 : Form.GridDetails.Text = "4"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Opening Stock Already Exists For This Product In This Warehouse;"))
        ' Stock is still 12 in both places, so the refused save wrote nothing.
        Assert.That(Stock(), [Is].EqualTo("12.0000|12.0000"))
        ClickToolbar(Form, "Mode")
        Form.Dispose()

        ' Found again, edited and deleted.
        frmLogin.FMain.MenuItemOPBranchWise.PerformClick()
        Form = Application.OpenForms.OfType(Of OpeningBalanceBranchWise).Single()
        ' Choosing the warehouse and then Help loads its stored opening; row 1, column 3 must show
        ' the 12 saved earlier.
        Form.TextBoxWarehouse.Text = Name & " Store" : F2(Form, "TextBoxWarehouse")
        ClickToolbar(Form, "Help")
        Form.GridDetails.Row = 1 : Form.GridDetails.Col = 3
        Assert.That(Form.GridDetails.Text, [Is].EqualTo("12"), "found again")
        ClickToolbar(Form, "Edit")
        ' The quantity is raised to 20; the stock check after the save shows master and view both
        ' follow the edit.
        Form.GridDetails.Row = 1 : Form.GridDetails.Col = 3 : Form.GridDetails.Text = "20"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stock(), [Is].EqualTo("20.0000|20.0000"))
        ' The warehouse is chosen and Help run again so the record is loaded before Delete.
        Form.TextBoxWarehouse.Text = Name & " Store" : F2(Form, "TextBoxWarehouse")
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stock(), [Is].EqualTo("0.0000|0"))
        ' The product and warehouse made by the test are removed only after their opening stock is
        ' gone.
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & " returning 1")
        Rows("delete from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Id=" & Wh & " returning 1")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
