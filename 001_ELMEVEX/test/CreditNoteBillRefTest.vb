' Accounts > Credit Note (FormMaterialReturnfromcustomer), its Bill Reference tab (GrdBillRef): Enter or F2 in a row's
' bill column picks the customer's open sales bill (a "Bill Ref" row) or its opening bills (an "Other" row, through
' USP_CustomerOpenBalRetriveforReceipt); the note's save keeps the references in tbl_Item_return_customer_BillRef,
' replaced on edit and gone on delete, where the sales invoice's credit check counts the customer's "On account" credit.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CreditNoteBillRefTest

    Private Shared Function Find(ByVal Form As Form, ByVal Name As String) As Object
        Return Form.Controls.Find(Name, True).First()
    End Function

    ''' <summary>Columns Cols of the grid's rows 1..Count, each row's cells joined by ",", rows by ";".</summary>
    Private Shared Function Shown(ByVal Grid As Object, ByVal Count As Integer, ByVal ParamArray Cols As Integer()) As String
        Return String.Join(";", Enumerable.Range(1, Count).Select(Function(R) String.Join(",", Cols.Select(Function(C) SalesBillTest.Cell(Grid, C, R)))))
    End Function

    ''' <summary>Accounts > Credit Note, Add: the bill picked by its number (the newest such in the help's list), 1 of its item back.</summary>
    Private Shared Function NewNote(ByVal BillNo As String) As FormMaterialReturnfromcustomer
        frmLogin.FMain.MenuItemItemReturnfromcus.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialReturnfromcustomer).Single()
        ClickToolbar(Form, "Add")
        Find(Form, "TxtSalesBillNo").Text = BillNo
        AdminScreensTest.Picking(BillNo, Sub() SalesBillTest.Press(Find(Form, "TxtSalesBillNo"), Keys.Return))
        Dim Grid As Object = Find(Form, "GridDetails")
        Grid.Row = 1 : Grid.Col = 13 : Grid.Text = "1"
        CType(Find(Form, "TabControlCN"), TabControl).SelectedTab = Find(Form, "TabPage3") ' Bill Reference
        Return Form
    End Function

    <Test>
    Public Sub ReferencesSavedCountedByTheCreditCheckReplacedOnEditGoneOnDelete()
        ClientSession.InMessageLoop(AddressOf RefJob)
    End Sub

    Private Shared Sub RefJob()
        Dim N = "CR" & Now.Ticks
        Dim BillId = SalesBillTest.SavedBill(N, 18, "33AAAAA1111A1Z5").Split(","c)(0) ' 2 x 100 and 18% GST: 236
        Dim BillNo = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & BillId)
        Dim Customer = Rows("select Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Name='SB Customer " & N & "'")
        Dim Form = NewNote(BillNo)
        Dim Refs As Object = Find(Form, "GrdBillRef")
        ' Enter in the first row's bill column: the customer's one open bill; 100 against it; then an On account row of 18.
        Refs.SetActiveCell(3, 1)
        SalesBillTest.Press(Refs, Keys.Enter)
        Assert.That(Shown(Refs, 2, 2, 3, 5, 6, 8), [Is].EqualTo("Bill Ref," & BillNo & ",236.00,0.00,236.00;Bill Ref,,,,"), "the bill with its amount and balance, a new row below")
        SalesBillTest.TypeInto(Refs, 7, 1, "100")
        SalesBillTest.TypeInto(Refs, 2, 2, "On account")
        SalesBillTest.TypeInto(Refs, 7, 2, "18")
        Assert.That(Find(Form, "TextBoxRefTotal").Text, [Is].EqualTo("118.00"), "the references' total (the note's net: 1 x 100 and 18%)")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim NoteNo = Find(Form, "TextBoxMRNo").Text
        Dim Stored = "select LedgerId,BillType,BillId,BillNo,Amount from tbl_Item_return_customer_BillRef where Return_id=" & Val(Find(Form, "TextBoxMRNo").Tag) & " order by BillType"
        Assert.That(Rows(Stored), [Is].EqualTo(Customer & ",Bill Ref," & BillId & "," & BillNo & ",100.0000;" & Customer & ",On account,0,,18.0000"), "the references kept")
        Form.Dispose()
        frmLogin.FMain.Dispose()

        ' A new bill of 4 x 100 (472) for this customer, whose credit limit is 500: the credit check counts its due (236 less
        ' the note's 118) against the limit and the on-account credit, 500 + 18 - 118 = 400 (382 without the credit).
        Rows("update ELMEVEX_CUSTOMER_MST set CreditLimit=500 where Customer_Id=" & Customer & " returning Customer_Id")
        Dim Sales = SalesBillTest.NewBill(N, "4")
        Answering(Sub() GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Sales, "tbrGeneral"),
                      {New ToolBarButtonClickEventArgs(CType(Find(Sales, "tbrGeneral"), ToolBar).Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = "Save"))}), "No")
        Assert.That(Messages, [Is].EqualTo("Sales Bill Amount Exceeds more than the Available Limit 400.Do You want to continue ?;"), "the on-account credit counted")
        Sales.Dispose()

        ' The note found again shows its references; edited, they are replaced; deleted, they are gone.
        frmLogin.FMain.MenuItemItemReturnfromcus.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialReturnfromcustomer).Single()
        Refs = Find(Form, "GrdBillRef")
        Find(Form, "TextBoxMRNo").Text = NoteNo
        ClickToolbar(Form, "Help")
        CType(Find(Form, "TabControlCN"), TabControl).SelectedTab = Find(Form, "TabPage3")
        Assert.That(Shown(Refs, 3, 2, 3, 7), [Is].EqualTo("Bill Ref," & BillNo & ",100.00;On account,,18.00;Bill Ref,,"), "shown again")
        ClickToolbar(Form, "Edit")
        SalesBillTest.TypeInto(Refs, 7, 2, "10")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows(Stored), [Is].EqualTo(Customer & ",Bill Ref," & BillId & "," & BillNo & ",100.0000;" & Customer & ",On account,0,,10.0000"), "replaced")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows(Stored), [Is].Empty, "gone with the note")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub OtherRowListsTheCustomersOpeningBills()
        ClientSession.InMessageLoop(AddressOf OtherJob)
    End Sub

    Private Shared Sub OtherJob()
        Dim N = "CO" & Now.Ticks
        Dim BillId = SalesBillTest.SavedBill(N, 18, "33CNOBL" & Right(N, 4) & "B1Z5").Split(","c)(0) ' a GSTIN of its own: the master's save refuses a shared one
        ' Two opening bills of the customer (Dr), entered on its Customer Master.
        frmLogin.FMain.MnuCusMaster.PerformClick()
        Dim Master = frmLogin.FMain.MdiChildren.OfType(Of FormCustomerMaster).Single()
        Find(Master, "TextboxName").Text = "SB Customer " & N
        ClickToolbar(Master, "Help")
        ClickToolbar(Master, "Edit")
        CType(Find(Master, "btnAddRef"), Button).PerformClick()
        Dim Open As Object = Find(Master, "GridDetails")
        For Each Bill In {"7001,500", "7002,300"}
            CType(Find(Master, "ButtonRowAdd"), Button).PerformClick()
            Open.Row = Open.MaxRows
            Open.Col = 1 : Open.Text = "1" : Open.Col = 2 : Open.Text = Bill.Split(","c)(0) : Open.Col = 3 : Open.Text = Today.ToShortDateString()
            Open.Col = 4 : Open.Text = Bill.Split(","c)(1) : Open.Col = 5 : Open.Text = "Dr"
        Next
        CType(Find(Master, "Button1"), Button).PerformClick()
        ClickToolbar(Master, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Master.Dispose()

        Dim Form = NewNote(Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & BillId))
        Dim Refs As Object = Find(Form, "GrdBillRef")
        SalesBillTest.TypeInto(Refs, 2, 1, "Other")
        Refs.SetActiveCell(3, 1)
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(Item) Item.Checked = True), Sub() SalesBillTest.Press(Refs, Keys.Enter))
        Assert.That(Shown(Refs, 3, 2, 3, 5, 6, 8), [Is].EqualTo("Other,7001,500.00,0.00,500.00;Other,7002,300.00,0.00,300.00;,,,,"), "both opening bills, amount, received, balance")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
