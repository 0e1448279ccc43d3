' The purchase order job: Purchase > Purchase Order opens FormPurchaseOrder, which saves through POSave into
' ELMEVEX_PO_Header and ELMEVEX_PO_Detail, finds an order again with its line through ELMEVEX_POHelp (frmHelp)
' and prints it with its lines from USP_PO_Detail_RdlcPrint.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PurchaseOrderTest

    <Test>
    Public Sub PurchaseOrderSaveFindPrintEditDelete()
        ' The job runs in the client session's message loop, as the forms and spread grid require.
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    ''' <summary>Act with its message boxes answered; the save's OK/Cancel question gets OK.</summary>
    Friend Shared Sub AnsweringOk(ByVal Act As Action)
        ' A WinForms timer ticks on the UI thread every 50 ms while Act runs; because a modal
        ' message box pumps messages, the tick still fires while the box is waiting.
        Dim Ok As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Ok.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToArray()
                                    Dim b = f.Controls.OfType(Of Button)
                                    ' Only a box that offers Cancel is treated as the OK/Cancel
                                    ' question and answered by clicking OK; ampersands are
                                    ' stripped so that mnemonic captions such as "&OK" still
                                    ' match.
                                    If b.Any(Function(x) x.Text.Replace("&", "") = "Cancel") Then b.First(Function(x) x.Text.Replace("&", "") = "OK").PerformClick()
                                Next
                            End Sub
        Ok.Start()
        Act()
        ' Stopping the timer after Act keeps it from answering boxes raised by later steps.
        Ok.Stop()
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "PO supplier " & Now.Ticks
        Dim SupplierId = UpdateCustomerMasterTest.NewLedger(Name, "")
        ' The new ledger is moved into the Sundry Creditors group, looked up by name, so that the
        ' purchase order's supplier help can find it.
        Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=(select Group_Id from V_AccGrpMst where GroupName='Sundry Creditors') where Customer_Id=" & SupplierId)
        ' The item code is "P" followed by the last five digits of the ticks, and the purchase
        ' rate of 250 matches the rate put on the grid line below.
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,Purchase_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                        Name & " item','P" & Now.Ticks Mod 100000 & "',250,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' The lowest unit id is used, so at least one unit must already exist.
        Dim Uom = Rows("select min(UOM_Id) from ELMEVEX_UOM_MST")
        ' An IGST 18% ledger, for the supplier outside the company's state.
        Dim IgstId = UpdateCustomerMasterTest.NewLedger("IGST 18% " & Name, "")
        ' Tax category IGST at 18% lets the line's tax ledger produce the 18% added to the net
        ' amount.
        Rows("update ELMEVEX_CUSTOMER_MST set TaxCat='IGST',TaxPer=18 where Customer_Id=" & IgstId & " returning Customer_Id")

        frmLogin.FMain.MenuItemPurchaseOrder.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Supplier = CType(Find("TextBoxSupplierName"), TextBox), Number = CType(Find("TextboxPoNo"), TextBox)
        ' Declared As Object, the spread grid is reached through late binding, so its Row, Col,
        ' Text and CellTag are resolved at run time.
        Dim Grid As Object = Find("GridDetails")

        ' Add followed by Save on an empty form must be refused for the missing supplier before
        ' anything else is checked.
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo(Global_SelectSupplier_Message & ";"), "no supplier: refused")
        Supplier.Text = Name
        ' OnKeyDown is protected, so it is invoked through reflection to send Return to the
        ' supplier box, which runs the supplier help and stores the chosen id in the code box's
        ' Tag.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Supplier, {New KeyEventArgs(Keys.Return)}))
        Assert.That(CStr(Find("TextBoxSupplierCode").Tag), [Is].EqualTo(SupplierId), "supplier picked by its help")
        ClickToolbar(Form, "Save")
        ' With a supplier but no grid line, Save is refused for the missing products.
        Assert.That(Messages, [Is].EqualTo("Please Enter the Products;"), "no line: refused")

        ' One line as the product help leaves it: the product, its unit, its IGST ledger and %; then quantity and rate.
        Grid.Row = 1 : Grid.Col = 1 : Grid.Text = "1"
        ' The text is what the user sees, while the CellTag carries the product id that the save
        ' stores; the unit in column 8 and the tax ledger in column 22 work the same way.
        Grid.Col = 4 : Grid.Text = Name & " item" : Grid.CellTag = Prod
        Grid.Col = 8 : Grid.CellTag = Uom
        Grid.Col = 9 : Grid.Text = "4"
        Grid.Col = 10 : Grid.Text = "250.00"
        Grid.Col = 22 : Grid.Text = "IGST 18% " & Name : Grid.CellTag = IgstId
        Grid.Col = 23 : Grid.Text = "18.00"
        ' The save asks an OK/Cancel question, which AnsweringOk answers with OK; the expected
        ' messages are the save confirmation followed by the print prompt.
        AnsweringOk(Sub() ClickToolbar(Form, "Save"))
        Assert.That(Messages, Does.StartWith("Record Saved;" & Global_StrPrintMessage & ";"))
        ' Stored re-queries on every call; with one line per order, the join yields one
        ' comma-joined row: 4 x 250 = 1000 total, plus 18% IGST (180) gives a net of 1180.
        Dim Stored = Function() Rows("select H.PO_Id,H.PO_No,H.Total_Amount,H.Net_Amount,H.APPROVED,D.Product_Details_Id,D.UOM_Id,D.Order_Quantity,D.Rate,D.IGSTId,D.IGSTPer from ELMEVEX_PO_Header as H" &
                                     " inner join ELMEVEX_PO_Detail as D on D.PO_Id=H.PO_Id where H.Supplier_Id=" & SupplierId)
        Dim Row = Stored().Split(","c)
        ' Skip(2) drops the id and the number, which are not known before the save.
        Assert.That(String.Join(",", Row.Skip(2)), [Is].EqualTo("1000.0000,1180.0000,N," & Prod & "," & Uom & ",4.0000,250.0000," & IgstId & ",18.0000"), "header and its line with its tax")
        Dim Id = Row(0), No = Row(1)
        Assert.That(Val(No), [Is].GreaterThan(0), "numbered")
        Dim Printed = IO.Path.Combine(CryXmlPath & "\PurchaseOrderPrint.xml")
        ' The print writes its data as XML under CryXmlPath, which must contain the item and the
        ' quantity of 4.
        Assert.That(IO.File.ReadAllText(Printed), Does.Contain(Name & " item").And.Contain("<Order_Quantity>4.0000<"), "printed with its line")
        ' The file is deleted so the next print check can only pass on a freshly written file.
        IO.File.Delete(Printed)

        Number.Text = No
        ClickToolbar(Form, "Help")
        ' Help with the number typed in reloads the order; its PO_Id ends up in the number box's
        ' Tag and the supplier name is filled back in.
        Assert.That(CStr(Number.Tag) & "," & Number.Text & "," & Supplier.Text, [Is].EqualTo(Id & "," & No & "," & Name), "found again by the help")
        Grid.Row = 1 : Grid.Col = 4
        Assert.That(Grid.Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo(Name & " item,1180.00"), "with its line and total")
        ClickToolbar(Form, "Print")
        Assert.That(IO.File.ReadAllText(Printed), Does.Contain(Name & " item"), "printed from the search")

        ' Editing the quantity to 2 gives 2 x 250 = 500 and 500 + 18% = 590; the same Id and No
        ' with a single joined row show that the order was updated in place and its line replaced,
        ' not added to.
        ClickToolbar(Form, "Edit")
        Grid.Row = 1 : Grid.Col = 9 : Grid.Text = "2"
        AnsweringOk(Sub() ClickToolbar(Form, "Save"))
        Assert.That(Stored(), [Is].EqualTo(Id & "," & No & ",500.0000,590.0000,N," & Prod & "," & Uom & ",2.0000,250.0000," & IgstId & ",18.0000"), "edited in place, one line, its tax kept")

        Number.Text = No
        ClickToolbar(Form, "Help")
        ' The order is reloaded through Help before Delete, and the expected messages are the
        ' delete question followed by the deletion notice.
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' The concatenation is empty only if both the joined query and the header query return
        ' nothing.
        Assert.That(Stored() & Rows("select PO_Id from ELMEVEX_PO_Header where PO_Id=" & Id), [Is].Empty)
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & SupplierId)
        ' ToArray copies the report forms first, because disposing them changes
        ' Application.OpenForms during the loop.
        For Each f In Application.OpenForms.OfType(Of frmCryReport).ToArray() : f.Dispose() : Next
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
