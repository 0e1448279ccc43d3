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
        ' Control.OnKeyDown is protected, so it is invoked through reflection to raise the box's
        ' KeyDown just as a real key press would; it runs under Answering, so any boxes it opens
        ' end up in Messages.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Key)}))
    End Sub

    Private Shared Sub QuotationJob()
        LogIn()
        ' The company's logo, 7 x 4 with a red dot, saved through Masters > Company for the print below.
        CompanyMasterTest.LogoSaved(ProductDetailsTest.Picture("qlogo" & Now.Ticks, 7)).Dispose()
        Dim Name = "Quotation customer " & Now.Ticks
        ' A customer as the customer master leaves it: every text column at least "", in Sundry Debtors (group 27).
        Rows("insert into ELMEVEX_CUSTOMER_MST select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_customer_mst') || jsonb_build_object('customer_id'," &
             "(select coalesce(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'customer_name','" & Name & "','type','C','active','Y','common','1','company_id'," & gblCompId &
             ",'group_id',27,'statecode','33','registertype','Regular','emailid','" & Name.Replace(" ", "") & "@example.com'))).*")
        ' HAVING with no GROUP BY makes the SELECT yield one row or none, so an INR base currency
        ' is added only when no active base currency exists, and reruns add no second one.
        Rows("insert into CurrencyMaster (CurrencyId,Currency,BaseCurrency,Active,EXCHANGE_RATE) select coalesce(max(CurrencyId),0)+1,'INR','Y',1,1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1)")
        ' The item code is "Q" plus the ticks mod 100000, up to five digits; the sales rate of 250
        ' is the rate the line below is entered with. RETURNING hands back the new product's id as
        ' text.
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,Sales_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                        Name & " item','Q" & Now.Ticks Mod 100000 & "',250,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")

        frmLogin.FMain.MenuItemQuotation.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormQuotation).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Customer = CType(Find("TextBoxCustomerName"), TextBox), Number = CType(Find("TextboxQuotationNo"), TextBox)
        Dim Grid As Object = Find("GridDetails")

        Update_Visible = True ' the user's setting that saves without asking first
        ' Add followed directly by Save, with no customer chosen, must be refused with the
        ' select-customer message alone.
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo(Global_SelectCustomer_Message & ";"), "no customer: refused")

        Customer.Text = Name
        ' Enter in the customer box runs the customer help; since the name is unique it picks this
        ' customer and puts its id in the code box's Tag.
        PressKey(Customer, Keys.Return)
        Assert.That(Val(Find("TextBoxCustomerCode").Tag), [Is].Not.EqualTo(0), "customer picked by its help")
        ' One line as the product help leaves it: the product in the item and product cells, its unit; then quantity and rate.
        Grid.Row = 1 : Grid.Col = 1 : Grid.Text = "1"
        ' The product id is kept in the tag of both column 3 and column 4, as the product help
        ' leaves it; the text in column 4 is only what is shown.
        Grid.Col = 3 : Grid.CellTag = Prod
        Grid.Col = 4 : Grid.Text = Name & " item" : Grid.CellTag = Prod
        ' Quantity 4 at rate 250 gives 4 × 250 = 1000, the total, net and line amount expected
        ' after the save.
        Grid.Col = 10 : Grid.Text = "4"
        Grid.Col = 11 : Grid.Text = "250.00"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' Stored joins header, detail and customer by the run's unique customer name, so it
        ' returns one row per detail line; it is read again after the edit and after the delete.
        Dim Stored = Function() Rows("select H.Quotation_Id,H.Quotation_No,H.TotalAmount,H.NetAmount,D.Product_Details_Id,D.Quantity,D.Rate,D.Amount from ELMEVEX_Quotation_Header as H" &
                                     " inner join ELMEVEX_Quotation_Detail as D on D.Quotation_Id=H.Quotation_Id inner join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id=H.Customer_Id where C.Customer_Name='" & Name & "'")
        Dim Row = Stored().Split(","c)
        ' The id and number are skipped because they are only known after the save; the rest must
        ' read 1000 total and net, the product, quantity 4, rate 250 and amount 1000, each with
        ' four decimals.
        Assert.That(String.Join(",", Row.Skip(2)), [Is].EqualTo("1000.0000,1000.0000," & Prod & ",4.0000,250.0000,1000.0000"), "header and its line")
        Dim Id = Row(0), No = Row(1)

        ' Typing the saved number and clicking Help loads the quotation again; Number.Tag then
        ' holds its id.
        Number.Text = No
        ClickToolbar(Form, "Help")
        Assert.That(CStr(Number.Tag) & "," & Customer.Text, [Is].EqualTo(Id & "," & Name), "found again by the help")
        Grid.Row = 1 : Grid.Col = 4
        Assert.That(Grid.Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo(Name & " item,1000.00"), "with its line and total")
        ' Report viewers already open are disposed, so the Single below can only find the viewer
        ' this Print opens.
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        ClickToolbar(Form, "Print")
        ' Print first shows the print message, and nothing else.
        Assert.That(Messages, [Is].EqualTo(Global_StrPrintMessage & ";"))
        Dim Viewer = Application.OpenForms.OfType(Of frmCryReport).Single().crv
        ' The printed words are read from the first control on the viewer's first tab page; both
        ' assertions below search that text.
        Dim Words = Viewer.Controls.OfType(Of TabControl).Single().TabPages(0).Controls(0).Text
        Assert.That(Words, Does.Contain("One Thousand"), "printed from USP_Quotation_Print_Img: the net amount in words")
        ' The Logo value must match the logo saved at the start, 7 × 4 as that picture was made.
        Assert.That(CompanyMasterTest.Carried(Words, "Logo"), [Is].EqualTo("7x4,ffff0000"), "its Logo names a file with the company's logo")
        ' The viewer's Mail icon shows the panel with the customer's address; Send puts the mail, the print's PDF attached, in the mail folder.
        CRMMailTest.UseTheClientMailSettings()
        Dim MailViewer = Application.OpenForms.OfType(Of frmCryReport).Single()
        ' OnClick is protected too, so the mail icon's click is raised through reflection, under
        ' Answering.
        Answering(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MailViewer.picMail, {EventArgs.Empty}))
        ' The To box takes the customer's email id stored above: the name without spaces, at
        ' example.com.
        Assert.That(MailViewer.textBoxTo.Text, [Is].EqualTo(Name.Replace(" ", "") & "@example.com"))
        Answering(AddressOf CType(MailViewer.Controls.Find("buttonSend", True).First(), Button).PerformClick)
        ' Send asks for confirmation, then reports success; both box texts arrive in this order.
        Assert.That(Messages, [Is].EqualTo("Do You Want Send Mail....?;Mail Sent Successfully;"))
        ' Exactly one mail must reach this address in the mail folder; its subject and PDF
        ' attachment are checked next.
        Dim Sent = CRMMailTest.Mails(Name.Replace(" ", "") & "@example.com")
        Assert.That(Sent.Length, [Is].EqualTo(1))
        Assert.That(Sent(0), Does.Contain("Subject: RE : Quotation"))
        Assert.That(CRMMailTest.Attached(Sent(0), "Quotation.pdf"), Does.StartWith("%PDF").And.Contain("One Thousand"), "the quotation's amount in words")
        ' The mail viewer is disposed, so it is no longer among the open report viewers.
        MailViewer.Dispose()

        ClickToolbar(Form, "Edit")
        ' Quantity 2 at 250 makes 2 × 250 = 500 for the line, the total and the net.
        Grid.Row = 1 : Grid.Col = 10 : Grid.Text = "2"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' The same id and number with a single joined row show the edit updated the quotation in
        ' place; a second line or a second quotation would add another row to Stored's result.
        Assert.That(Stored(), [Is].EqualTo(Id & "," & No & ",500.0000,500.0000," & Prod & ",2.0000,250.0000,500.0000"), "edited in place, one line")

        Number.Text = No
        ClickToolbar(Form, "Help")
        ' Delete runs on the quotation just loaded by Help: first the confirmation box, then the
        ' deleted message.
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' The two results are joined into one string, so it is empty only when no detail line and
        ' no header row are left.
        Assert.That(Stored() & Rows("select Quotation_Id from ELMEVEX_Quotation_Header where Quotation_Id=" & Id), [Is].Empty)
        ' Cleanup of the product, the customer and the company logo, which is set back to null.
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & ";delete from ELMEVEX_CUSTOMER_MST where Customer_Name='" & Name & "';update ELMEVEX_COMPANY_MST set Company_logo=null where Company_Id=" & gblCompId)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CRMQuotationPickedThenStepped()
        ClientSession.InMessageLoop(AddressOf CRMJob)
    End Sub

    ''' <summary>
    ''' A CRM quotation saved on CRM > Quotation; a sales quotation whose CRM number is picked by its help (Enter) is saved
    ''' with its id, a second one without, and from the empty screen "&lt;" shows the second, "&lt;" again the first with
    ''' its CRM number, "&gt;" the second again.
    ''' </summary>
    Private Shared Sub CRMJob()
        LogIn()
        Dim N = CStr(Now.Ticks)
        ' SavedQuotation returns the CRM quotation as an array: index 0 is its id and index 1 its
        ' CRM number, as the check after the CRM help shows.
        Dim Crm = EnquiryQuotationTest.SavedQuotation("QCRM party " & N)
        ' Disposes the CRM quotation screen SavedQuotation left open.
        frmLogin.FMain.MdiChildren.OfType(Of FormEnquiryQuotation).Single().Dispose()
        Dim CustomerId = UpdateCustomerMasterTest.NewLedger("QCRM Customer " & N, "")
        ' The sales lines reuse the product of the CRM quotation's own detail line.
        Dim Prod = Rows("select Product_Id from ELMEVEX_CRM_QUOTATION_DETAIL where QUOTATION_ID=" & Crm(0))
        Update_Visible = True
        frmLogin.FMain.MenuItemQuotation.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormQuotation).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim CRMNo = Find("txtCRMno"), Number = Find("TextboxQuotationNo"), Grid As Object = Find("GridDetails")
        Dim Ids As New List(Of String)
        ' Two quotations for the same customer: quantity 3 with the CRM number (3 × 250 = 750),
        ' then quantity 1 without it (1 × 250 = 250).
        For Each Qty In {"3", "1"}
            ClickToolbar(Form, "Add")
            Find("TextBoxCustomerName").Text = "QCRM Customer " & N
            SalesBillTest.Press(Find("TextBoxCustomerName"), Keys.Return)
            If Qty = "3" Then
                CRMNo.Text = Crm(1)
                ' Enter on the CRM number box runs its help; Press is given the number to pick
                ' from the list.
                EnquiryQuotationTest.Press(CRMNo, Keys.Return, Crm(1))
                ' Messages is put in front, so any box the help shows makes the comparison fail;
                ' the box must show the number, with the CRM id in its Tag.
                Assert.That(Messages & CRMNo.Text & "," & CRMNo.Tag, [Is].EqualTo(Crm(1) & "," & Crm(0)), "the CRM quotation picked by its help")
            End If
            Grid.Row = 1 : Grid.Col = 1 : Grid.Text = "1"
            Grid.Col = 3 : Grid.CellTag = Prod
            Grid.Col = 4 : Grid.Text = "QCRM party " & N & " item" : Grid.CellTag = Prod
            Grid.Col = 10 : Grid.Text = Qty
            Grid.Col = 11 : Grid.Text = "250.00"
            ClickToolbar(Form, "Save")
            Assert.That(Messages, Does.StartWith("Record Saved;"))
            ' Any report viewer forms open at this point are disposed.
            For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
            ' The customer is new, so the highest quotation id for it after each save is that
            ' save's id: Ids(0) is the first, Ids(1) the second.
            Ids.Add(Rows("select max(Quotation_Id) from ELMEVEX_Quotation_Header where Customer_Id=" & CustomerId))
        Next
        ' Ordered by id: the first stores the CRM quotation's id and 750, the second 0 and 250.
        Assert.That(Rows("select CRMquoId,NetAmount from ELMEVEX_Quotation_Header where Customer_Id=" & CustomerId & " order by Quotation_Id"),
                    [Is].EqualTo(Crm(0) & ",750.0000;0,250.0000"), "the first saved with its CRM quotation's id")

        ' Showing reads the loaded quotation's id (Number.Tag), the CRM number text and the net
        ' amount.
        Dim Showing = Function() Number.Tag & "," & CRMNo.Text & "," & Find("TextBoxNetAmount").Text
        ' "<" on an empty screen goes to the last quotation, which is the second one saved (net
        ' 250, no CRM number).
        Answering(AddressOf CType(Find("BtnBackward"), Button).PerformClick)
        Assert.That(Messages & Showing(), [Is].EqualTo(Ids(1) & ",,250.00"), "< on the empty screen: the last quotation")
        Answering(AddressOf CType(Find("BtnBackward"), Button).PerformClick)
        Assert.That(Messages & Showing(), [Is].EqualTo(Ids(0) & "," & Crm(1) & ",750.00"), "< again: the one before, found again with its CRM number")
        Answering(AddressOf CType(Find("BtnForward"), Button).PerformClick)
        Assert.That(Messages & Showing(), [Is].EqualTo(Ids(1) & ",,250.00"), "> : the next one")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub LinesKeepTheirTaxFoundAndEditedAgain()
        ClientSession.InMessageLoop(AddressOf TaxJob)
    End Sub

    ''' <summary>
    ''' Two lines within the state from the product help, 2 x 250 at 12% and 1 x 300 at 18%: 800 + CGST 57 + SGST 57 = 914
    ''' (the Control Center's VatLedAuto is "Y" for the demo company). The lines are saved with their CGST and SGST
    ''' ledgers and %, found again with the same totals, and Edit + Save keeps the net.
    ''' </summary>
    Private Shared Sub TaxJob()
        ' Every name below ends in N, the run's ticks, so each customer, ledger, tax and product
        ' is unique and lookups by name hit only this run's rows.
        LogIn()
        Dim N = CStr(Now.Ticks)
        Dim CustomerId = UpdateCustomerMasterTest.NewLedger("QT Customer " & N, "")
        ' State code 33 and Regular registration are set on the customer; the totals expected
        ' below hold only CGST and SGST, no IGST.
        Rows("update ELMEVEX_CUSTOMER_MST set StateCode='33',RegisterType='Regular' where Customer_Id=" & CustomerId & " returning Customer_Id")
        ' Six tax ledgers, each with its TaxCat and TaxPer; the save is expected to link each line
        ' to the CGST and SGST ledgers whose TaxPer equals the product's CGST and SGST %.
        For Each Tax In {"CGST 6", "SGST 6", "IGST 12", "CGST 9", "SGST 9", "IGST 18"}
            Rows("update ELMEVEX_CUSTOMER_MST set TaxCat='" & Tax.Split(" "c)(0) & "',TaxPer=" & Tax.Split(" "c)(1) & " where Customer_Id=" &
                 UpdateCustomerMasterTest.NewLedger(Tax & "% " & N, "") & " returning Customer_Id")
        Next
        Rows("insert into CurrencyMaster (CurrencyId,Currency,BaseCurrency,Active,EXCHANGE_RATE) select coalesce(max(CurrencyId),0)+1,'INR','Y',1,1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1)")
        ' Each item is "rate,price": a tax row named "GST rate N", then a product with that
        ' Tax_Id, code "QTrate-N", price 250 or 300, and CGST and SGST each at half the rate (12
        ' gives 6 and 6, 18 gives 9 and 9).
        For Each Item In {"12,250", "18,300"}
            Dim Rate = Item.Split(","c)
            Rows("insert into ELMEVEX_TAX_MST (Tax_Id,Tax_Description,Tax_Percentage) select coalesce(max(Tax_Id),0)+1,'GST " & Rate(0) & " " & N & "'," & Rate(0) & " from ELMEVEX_TAX_MST returning Tax_Id")
            Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,Sales_Rate,Active)" &
                 " select (select coalesce(max(Product_Details_Id),0)+1 from ELMEVEX_Product_Details_MST),'QT" & Rate(0) & "-" & N & "','QT item " & Rate(0) & " " & N & "',1,1,1,Tax_Id," &
                 Val(Rate(0)) / 2 & "," & Val(Rate(0)) / 2 & "," & Rate(1) & ",'Y' from ELMEVEX_TAX_MST where Tax_Description='GST " & Rate(0) & " " & N & "' returning Product_Details_Id")
        Next

        Update_Visible = True
        frmLogin.FMain.MenuItemQuotation.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormQuotation).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        Dim Totals = Function() Find("TextBoxTotalAmount").Text & "," & Find("txtCGSTAmt").Text & "," & Find("txtSGSTAmt").Text & "," & Find("TextBoxNetAmount").Text
        ClickToolbar(Form, "Add")
        Find("TextBoxCustomerName").Text = "QT Customer " & N
        SalesBillTest.Press(Find("TextBoxCustomerName"), Keys.Return)
        ' Each line is "row,rate,quantity": row 1 takes the 12% product × 2, row 2 the 18% product
        ' × 1.
        For Each Line In {"1,12,2", "2,18,1"}
            Dim L = Line.Split(","c)
            Grid.Row = CInt(L(0)) : Grid.Col = 3 : Grid.Text = "QT" & L(1) & "-" & N
            ' Makes column 3 of that row the active cell, so the Enter that follows runs the
            ' product help on the code just typed, which fills in the line.
            Grid.SetActiveCell(3, CInt(L(0)))
            SalesBillTest.Press(Grid, Keys.Return)
            ' The quantity goes into column 10 only after the help, because the help fills the
            ' line.
            SalesBillTest.TypeInto(Grid, 10, CInt(L(0)), L(2))
        Next
        Assert.That(Totals(), [Is].EqualTo("800.00,57.00,57.00,914.00"), "500 + CGST 30 + SGST 30, 300 + CGST 27 + SGST 27")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' The customer is new and has one quotation, so this returns a single number.
        Dim No = Rows("select Quotation_No from ELMEVEX_Quotation_Header where Customer_Id=" & CustomerId)
        ' For each detail line: the net, the amount, the CGST ledger through D.TaxId with its
        ' category and %, D.Vat_Percentage, and the same for SGST through D.SGSTId; the left joins
        ' leave the fields empty when a ledger is not linked. Ordered by amount, so the 300 line
        ' comes first.
        Dim Stored = Function() Rows("select H.NetAmount,D.Amount,C.TaxCat,C.TaxPer,D.Vat_Percentage,S.TaxCat,S.TaxPer,D.SGSTPer from ELMEVEX_Quotation_Header H join ELMEVEX_Quotation_Detail D on D.Quotation_Id=H.Quotation_Id" &
                                     " left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=D.TaxId left join ELMEVEX_CUSTOMER_MST S on S.Customer_Id=D.SGSTId where H.Customer_Id=" & CustomerId & " order by D.Amount")
        Assert.That(Stored(), [Is].EqualTo("914.0000,300.0000,CGST,9.0000,9.0000,SGST,9.0000,9.0000;914.0000,500.0000,CGST,6.0000,6.0000,SGST,6.0000,6.0000"), "each line with its tax ledgers and %")

        ' Find's lambda captures the Form variable itself, so after Form is reassigned to the
        ' reopened screen it searches that one; Grid is fetched again because the old grid went
        ' away with the disposed form.
        Form.Dispose()
        frmLogin.FMain.MenuItemQuotation.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormQuotation).Single()
        Grid = Find("GridDetails")
        Find("TextboxQuotationNo").Text = No
        ClickToolbar(Form, "Help")
        Assert.That(Find("TextBoxCustomerName").Text & "," & Totals(), [Is].EqualTo("QT Customer " & N & ",800.00,57.00,57.00,914.00"), "found again with its tax")
        ' SalesBillTest.Cell takes column, then row: column 19 of row 1 is the 12% line's CGST %
        ' (6.00), column 21 of row 2 the 18% line's SGST % (9.00).
        Assert.That(SalesBillTest.Cell(Grid, 19, 1) & "," & SalesBillTest.Cell(Grid, 21, 2), [Is].EqualTo("6.00,9.00"), "the lines' CGST and SGST %")

        ' Excel: the sheet holds both lines (description, GST %, amount), then the totals with the tax.
        Dim Before = Now
        ClickToolbar(Form, "Excel")
        Assert.That(Messages, [Is].EqualTo(Global_eXPORT_Message & ";Export Completed ;"))
        Using Wb = WrittenBook(Before)
            ' The sheet is named "Quotation-" followed by the quotation number.
            Dim Sheet = Wb.Worksheet("Quotation-" & Find("TextboxQuotationNo").Text)
            ' Range(8, 9) covers sheet rows 8 to 16: the two lines, then seven total rows, with
            ' columns 2, 8 and 9 read from each.
            Assert.That(String.Join(";", Enumerable.Range(8, 9).Select(Function(R) Sheet.Cell(R, 2).GetString() & "," & Sheet.Cell(R, 8).GetString() & "," & Sheet.Cell(R, 9).GetString())),
                        [Is].EqualTo("QT item 12 " & N & ",12,500;QT item 18 " & N & ",18,300;,Gross Amount,800;,Discount Amount,0;,CGST Amount,57;,SGST Amount,57;" &
                                     ",Cess Amount,0;,Round Off(+),0;,Net Amount(INR),914"))
        End Using
        ' The print's taxable amount: the lines that carry tax, 500 + 300.
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        ClickToolbar(Form, "Print")
        Dim Printed = Application.OpenForms.OfType(Of frmCryReport).Single()
        ' The taxable amount printed is 500 + 300 = 800, both lines carrying tax.
        Assert.That(Printed.crv.Controls.OfType(Of TabControl).Single().TabPages(0).Controls(0).Text, Does.Contain("TaxAmt = 800.00"))
        Printed.Dispose()

        ClickToolbar(Form, "Edit")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' After Edit and Save with nothing changed, the first row (the 300 line) must keep its net
        ' of 914 and its CGST 9% ledger.
        Assert.That(Stored(), Does.StartWith("914.0000,300.0000,CGST,9.0000"), "Edit + Save keeps the net and the tax")

        ' The first line's product help (Enter on it) with its own product and another ticked: the other goes on a new
        ' line below it, and the second line moves down, kept.
        Find("TextboxQuotationNo").Text = No
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Edit")
        Dim Second = SalesBillTest.Cell(Grid, 4, 2) & "," & SalesBillTest.Cell(Grid, 10, 2)
        Grid.Row = 1 : Grid.Col = 4 : Grid.Text = "QT item 1"
        Grid.SetActiveCell(4, 1)
        ' Picking's first action ticks every list item whose third sub-item ends in " N", which is
        ' both of this run's products; its second action presses Enter on the partial name in row
        ' 1, column 4, to open that list.
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(It) It.Checked = It.SubItems(2).Text.EndsWith(" " & N)),
                              Sub() SalesBillTest.Press(Grid, Keys.Return))
        Assert.That(SalesBillTest.Cell(Grid, 4, 2) & ";" & SalesBillTest.Cell(Grid, 4, 3) & "," & SalesBillTest.Cell(Grid, 10, 3),
                    [Is].EqualTo("QT item 18 " & N & ";" & Second), "the pick on a new line, the line below kept")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
