' The opening serial job: Masters > Opening Serial No opens OpeningSerialNo, which saves the serial numbers of a
' serialised product's opening stock in a warehouse through OpeningSlNoSAVE into TblSerialNoHdr (Type OP, with its
' TblSerialNoDtl row) and lists them again through clsGblSearch.ELMEVEX_SerialNo_Help.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class OpeningSerialTest

    <Test>
    Public Sub OpeningSerialsSavedAndListedAgain()
        ClientSession.InMessageLoop(AddressOf SerialJob)
    End Sub

    Private Shared Sub SerialJob()
        LogIn()
        ' Passing "Y" makes the product serialised; Ids(0) is the product id, Ids(1) the warehouse
        ' id.
        Dim Name = "Serial Product " & Now.Ticks, Ids = OpeningStockTest.NewProductAndWarehouse(Name, "Y"), Prod = Ids(0), Wh = Ids(1)
        ' Stored lists each serial of the product with its detail row's type, ordered by serial,
        ' rows joined with ";". The expiry uses style 103 (dd/mm/yyyy) and is empty when none was
        ' given.
        Dim Stored = Function() Rows("select H.SerialNo,H.Type,H.CompanyId,H.WareHouseId,convert(varchar(10),H.ExpiryDate,103),D.Type from TblSerialNoHdr H inner join TblSerialNoDtl D on D.SerialId=H.SerialId where H.ProductId=" & Prod & " order by H.SerialNo")
        frmLogin.FMain.MenuItemOpeningSerial.PerformClick()
        Dim Form = Application.OpenForms.OfType(Of OpeningSerialNo).Single()
        ClickToolbar(Form, "Add")
        ' The typed text is the name NewProductAndWarehouse gave the warehouse, so F2's help can
        ' pick this warehouse.
        Form.TextBoxWarehouse.Text = Name & " Store" : OpeningStockTest.F2(Form, "TextBoxWarehouse")
        Form.TextBoxProduct.Text = Name : OpeningStockTest.F2(Form, "TextBoxProduct")
        ' SetText takes the column first, then the row: row 1 gets serial A-<id> with an expiry in
        ' column 2, and row 2 gets B-<id> with none. The product id in each serial keeps it unique
        ' across runs.
        Form.GridDetails.SetText(1, 1, "A-" & Prod) : Form.GridDetails.SetText(2, 1, "31/12/2027")
        Form.GridDetails.SetText(1, 2, "B-" & Prod)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo("A-" & Prod & ",OP," & gblCompId & "," & Wh & ",31/12/2027,OP;B-" & Prod & ",OP," & gblCompId & "," & Wh & ",,OP"))

        ' A serial number given twice to the product is refused.
        ClickToolbar(Form, "Add")
        Form.TextBoxWarehouse.Text = Name & " Store" : OpeningStockTest.F2(Form, "TextBoxWarehouse")
        Form.TextBoxProduct.Text = Name : OpeningStockTest.F2(Form, "TextBoxProduct")
        ' Only B-<id>, already stored for the product, is entered, so the save must be refused on
        ' the duplicate.
        Form.GridDetails.SetText(1, 1, "B-" & Prod)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Serial No Already Exists For This Product;"))
        ClickToolbar(Form, "Mode")
        Form.Dispose()

        ' Listed again by the serial help (the product has one serial starting "A-"), edited and deleted.
        frmLogin.FMain.MenuItemOpeningSerial.PerformClick()
        Form = Application.OpenForms.OfType(Of OpeningSerialNo).Single()
        Form.TextBoxProduct.Text = Name : OpeningStockTest.F2(Form, "TextBoxProduct")
        ' The timer fires on the same message loop while the Help click is still running. For each
        ' visible frmHelp it types "A-" into the search box and sends Enter through the protected
        ' OnKeyDown, as a user choosing the entry would.
        Dim Picker As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Picker.Tick, Sub()
                                    For Each Help In Application.OpenForms.OfType(Of frmHelp).Where(Function(f) f.Visible).ToArray()
                                        Help.txtSrch.Text = "A-"
                                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Help.txtSrch, {New KeyEventArgs(Keys.Enter)})
                                    Next
                                End Sub
        ' The timer is stopped straight after the click, so it cannot act on a help window opened
        ' later.
        Picker.Start() : ClickToolbar(Form, "Help") : Picker.Stop()
        Form.GridDetails.Row = 1 : Form.GridDetails.Col = 1
        Dim Found = Form.GridDetails.Text
        Form.GridDetails.Row = 2
        ' The warehouse box's Tag is compared with Wh to show that the loaded record brought back
        ' its warehouse as well as both serials.
        Assert.That(Found & ";" & Form.GridDetails.Text & ";" & Form.TextBoxWarehouse.Tag, [Is].EqualTo("A-" & Prod & ";B-" & Prod & ";" & Wh), "both serials listed again, with their warehouse")
        ClickToolbar(Form, "Edit")
        ' Emptying row 2's serial during the edit takes B-<id> out; after the save only A-<id> is
        ' left in the header and detail tables.
        Form.GridDetails.SetText(1, 2, "")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo("A-" & Prod & ",OP," & gblCompId & "," & Wh & ",31/12/2027,OP"), "the serial taken out is deleted")
        ' The help is run again to load the record, because Delete acts on the loaded record.
        Picker.Start() : ClickToolbar(Form, "Help") : Picker.Stop()
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' Stored() is empty after the delete, so the concatenation is just the detail count; "0"
        ' shows that no header and no detail row of the product is left.
        Assert.That(Stored() & Rows("select count(*) from TblSerialNoDtl where ProductId=" & Prod), [Is].EqualTo("0"))
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & " returning 1")
        Rows("delete from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Id=" & Wh & " returning 1")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
