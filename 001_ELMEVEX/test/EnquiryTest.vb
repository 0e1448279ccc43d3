' The enquiry job: CRM > Enquiry opens FormEnquiry, which takes a new customer from a cold call (btnColdCall,
' ELMEVEX_COLD_CALL_Help_Customer), its products through the product help in the grid, saves through EnquirySave into
' ELMEVEX_CRM_ENQUIRY_HEADER and _DETAIL (the number given by the server), finds the enquiry again (ELMEVEX_Enquiry_Help),
' edits and deletes it; an enquiry that a quotation was made from is locked.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' STA, as Windows Forms and ActiveX controls need.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class EnquiryTest

    <Test>
    Public Sub EnquiryFromColdCallSaveFindEditDelete()
        ' Windows Forms timers, as in Press, tick only while a message loop runs.
        ClientSession.InMessageLoop(AddressOf EnquiryJob)
    End Sub

    ''' <summary>A key pressed in a control, as it raises it, with its message boxes answered; a help list shown meanwhile
    ''' (several numbers start alike) gets the row of exactly Pick chosen.</summary>
    Private Shared Sub Press(ByVal Ctl As Control, ByVal Key As Keys, Optional ByVal Pick As String = "")
        ' Ticks every 50 ms on this thread, also while a modal form pumps messages during the key
        ' press.
        Dim Chooser As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Chooser.Tick, Sub()
                                     ' ToArray snapshots OpenForms, since choosing a row can close
                                     ' the help form.
                                     For Each Help In Application.OpenForms.OfType(Of frmHelp).Where(Function(h) h.Visible).ToArray()
                                         Help.OptExactWith.Checked = True
                                         ' Clearing first makes Pick a real change, so TextChanged
                                         ' fires even if the box already held it.
                                         Help.txtSrch.Text = "" : Help.txtSrch.Text = Pick
                                         ' OnKeyDown is protected, hence reflection; Enter takes
                                         ' the matched row.
                                         GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Help.txtSrch, {New KeyEventArgs(Keys.Enter)})
                                     Next
                                 End Sub
        Chooser.Start()
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl, {New KeyEventArgs(Key)}))
        Chooser.Stop()
    End Sub

    Private Shared Sub EnquiryJob()
        LogIn()
        ' Ticks make the name unique, so lookups by CUSTOMER_NAME find only this run's rows.
        Dim Name = "Enquiry party " & Now.Ticks
        ' A cold call as the cold call screen leaves it: every text column at least "".
        Rows("insert into ELMEVEX_CRM_COLD_CALL select (jsonb_populate_record(null::ELMEVEX_CRM_COLD_CALL, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%'" &
             " then to_jsonb(now()) when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_crm_cold_call')" &
             " || jsonb_build_object('call_id',(select coalesce(max(CALL_ID),0)+1 from ELMEVEX_CRM_COLD_CALL),'company_id'," & gblCompDet.CompanyId & ",'customer_name','" & Name &
             "','contact_person','Meena','city','Chennai','mobile','9000000001','customer_status','Active'))).*")
        ' Rate 250, HSN 8471; the item code is "E" & (ticks Mod 100000), as Mod binds tighter than
        ' &. Prod keeps the returned id.
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,PHSNCode,Sales_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                        Name & " item','E" & Now.Ticks Mod 100000 & "','8471',250,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")

        frmLogin.FMain.MenuItemEnquiry.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormEnquiry).Single()
        ' Captures the variable Form, so after reassignment it searches the reopened screen; First
        ' throws when no control has the name.
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Customer = CType(Find("TextboxName"), TextBox), Number = CType(Find("txtEnqNO"), TextBox)
        ' As Object so the ActiveX grid's members bind late.
        Dim Grid As Object = Find("griddetails")

        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        ' Messages holds each answered box's text followed by ";".
        Assert.That(Messages, [Is].EqualTo("Please Enter the Customer Name;"))
        ' Checked New, stored as CustomerType New.
        CType(Find("Rbnew"), RadioButton).Checked = True
        Customer.Text = Name
        Answering(Sub() CType(Find("btnColdCall"), Button).PerformClick())
        Assert.That(Find("TextBoxContactPerson").Text & "," & Find("TxtMobile").Text & "," & Find("TextBoxCity").Text, [Is].EqualTo("Meena,9000000001,Chennai"), "taken from the cold call")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Product Details;"))
        ' The product picked by its help from the product cell; then its quantity.
        Grid.SetActiveCell(3, 1) : Grid.Row = 1 : Grid.Col = 3 : Grid.Text = Name & " item"
        ' Enter in the product cell holding the item's description brings in the product; Press's
        ' timer answers any help list.
        Press(Grid, Keys.Return)
        Grid.Col = 4 : Assert.That(Grid.Text, [Is].EqualTo("8471"), "HSN of the product")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Quantity in row 1;"))
        Grid.SetText(5, 1, "3")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Stored = Function() Rows("select H.ENQUIRY_ID,H.ENQUIRY_NO,H.CustomerType,H.TOTAL_AMOUNT,D.PRODUCT_ID,D.QUANTITY,D.RATE,D.AMOUNT from ELMEVEX_CRM_ENQUIRY_HEADER H" &
                                     " join ELMEVEX_CRM_ENQUIRY_DETAIL D on D.ENQUIRY_ID=H.ENQUIRY_ID where H.CUSTOMER_NAME='" & Name & "'")
        Dim Row = Stored().Split(","c)
        ' Skip(2) drops the server-given id and number; 3 × 250 = 750 for both line and total.
        Assert.That(String.Join(",", Row.Skip(2)), [Is].EqualTo("New,750.0000," & Prod & ",3.0000,250.0000,750.0000"), "header and its line")
        Assert.That(Val(Row(1)), [Is].GreaterThan(0), "numbered by the server")

        Form.Dispose()
        frmLogin.FMain.MenuItemEnquiry.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormEnquiry).Single()
        ' The disposed form's controls are gone, so fresh ones are found on the new Form.
        Customer = CType(Find("TextboxName"), TextBox) : Number = CType(Find("txtEnqNO"), TextBox) : Grid = Find("griddetails")
        Number.Text = Row(1)
        ' With the number as Pick the help takes exactly this enquiry, not one starting alike,
        ' such as 120 for 12.
        Press(Number, Keys.Return, Row(1))
        Grid.Row = 1 : Grid.Col = 8
        ' Starts with the id only if Messages is empty; Number.Tag holds the enquiry id once
        ' found.
        Assert.That(Messages & Number.Tag & "," & Customer.Text & "," & Grid.Text & "," & Find("txtTotAmount").Text, [Is].EqualTo(Row(0) & "," & Name & ",750.00,750.00"), "found again with its line, without an error")
        ClickToolbar(Form, "Edit")
        Grid.SetText(5, 1, "4")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Same id and number, with one line at 4 × 250 = 1000 replacing the line of 750.
        Assert.That(Stored(), [Is].EqualTo(Row(0) & "," & Row(1) & ",New,1000.0000," & Prod & ",4.0000,250.0000,1000.0000"), "edited: its line replaced")

        ' A quotation made from it locks it.
        Rows("insert into ELMEVEX_CRM_QUOTATION_HEADER (QUOTATION_ID,ENQUIRY_ID) select coalesce(max(QUOTATION_ID),0)+1," & Row(0) & " from ELMEVEX_CRM_QUOTATION_HEADER")
        Number.Text = Row(1)
        ' Found again so the form sees the quotation.
        Press(Number, Keys.Return, Row(1))
        ClickToolbar(Form, "Edit")
        Assert.That(Messages, [Is].EqualTo("Quotation made, can't edit or  delete.;"))
        Rows("delete from ELMEVEX_CRM_QUOTATION_HEADER where ENQUIRY_ID=" & Row(0))
        Number.Text = Row(1)
        Press(Number, Keys.Return, Row(1))
        ClickToolbar(Form, "Delete")
        ' The confirmation is answered before the deletion is reported.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        ' The detail rows must go with the header.
        Assert.That(Rows("select count(*) from ELMEVEX_CRM_ENQUIRY_DETAIL where ENQUIRY_ID=" & Row(0)), [Is].EqualTo("0"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
