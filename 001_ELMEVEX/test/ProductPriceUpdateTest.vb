' The price update job: Masters > Product Price Update opens FormProductDetailUpdate, which lists the products with
' their rates and stores the changed rates through ProductDetailsUpdate into ELMEVEX_Product_Details_MST.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ProductPriceUpdateTest

    <Test>
    Public Sub ChangedRatesAreStored()
        ClientSession.InMessageLoop(AddressOf PriceJob)
    End Sub

    Private Shared Sub PriceJob()
        LogIn()
        ' The tick count makes the name unique, so the description filter typed in later matches
        ' only this product and the grid holds exactly one row.
        Dim Name = "Price Product " & Now.Ticks
        ' The new id is computed in the same statement as max plus one, and the returned id is the
        ' one Stored reads and the final delete removes.
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,Purchase_Rate,Sales_Rate,MRP_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" & Name & "',10,15,20,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' Stored is a lambda, so each call re-reads the row; the float casts give plain numbers,
        ' so purchase 10, sales 17.25 and MRP 22 read "10,17.25,22".
        Dim Stored = Function() Rows("select Purchase_Rate::float,Sales_Rate::float,MRP_Rate::float from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod)

        frmLogin.FMain.MenuItemProductPriceUpdate.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormProductDetailUpdate).Single()
        Form.Controls.Find("TextBoxDescription", True).First().Text = Name
        ClickToolbar(Form, "Help")
        Dim Grid = CType(Form.Controls.Find("GridDetails", True).First(), DataGridView)
        Assert.That(Grid.Rows.Count, [Is].EqualTo(1))
        Assert.That(Grid.Rows(0).Cells("Sales_Rate").Value, [Is].EqualTo("15.00"), "listed with its rate")

        ' Saving before any rate is edited must store nothing and say so.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("No Price Changed;"), "nothing changed, nothing saved")
        ' Only the sales and MRP rates change; the purchase rate of 10 must survive the save
        ' untouched.
        Grid.Rows(0).Cells("Sales_Rate").Value = "17.25"
        Grid.Rows(0).Cells("MRP_Rate").Value = "22"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo("10,17.25,22"), "the changed rates stored, the others kept")
        Assert.That(Grid.Rows(0).Cells("Sales_Rate").Value, [Is].EqualTo("17.25"), "listed again from the stored row")

        ' Removes the product this run inserted, so repeated runs leave no rows behind.
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
