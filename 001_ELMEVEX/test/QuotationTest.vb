' The quotation job: Sales > Quotation opens FormQuotation, which saves through QuotationSave into
' ELMEVEX_Quotation_Header and ELMEVEX_Quotation_Detail and finds a quotation again, with its lines,
' through ELMEVEX_QuotationHelp (frmHelp).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class QuotationTest

    <Test>
    Public Sub QuotationSaveFindEditDelete()
        ClientSession.InMessageLoop(AddressOf QuotationJob)
    End Sub

    ''' <summary>A key pressed in a text box, as the box raises it.</summary>
    Private Shared Sub PressKey(ByVal Box As TextBox, ByVal Key As Keys)
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Key)}))
    End Sub

    Private Shared Sub QuotationJob()
        LogIn()
        Dim Name = "Quotation customer " & Now.Ticks
        ' A customer as the customer master leaves it: every text column at least "", in the first accounts group.
        Rows("insert into ELMEVEX_CUSTOMER_MST select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_customer_mst') || jsonb_build_object('customer_id'," &
             "(select coalesce(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'customer_name','" & Name & "','type','C','active','Y','common','1','company_id'," & gblCompId &
             ",'group_id',1,'statecode','33','registertype','Regular'))).*")
        Rows("insert into CurrencyMaster (CurrencyId,Currency,BaseCurrency,Active,EXCHANGE_RATE) select coalesce(max(CurrencyId),0)+1,'INR','Y',1,1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1)")
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,Sales_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                        Name & " item','Q" & Now.Ticks Mod 100000 & "',250,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")

        frmLogin.FMain.MenuItemQuotation.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormQuotation).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Customer = CType(Find("TextBoxCustomerName"), TextBox), Number = CType(Find("TextboxQuotationNo"), TextBox)
        Dim Grid As Object = Find("GridDetails")

        Update_Visible = True ' the user's setting that saves without asking first
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo(Global_SelectCustomer_Message & ";"), "no customer: refused")

        Customer.Text = Name
        PressKey(Customer, Keys.Return)
        Assert.That(Val(Find("TextBoxCustomerCode").Tag), [Is].Not.EqualTo(0), "customer picked by its help")
        ' One line as the product help leaves it: the product in the item and product cells, its unit; then quantity and rate.
        Grid.Row = 1 : Grid.Col = 1 : Grid.Text = "1"
        Grid.Col = 3 : Grid.CellTag = Prod
        Grid.Col = 4 : Grid.Text = Name & " item" : Grid.CellTag = Prod
        Grid.Col = 10 : Grid.Text = "4"
        Grid.Col = 11 : Grid.Text = "250.00"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        Dim Stored = Function() Rows("select H.Quotation_Id,H.Quotation_No,H.TotalAmount,H.NetAmount,D.Product_Details_Id,D.Quantity,D.Rate,D.Amount from ELMEVEX_Quotation_Header as H" &
                                     " inner join ELMEVEX_Quotation_Detail as D on D.Quotation_Id=H.Quotation_Id inner join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id=H.Customer_Id where C.Customer_Name='" & Name & "'")
        Dim Row = Stored().Split(","c)
        Assert.That(String.Join(",", Row.Skip(2)), [Is].EqualTo("1000.0000,1000.0000," & Prod & ",4.0000,250.0000,1000.0000"), "header and its line")
        Dim Id = Row(0), No = Row(1)

        Number.Text = No
        ClickToolbar(Form, "Help")
        Assert.That(CStr(Number.Tag) & "," & Customer.Text, [Is].EqualTo(Id & "," & Name), "found again by the help")
        Grid.Row = 1 : Grid.Col = 4
        Assert.That(Grid.Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo(Name & " item,1000.00"), "with its line and total")
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        ClickToolbar(Form, "Print")
        Assert.That(Messages, [Is].EqualTo(Global_StrPrintMessage & ";"))
        Dim Viewer = Application.OpenForms.OfType(Of frmCryReport).Single().crv
        Dim Words = Viewer.Controls.OfType(Of TabControl).Single().TabPages(0).Controls(0).Text
        Assert.That(Words, Does.Contain("One Thousand"), "printed from USP_Quotation_Print_Img: the net amount in words")

        ClickToolbar(Form, "Edit")
        Grid.Row = 1 : Grid.Col = 10 : Grid.Text = "2"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo(Id & "," & No & ",500.0000,500.0000," & Prod & ",2.0000,250.0000,500.0000"), "edited in place, one line")

        Number.Text = No
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored() & Rows("select Quotation_Id from ELMEVEX_Quotation_Header where Quotation_Id=" & Id), [Is].Empty)
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & ";delete from ELMEVEX_CUSTOMER_MST where Customer_Name='" & Name & "'")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
