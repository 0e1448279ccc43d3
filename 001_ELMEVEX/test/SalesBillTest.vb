' The sales invoice job: Sales > Sales Invoice opens FormSalesBill, which saves a bill through SalesBillSave into
' ELMEVEX_Sales_Bill_Header / _Detail and finds it again through clsGblSearch.ELMEVEX_SalesBillHelp.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesBillTest

    ''' <summary>A key pressed on a control, as the user presses it (its KeyDown handlers run, their message boxes answered).</summary>
    Friend Shared Sub Press(ByVal Target As Control, ByVal Key As Keys)
        ' OnKeyDown is protected on Control, so it is reached by reflection; this runs the
        ' control's KeyDown handlers as a real key would, inside Answering so the message boxes
        ' they raise get answered.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {New KeyEventArgs(Key)}))
    End Sub

    ''' <summary>Text typed into a grid cell: the cell is made active, each character is keyed in, Enter ends it.</summary>
    Friend Shared Sub TypeInto(ByVal Grid As Object, ByVal Col As Integer, ByVal Row As Integer, ByVal Text As String)
        ' Grid is typed Object, so these calls bind late to the spread control; the active cell is
        ' set first because the key presses go to it.
        Grid.SetActiveCell(Col, Row)
        For Each ch As Char In Text
            ' Each character goes through the protected OnKeyPress on its own, so per-key handlers
            ' see the text as it is typed, e.g. "50" as 5 and then 0.
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New KeyPressEventArgs(ch)})
        Next
        ' Enter commits the entry; callers check the recalculated totals only after TypeInto
        ' returns.
        Press(Grid, Keys.Enter)
    End Sub

    ''' <summary>Runs Act while a timer answers the multi-select help it opens: Pick ticks rows of its list, Enter takes them.</summary>
    Friend Shared Sub Picking(ByVal Pick As Action(Of ListView), ByVal Act As Action)
        ' A Windows Forms timer ticks on the UI thread, so it can fire only while Act is pumping
        ' messages, as it does while a modal help is open.
        Dim Picker As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Picker.Tick, Sub()
                                    For Each Help In Application.OpenForms.OfType(Of frmHelpmulti).ToArray()
                                        ' Stopped before picking, so a later tick cannot act on
                                        ' the same help a second time.
                                        Picker.Stop()
                                        Dim List = CType(Help.Controls.Find("lstView", True).First(), ListView)
                                        Pick(List)
                                        ' Enter on the list takes the ticked rows, the way the
                                        ' user confirms the help.
                                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(List, {New KeyEventArgs(Keys.Enter)})
                                    Next
                                End Sub
        Picker.Start()
        Act()
        ' Stopped again for the case where no help opened during Act, so the timer does not
        ' outlive the call.
        Picker.Stop()
    End Sub

    ''' <summary>
    ''' Moves the spread's current Col and Row to the cell and reads its Text, so the current
    ''' position is left changed for the caller.
    ''' </summary>
    Friend Shared Function Cell(ByVal Grid As Object, ByVal Col As Integer, ByVal Row As Integer) As String
        Grid.Col = Col : Grid.Row = Row
        Return Grid.Text
    End Function

    ''' <summary>The masters a bill needs, under names of this run: a customer in the company's state, CGST and SGST 9%
    ''' ledgers, a sales ledger, a warehouse, a product at 100 with 18% tax and 50 in stock there; the base currency if none.</summary>
    Friend Shared Sub Masters(ByVal N As String)
        ' Builds a subquery for the next key: on a table whose largest key is 41 it gives 42, and
        ' on an empty table it gives 1.
        Dim NextId = Function(Table As String, Key As String) "(select isnull(max(" & Key & "),0)+1 from " & Table & ")"
        ' Customers, tax ledgers and the sales ledger all go into ELMEVEX_CUSTOMER_MST; Cols and
        ' Vals each start with a comma so they extend the fixed column list.
        Dim Ledger = Sub(Name As String, Cols As String, Vals As String) Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common" & Cols & ") values (" &
                                                                             NextId("ELMEVEX_CUSTOMER_MST", "Customer_Id") & ",'" & Name & "',1,'Y','0'" & Vals & ") returning Customer_Id")
        ' The customer is in group 27, with state id 5 and state code '33', registered as Regular
        ' and with a credit limit of 0.
        Ledger("SB Customer " & N, ",Customer_Code,Group_Id,StateCode,StateId,RegisterType,Address1,Address2,CreditLimit", ",'SBC" & N & "',27,'33',5,'Regular','1 Main Road','Chennai',0")
        ' Tax ledgers are told apart by TaxCat and TaxPer; these two are the 9% halves of the
        ' item's 18%.
        Ledger("CGST 9% " & N, ",Group_Id,TaxCat,TaxPer", ",23,'CGST',9")
        Ledger("SGST 9% " & N, ",Group_Id,TaxCat,TaxPer", ",23,'SGST',9")
        Ledger("SB Sales " & N, ",Group_Id", ",23")
        Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active) values (" & NextId("ELMEVEX_COMPANY_WAREHOUSE", "Warehouse_Id") & ",'SB Store " & N & "',1,'Y') returning Warehouse_Id")
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & NextId("ELMEVEX_UOM_MST", "UOM_Id") & ",'Nos" & N & "') returning UOM_Id")
        Rows("insert into ELMEVEX_TAX_MST (Tax_Id,Tax_Description,Tax_Percentage) values (" & NextId("ELMEVEX_TAX_MST", "Tax_Id") & ",'GST 18 " & N & "',18) returning Tax_Id")
        ' The product takes this run's unit and tax from a cross join filtered by names that carry
        ' N: sales rate 100, purchase 80, MRP 120, CGST and SGST 9% each, no serials.
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,Sales_Rate,Purchase_Rate,MRP_Rate,Qty_On_Hand,Active,ServiceType,CheckBoxSerialNo)" &
             " select " & NextId("ELMEVEX_Product_Details_Mst", "Product_Details_Id") & ",'SBI" & N & "','SB Item " & N & "',U.UOM_Id,U.UOM_Id,1,T.Tax_Id,9,9,100,80,120,0,'Y','N','N'" &
             " from ELMEVEX_UOM_MST U,ELMEVEX_TAX_MST T where U.UOM_Description='Nos" & N & "' and T.Tax_Description='GST 18 " & N & "' returning Product_Details_Id")
        ' 50 in stock in the store (an opening of the company's head office).
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Product_Details_Id,Quantity)" &
             " select (select isnull(max(OpeningBal_Id),0)+1 from ELMEVEX_Branch_Wise_Opening_Balance),1,1,W.Warehouse_Id,P.Product_Details_Id,50" &
             " from ELMEVEX_COMPANY_WAREHOUSE W,ELMEVEX_Product_Details_Mst P where W.Warehouse_Name='SB Store " & N & "' and P.ItemCode='SBI" & N & "' returning OpeningBal_Id")
        ' Blank text, zero numbers and 1900-01-01 in the columns left empty, as the master screens save them.
        For Each Table As String In {"ELMEVEX_CUSTOMER_MST", "ELMEVEX_COMPANY_WAREHOUSE"}
            ' For every citext, int, numeric or timestamp column, builds one update from
            ' information_schema that replaces nulls with blank text, zero or the fixed date; the
            ' where clause limits it to the rows whose name contains N.
            Rows("do $$ begin execute (select 'update " & Table & " set ' || string_agg(column_name || '=coalesce(' || column_name || ',' ||" &
                 " case when udt_name='citext' then '''''' when udt_name like 'timestamp%' then '''19000101''' else '0' end || ')', ',') ||" &
                 " ' where " & If(Table = "ELMEVEX_CUSTOMER_MST", "Customer_Name", "Warehouse_Name") & " like ''%" & N & "''' from information_schema.columns" &
                 " where table_name=lower('" & Table & "') and udt_name in ('citext','int4','int8','numeric','timestamp')); end $$")
        Next
        ' As with the other rows, the having clause makes this insert add nothing when an active
        ' base currency already exists.
        Rows("insert into CurrencyMaster (CurrencyId,CurrencyCode,Currency,Active,BaseCurrency,EXCHANGE_RATE) select isnull(max(CurrencyId),0)+1,'INR','Rupee',1,'Y',1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
    End Sub

    <Test>
    Public Sub BillWithOneItemSavedAndFoundAgain()
        ClientSession.InMessageLoop(AddressOf BillJob)
    End Sub

    Private Shared Sub BillJob()
        Dim N = CStr(Now.Ticks)
        ' Masters comes first, because the screen's lookups below search for these names.
        Masters(N)
        ' The mail id is set before the bill, so the viewer's mail panel can offer it later.
        Rows("update ELMEVEX_CUSTOMER_MST set EmailId='sb" & N & "@example.com' where Customer_Name='SB Customer " & N & "' returning Customer_Id")
        LogIn()
        Update_Visible = True ' the user's setting that saves without asking first

        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        ' Messages holds the texts of the answered message boxes, each followed by ';'; empty
        ' means the menu opened the screen without any box.
        Assert.That(Messages, [Is].Empty, "the screen opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        ' Find searches nested controls too (searchAllChildren True) and takes the first match by
        ' name.
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")

        ClickToolbar(Form, "Add")
        ' Save straight after Add, with nothing entered, reaches the customer check before any
        ' data is typed.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Ledger ;"), "a bill without a customer is refused")

        Find("TextBoxCustomerName").Text = "SB Customer " & N
        ' Enter runs the box's KeyDown lookup for the typed name; the warehouse and the sales
        ' ledger are entered the same way.
        Press(Find("TextBoxCustomerName"), Keys.Enter)
        Find("TxtWarehouse").Text = "SB Store " & N
        Press(Find("TxtWarehouse"), Keys.Enter)
        Find("txtSalesLedger").Text = "SB Sales " & N
        Press(Find("txtSalesLedger"), Keys.Enter)
        ' Column 6 takes the item code; Enter on the active cell runs the product help, which
        ' fills the description into column 7.
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "SBI" & N
        Grid.SetActiveCell(6, 1)
        Press(Grid, Keys.Enter)
        Assert.That(Cell(Grid, 7, 1), [Is].EqualTo("SB Item " & N), "the product help filled the line")
        ' Column 21 is the quantity: 2 x 100 = 200, plus 18 CGST at 9% and 18 SGST at 9%, gives
        ' 236.
        TypeInto(Grid, 21, 1, "2")
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("236.00"), "2 x 100, CGST 9% and SGST 9%")
        Find("txtboxvehicleno").Text = "TN09AB1234"
        ' The number shown before saving is compared with the stored Sales_Bill_No below, so the
        ' screen's number must be the one kept.
        Dim BillNo = Find("TextboxBillNo").Text

        ClickToolbar(Form, "Save")
        ' Two boxes appear in order, the saved notice and then the print question; the viewer
        ' checked next is the one the print opened.
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"), "saved, and printed on Yes")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The report has a single data source, whose table must hold only the bill's one line,
        ' with an amount of 200.
        Dim Printed = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        Assert.That(Printed.Rows.Count & "," & Printed.Rows(0)("Product_Details_Description") & "," & Val(Printed.Rows(0)("Amount")), [Is].EqualTo("1,SB Item " & N & ",200"), "the printed line")
        ' The viewer's Mail icon shows the panel with the customer's address; Send puts the mail, the print's PDF attached, in the mail folder.
        CRMMailTest.UseTheClientMailSettings()
        ' picMail's click is raised through the protected OnClick, inside Answering, to open the
        ' mail panel.
        Answering(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Viewer.picMail, {EventArgs.Empty}))
        Assert.That(Viewer.Controls.Find("textBoxTo", True).First().Text, [Is].EqualTo("sb" & N & "@example.com"), "the customer's mail id")
        Viewer.Controls.Find("textBoxSubject", True).First().Text = "Invoice " & BillNo
        Answering(AddressOf CType(Viewer.Controls.Find("buttonSend", True).First(), Button).PerformClick)
        Assert.That(Messages, [Is].EqualTo("Do You Want Send Mail....?;Mail Sent Sucessfully;"))
        Dim Sent = CRMMailTest.Mails("sb" & N & "@example.com")
        Assert.That(Sent.Length, [Is].EqualTo(1))
        ' The attached PDF carries the item and 236 as TotalAmt, the same net as the screen.
        Assert.That(CRMMailTest.Attached(Sent(0), "File.pdf"), Does.StartWith("%PDF").And.Contain("SB Item " & N).And.Contain("TotalAmt = 236"), "the bill's line and total")
        Viewer.Dispose()
        ' Rows joins columns with ',' and rows with ';', so one string covers header and line:
        ' VAT_Amount and SGSTAmt are 18 each, 36 tax on 200.
        Assert.That(Rows("select H.Sales_Bill_No,H.Total_Amount,H.VAT_Amount,H.SGSTAmt,H.Net_Amount,D.Act_Qty,D.Act_Rate from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_Detail D,ELMEVEX_CUSTOMER_MST C" &
                         " where D.Sales_Bill_Id=H.Sales_Bill_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo(BillNo & ",200.0000,18.0000,18.0000,236.0000,2.0000,100.0000"), "one bill with one line, numbered as shown")

        Form.Dispose()
        frmLogin.FMain.MenuItemSalesBill.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        ' Find closes over the variable Form, so after Form is reassigned it searches the new
        ' instance; Grid is looked up again for the same reason.
        Grid = Find("GridDetails")
        Find("TextboxBillNo").Text = BillNo
        ' Help with a bill number already typed loads that bill into the screen.
        ClickToolbar(Form, "Help")
        Assert.That(Find("TextBoxCustomerName").Text, [Is].EqualTo("SB Customer " & N), "found again")
        ' Column 43 holds the line amount, 2 x 100 = 200.
        Assert.That(Cell(Grid, 7, 1) & "," & Val(Cell(Grid, 21, 1)) & "," & Val(Cell(Grid, 43, 1)), [Is].EqualTo("SB Item " & N & ",2,200"))
        Assert.That(Find("TextBoxNetAmount").Text & "," & Find("txtboxvehicleno").Text, [Is].EqualTo("236.00,TN09AB1234"), "the transport details come back too")
        ' Stock starts at the 50 of the opening balance, and the bill's 2 leave 48.
        Assert.That(Rows("select sum(S.Stock) from ELMEVEX_Stock_Warehouse S,ELMEVEX_Product_Details_Mst P where S.Product_Details_Id=P.Product_Details_Id and P.ItemCode='SBI" & N & "'"),
                    [Is].EqualTo("48.0000"), "the bill took 2 out of stock")

        ClickToolbar(Form, "Edit")
        ' 3 x 100 = 300, plus 27 CGST and 27 SGST, gives 354.
        TypeInto(Grid, 21, 1, "3")
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("354.00"), "3 x 100 with GST")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        ' Kept as a string so it can run again after the delete, when it must find nothing.
        Dim Bill = "select H.Sales_Bill_No,H.Net_Amount,D.Act_Qty from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_Detail D,ELMEVEX_CUSTOMER_MST C" &
                   " where D.Sales_Bill_Id=H.Sales_Bill_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"
        Assert.That(Rows(Bill), [Is].EqualTo(BillNo & ",354.0000,3.0000"), "the edit replaced the line")
        ' The vehicle details are stored in EwbDtls, tied to the bill by Sales_Bill_Id, and the
        ' edit must carry them over.
        Assert.That(Rows("select E.VehNo from EwbDtls E,ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where E.Sales_Bill_Id=H.Sales_Bill_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo("TN09AB1234"), "the edit kept the transport details")

        Find("TextboxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
        ' Delete follows Help so that it acts on the loaded bill; its confirmation is answered.
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows(Bill), [Is].Empty)
        ' Back to the full 50 once the bill's 2 are returned.
        Assert.That(Rows("select sum(S.Stock) from ELMEVEX_Stock_Warehouse S,ELMEVEX_Product_Details_Mst P where S.Product_Details_Id=P.Product_Details_Id and P.ItemCode='SBI" & N & "'"),
                    [Is].EqualTo("50.0000"), "the deleted bill's stock is back")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>The screen opened from its menu with a new bill entered as BillJob enters it: the masters of N, Qty of the item.</summary>
    Friend Shared Function NewBill(ByVal N As String, ByVal Qty As String) As FormSalesBill
        ' Repeats BillJob's entry steps without its checks, and returns the form unsaved for the
        ' caller to finish.
        LogIn()
        Update_Visible = True
        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        ' Each entry is "box=prefix": the part before '=' names the box, and the part after it,
        ' with N added, is typed in.
        For Each Box In {"TextBoxCustomerName=SB Customer ", "TxtWarehouse=SB Store ", "txtSalesLedger=SB Sales "}
            Find(Box.Split("="c)(0)).Text = Box.Split("="c)(1) & N
            Press(Find(Box.Split("="c)(0)), Keys.Enter)
        Next
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "SBI" & N
        Grid.SetActiveCell(6, 1)
        Press(Grid, Keys.Enter)
        TypeInto(Grid, 21, 1, Qty)
        Return Form
    End Function

    ''' <summary>A bill saved through the screen (logged in, opened from its menu) as BillJob saves it: 2 of the item at 100 with
    ''' Rate% GST within the company's state (CGST and SGST ledgers of half the rate), to the customer with this GSTIN, sent by
    ''' road over Km (85 unless given) as typed on its Eway Bill Details tab; returns "id,number".</summary>
    Public Shared Function SavedBill(ByVal N As String, ByVal Rate As Integer, ByVal Gstin As String, Optional ByVal Km As String = "85") As String
        Masters(N)
        ' Masters creates only 9% ledgers, so any other rate gets CGST and SGST ledgers of half of
        ' it: Rate 12 gives 6% each, and Rate 5 gives 2.5% each.
        For Each Cat In If(Rate = 18, {}, {"CGST", "SGST"})
            Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,TaxCat,TaxPer) select isnull(max(Customer_Id),0)+1,'" & Cat & " " & Rate / 2 & "% " & N & "',1,'Y','0',23,'" &
                 Cat & "'," & Rate / 2 & " from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Next
        ' The tax row keeps its "GST 18" name while its percentage becomes Rate, so lookups by
        ' that name still find it.
        Rows("update ELMEVEX_TAX_MST set Tax_Percentage=" & Rate & " where Tax_Description='GST 18 " & N & "' returning Tax_Id")
        Rows("update ELMEVEX_Product_Details_Mst set CGSTPer=" & Rate / 2 & ",SGSTPer=" & Rate / 2 & ",PHSNCode='8471' where ItemCode='SBI" & N & "' returning Product_Details_Id")
        Rows("update ELMEVEX_CUSTOMER_MST set GSTNo='" & Gstin & "',City='Chennai',Zip_Code='600001' where Customer_Name='SB Customer " & N & "' returning Customer_Id")
        Dim Form = NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ' The Eway Bill Details fields are filled before Save so that they are saved with the
        ' bill.
        CType(Find("txtboxtransmode"), ComboBox).Text = "Road"
        Find("txtboxdistance").Text = Km
        Find("txtboxvehicleno").Text = "TN09AB1234"
        CType(Find("txtboxvehicletype"), ComboBox).Text = "Regular"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Form.Dispose()
        ' Returns the single row as "id,prefixed number"; a null Prefix adds nothing because of
        ' the coalesce.
        Return Rows("select H.Sales_Bill_Id,coalesce(H.Prefix,'')||H.Sales_Bill_No from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'")
    End Function

    <Test>
    Public Sub FractionalTaxRateKeptOnTheLine()
        ClientSession.InMessageLoop(AddressOf FractionJob)
    End Sub

    ''' <summary>A product taxed at 2.5% (CGST and SGST 1.25% each) picked on a bill through the product help: the line's GST
    ''' rate is 2.5, not a whole number.</summary>
    Private Shared Sub FractionJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        ' A total of 2.5, split as 1.25 and 1.25, shows whether the rate survives without being
        ' made an integer.
        Rows("update ELMEVEX_TAX_MST set Tax_Percentage=2.5 where Tax_Description='GST 18 " & N & "' returning Tax_Id")
        Rows("update ELMEVEX_Product_Details_Mst set CGSTPer=1.25,SGSTPer=1.25 where ItemCode='SBI" & N & "' returning Product_Details_Id")
        Dim Form = NewBill(N, "2")
        ' Column 35 shows the line's GST rate with two decimals.
        Assert.That(Cell(Form.Controls.Find("GridDetails", True).First(), 35, 1), [Is].EqualTo("2.50"), "the line's GST rate")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub PlaceOfSupplyIsTheCustomersState()
        ClientSession.InMessageLoop(AddressOf PlaceJob)
    End Sub

    ''' <summary>A customer in Karnataka saved through Customer Master and picked on a bill: its state is the bill's place of
    ''' supply, on the screen, saved (StateId and code) and shown again when the bill is found.</summary>
    Private Shared Sub PlaceJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        Dim Form = NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ' The bill form stays open while the master is used, so the new customer is picked on a
        ' bill that already has one.
        frmLogin.FMain.MnuCusMaster.PerformClick()
        Dim Master = frmLogin.FMain.MdiChildren.OfType(Of FormCustomerMaster).Single()
        ClickToolbar(Master, "Add")
        Master.Controls.Find("TextboxName", True).First().Text = "SB Karnataka " & N
        Dim State = CType(Master.Controls.Find("CmbState", True).First(), ComboBox)
        ' FindStringExact gives the index of the exact name; Karnataka's state code is expected to
        ' be 29.
        State.SelectedIndex = State.FindStringExact("Karnataka")
        ClickToolbar(Master, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Master.Dispose()
        ' The bill already holds the first customer, so its state must change to follow the new
        ' one.
        ReceiptTest.EnterLedger(Find("TextBoxCustomerName"), "SB Karnataka " & N)
        Assert.That(Find("CmbState").Text & "," & Find("txtStateCode").Text, [Is].EqualTo("Karnataka,29"), "the customer's state is the place of supply")
        Dim BillNo = Find("TextboxBillNo").Text
        ClickToolbar(Form, "Save")
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        ' StateMst gives the name for the saved StateId, and StateCode is stored beside it.
        Assert.That(Rows("select S.StateName,H.StateCode from ELMEVEX_Sales_Bill_Header H join StateMst S on S.StateId=H.StateId where H.Sales_Bill_No='" & BillNo & "'"),
                    [Is].EqualTo("Karnataka,29"), "saved")
        Form.Dispose()
        frmLogin.FMain.MenuItemSalesBill.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Find("TextboxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
        Assert.That(Find("TextBoxCustomerName").Text & "," & Find("CmbState").Text, [Is].EqualTo("SB Karnataka " & N & ",Karnataka"), "found again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub RoundOffRoundsAndIsStored()
        ClientSession.InMessageLoop(AddressOf RoundOffJob)
    End Sub

    ''' <summary>One item at 100.30 with 18% GST nets 118.36; ticking round-off makes it 118.00 with 0.36 taken off, saved and shown again.</summary>
    Private Shared Sub RoundOffJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        Rows("update ELMEVEX_Product_Details_Mst set Sales_Rate=100.30 where ItemCode='SBI" & N & "' returning Product_Details_Id")
        Dim Form = NewBill(N, "1")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ' Unticked first to see the unrounded net: 100.30 x 9% = 9.027, shown as 9.03 for each of
        ' CGST and SGST.
        CType(Find("CheckBoxRoundoff"), CheckBox).Checked = False
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("118.36"), "100.30 + 9.03 + 9.03")
        CType(Find("CheckBoxRoundoff"), CheckBox).Checked = True
        ' cmbRoundOff holds the sign and txtRoundOff the amount, so together they read -0.36.
        Assert.That(Find("TextBoxNetAmount").Text & "," & Find("cmbRoundOff").Text & Find("txtRoundOff").Text, [Is].EqualTo("118.00,-0.36"), "rounded down")
        Dim BillNo = Find("TextboxBillNo").Text
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        ' The header keeps the sign ('-') and the amount (0.36) apart, with Round_off_status Y for
        ' the ticked box.
        Assert.That(Rows("select H.Net_Amount,H.RoundOff,H.RoundOffAmt,H.Round_off_status from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo("118.0000,-,0.3600,Y"))
        Find("TextboxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
        ' Val reads txtRoundOff as a number, so 0.36 compares whatever its formatting after the
        ' load.
        Assert.That(Find("TextBoxNetAmount").Text & "," & Find("cmbRoundOff").Text & Val(Find("txtRoundOff").Text), [Is].EqualTo("118.00,-0.36"), "found again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub FreightChargeAddedStoredAndFoundAgain()
        ClientSession.InMessageLoop(AddressOf FreightJob)
    End Sub

    ''' <summary>A freight ledger picked in the other-charges grid with 50 on a bill of 236: the net is 286, the charge stored and shown again.</summary>
    Private Shared Sub FreightJob()
        Dim N = CStr(Now.Ticks)
        ' The freight ledger is an ordinary ELMEVEX_CUSTOMER_MST row in group 23, named with N so
        ' that the charges grid can look it up.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id) select isnull(max(Customer_Id),0)+1,'Freight " & N & "',1,'Y','0',23 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Masters(N)
        Dim Form = NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ' The other-charges grid is on its own tab, which is selected first.
        CType(Find("TabBill"), TabControl).SelectedTab = Find("tbOtherCharges")
        Dim Charges As Object = Find("GrdOtherCharges")
        ' Column 2 takes the ledger name and Enter resolves it; column 3 takes the amount.
        Charges.Col = 2 : Charges.Row = 1 : Charges.Text = "Freight " & N
        Charges.SetActiveCell(2, 1)
        Press(Charges, Keys.Enter)
        TypeInto(Charges, 3, 1, "50")
        ' Column 1 numbers the charge line; 236 + 50 = 286.
        Assert.That(Cell(Charges, 1, 1) & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo("1,286.00"), "236 and the freight")
        Dim BillNo = Find("TextboxBillNo").Text
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        ' The customer table is joined twice: C for the bill's customer and L for the charge's
        ' ledger.
        Assert.That(Rows("select L.Customer_Name,O.Amount,H.Net_Amount from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_OtherCharges O,ELMEVEX_CUSTOMER_MST C,ELMEVEX_CUSTOMER_MST L" &
                         " where O.Sales_Bill_Id=H.Sales_Bill_Id and L.Customer_Id=O.LedgerId and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo("Freight " & N & ",50.0000,286.0000"))
        Find("TextboxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
        Assert.That(Cell(Charges, 2, 1) & "," & Cell(Charges, 3, 1) & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo("Freight " & N & ",50.00,286.00"), "found again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub SerialsOfTheStockSoldWithTheBillAndBackOnDelete()
        ClientSession.InMessageLoop(AddressOf SerialJob)
    End Sub

    ''' <summary>
    ''' Two serials of the item in stock: a double click on the line's serial cell opens the serial panel, F2 lists
    ''' them, both are picked and kept for the line; the saved bill holds them and they leave the stock; deleting
    ''' the bill puts them back.
    ''' </summary>
    Private Shared Sub SerialJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        ' The item is marked for serials, so its line uses the serial cell.
        Rows("update ELMEVEX_Product_Details_Mst set CheckBoxSerialNo='Y' where ItemCode='SBI" & N & "' returning Product_Details_Id")
        For Each SerialNo In {"SA" & N, "SB" & N}
            ' Two opening serials of type OP, with warehouse id 0 and bill id 0, their ids taken
            ' by max + 1.
            Rows("insert into TblSerialNoHdr (SerialId,ProductId,SerialNo,BranchId,Type,SerialDate,CompanyId,WareHouseId,Sales_Bill_Id)" &
                 " select (select isnull(max(SerialId),0)+1 from TblSerialNoHdr),Product_Details_Id,'" & SerialNo & "',1,'OP','20260401',1,0,0" &
                 " from ELMEVEX_Product_Details_Mst where ItemCode='SBI" & N & "' returning SerialId")
        Next
        ' Counts the item's rows in TblSerialNoDtl, which the asserts expect to be 0 after the
        ' sale and 2 after the delete.
        Dim InStock = "select count(*) from TblSerialNoDtl D,ELMEVEX_Product_Details_Mst P where P.Product_Details_Id=D.ProductId and P.ItemCode='SBI" & N & "'"
        Dim Form = NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails"), Serials As Object = Find("Gridserial")
        ' The spread wrapper offers no public way to raise DblClick, so its private DblClickEvent
        ' delegate is read by reflection and invoked for column 45, the line's serial cell.
        Dim DblClick = CType(GetType(AxFPSpreadADO.AxfpSpread).GetField("DblClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Grid), [Delegate])
        DblClick.DynamicInvoke(Grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent With {.col = 45, .row = 1})
        Assert.That(Find("PanelSpread").Visible And Find("TxtProduct").Text = "SB Item " & N And Val(Find("TxtQty").Text) = 2, [Is].True, "the serial panel of the line")

        ' The same timer pattern as Picking, except that it ticks Select All instead of single
        ' rows before pressing Enter.
        Dim Picker As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Picker.Tick, Sub()
                                    For Each Help In Application.OpenForms.OfType(Of frmHelpmulti).ToArray()
                                        Picker.Stop()
                                        CType(Help.Controls.Find("ChkSelectAll", True).First(), CheckBox).Checked = True
                                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Help.Controls.Find("lstView", True).First(), {New KeyEventArgs(Keys.Enter)})
                                    Next
                                End Sub
        Picker.Start()
        ' F2 on the serial grid opens the multi-select help that the timer answers.
        Press(Serials, Keys.F2)
        ' Column 2 of rows 1 and 2 holds the two serials, and column 3 holds the first one's date.
        Assert.That(Cell(Serials, 2, 1) & "," & Cell(Serials, 2, 2) & "," & Cell(Serials, 3, 1), [Is].EqualTo("SA" & N & ",SB" & N & ",01/04/2026"), "the serials in stock, picked")
        ' Buttonupdate hides the panel and leaves the picked serials, comma-joined, in the line's
        ' column 45.
        CType(Find("Buttonupdate"), Button).PerformClick()
        Assert.That(Find("PanelSpread").Visible, [Is].False)
        Assert.That(Cell(Grid, 45, 1), [Is].EqualTo("SA" & N & ",SB" & N), "kept for the line")

        Dim BillNo = Find("TextboxBillNo").Text
        ClickToolbar(Form, "Save")
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        ' The sold serials are the header rows now tied to the bill by Sales_Bill_Id, with their
        ' Type and date unchanged.
        Dim Sold = "select S.SerialNo,S.Type,to_char(S.SerialDate,'YYYYMMDD') from TblSerialNoHdr S,ELMEVEX_Sales_Bill_Header H where H.Sales_Bill_Id=S.Sales_Bill_Id and H.Sales_Bill_No='" & BillNo & "' order by S.SerialNo"
        Assert.That(Rows(Sold), [Is].EqualTo("SA" & N & ",OP,20260401;SB" & N & ",OP,20260401"), "the bill holds the serials")
        Assert.That(Rows(InStock), [Is].EqualTo("0"), "sold serials leave the stock")

        Find("TextboxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
        ' Edit and Save with no change must not lose the serials already tied to the bill.
        ClickToolbar(Form, "Edit")
        ClickToolbar(Form, "Save")
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Assert.That(Rows(Sold), [Is].EqualTo("SA" & N & ",OP,20260401;SB" & N & ",OP,20260401"), "saved again, the bill keeps them")
        Find("TextboxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Rows(InStock), [Is].EqualTo("2"), "a deleted bill's serials are back in stock")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BillFromAnApprovedSalesOrder()
        ClientSession.InMessageLoop(AddressOf OrderJob)
    End Sub

    ''' <summary>
    ''' An order of 4 of the item at 100 entered on the sales order screen (its product help) and approved through Sales Order
    ''' Approval; a new bill "From Sales Order" lists it in the order cell's help and takes its line (USP_salesbillorder_Help):
    ''' 4 x 100 + CGST 9% + SGST 9% = 472. The saved line keeps the order's line and takes the 4 out of stock (50 - 4); the order
    ''' line counts the 4 as billed and is no longer offered, and the bill's delete gives them back.
    ''' </summary>
    Private Shared Sub OrderJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        LogIn()
        Update_Visible = True
        frmLogin.FMain.MenuItemSalesOrder.PerformClick()
        ' The sales order screen is the FormPurchaseOrder1 class, and its customer goes into
        ' TextBoxSupplierName.
        Dim Order = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder1).Single()
        Dim OFind = Function(Name As String) Order.Controls.Find(Name, True).First()
        Dim OGrid As Object = OFind("GridDetails")
        ClickToolbar(Order, "Add")
        OFind("TextBoxSupplierName").Text = "SB Customer " & N
        Press(OFind("TextBoxSupplierName"), Keys.Enter)
        ' Column 5 takes the item name; Enter opens the multi-select help, and Picking ticks its
        ' first row.
        OGrid.Col = 5 : OGrid.Row = 1 : OGrid.Text = "SB Item " & N
        OGrid.SetActiveCell(5, 1)
        Picking(Sub(List) List.Items(0).Checked = True, Sub() Press(OGrid, Keys.Enter))
        ' Column 13 is the order quantity: 4 x 100 = 400, with 36 CGST and 36 SGST, gives 472.
        OGrid.Col = 13 : OGrid.Row = 1 : OGrid.Text = "4"
        ClickToolbar(Order, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Split on ',', the items are 0 order id, 1 prefixed order number, 2 order line id, 3
        ' quantity, 4 rate and 5 net.
        Dim OrderLine = Rows("select H.Order_Id,H.prefix_order_no,D.Order_Dtl_ID,D.Order_Qty,D.Act_Rate,H.Net_Amount from ELMEVEX_SalesOrder_Hdr H,ELMEVEX_SalesOrder_Dtl D,ELMEVEX_CUSTOMER_MST C" &
                             " where D.Order_Id=H.Order_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'").Split(","c)
        Assert.That(String.Join(",", OrderLine.Skip(3)), [Is].EqualTo("4.0000,100.0000,472.0000"), "the order: 4 at 100 with GST")
        Order.Dispose()
        SalesOrderApprovalTest.ApproveFromList(OrderLine(0))

        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        For Each Box In {"TextBoxCustomerName=SB Customer ", "TxtWarehouse=SB Store ", "txtSalesLedger=SB Sales "}
            Find(Box.Split("="c)(0)).Text = Box.Split("="c)(1) & N
            Press(Find(Box.Split("="c)(0)), Keys.Enter)
        Next
        ' With the order option chosen, Enter on column 3 opens the order help, answered by
        ' Picking.
        CType(Find("ComboBoxInvoice"), ComboBox).SelectedIndex = 1
        Grid.SetActiveCell(3, 1)
        Picking(Sub(List) List.Items(0).Checked = True, Sub() Press(Grid, Keys.Enter))
        ' Column 3 now shows the order's prefixed number, column 21 the quantity 4 and column 25
        ' the rate 100 taken from the order.
        Assert.That(Cell(Grid, 3, 1) & "," & Cell(Grid, 7, 1) & "," & Val(Cell(Grid, 21, 1)) & "," & Val(Cell(Grid, 25, 1)), [Is].EqualTo(OrderLine(1) & ",SB Item " & N & ",4,100"), "the order's line came in")
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("472.00"), "4 x 100, CGST 9% and SGST 9%")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Assert.That(Rows("select D.Order_Id,D.Order_Dtl_ID,D.Act_Qty,H.Net_Amount from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_Detail D,ELMEVEX_CUSTOMER_MST C" &
                         " where D.Sales_Bill_Id=H.Sales_Bill_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo(OrderLine(0) & "," & OrderLine(2) & ",4.0000,472.0000"), "the bill's line keeps the order's line")
        Assert.That(Rows("select sum(S.Stock) from ELMEVEX_Stock_Warehouse S,ELMEVEX_Product_Details_Mst P where S.Product_Details_Id=P.Product_Details_Id and P.ItemCode='SBI" & N & "'"),
                    [Is].EqualTo("46.0000"), "the bill took 4 out of stock")
        ' Update_Inv_Qty counts the quantity billed against the order line.
        Dim Billed = "select Update_Inv_Qty from ELMEVEX_SalesOrder_Dtl where Order_Dtl_ID=" & OrderLine(2)
        Assert.That(Rows(Billed), [Is].EqualTo("4.0000"), "the order line is billed in full")
        ClickToolbar(Form, "Add")
        ' Only the customer and the warehouse are entered, because this bill goes no further than
        ' the order help.
        For Each Box In {"TextBoxCustomerName=SB Customer ", "TxtWarehouse=SB Store "}
            Find(Box.Split("="c)(0)).Text = Box.Split("="c)(1) & N
            Press(Find(Box.Split("="c)(0)), Keys.Enter)
        Next
        CType(Find("ComboBoxInvoice"), ComboBox).SelectedIndex = 1
        Grid.SetActiveCell(3, 1)
        Press(Grid, Keys.Enter)
        ' With all 4 billed, the order line has nothing left, so the help finds no rows.
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "the order is no longer offered")
        ClickToolbar(Form, "Mode")
        Find("TextboxBillNo").Text = Rows("select H.Sales_Bill_No from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'")
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' The delete reverses the billed quantity, from 4 back to 0.
        Assert.That(Rows(Billed), [Is].EqualTo("0.0000"), "the deleted bill's quantity is back on the order")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ExcelExportHoldsTheLinesTaxAndTotals()
        ClientSession.InMessageLoop(AddressOf ExcelJob)
    End Sub

    ''' <summary>
    ''' A bill saved through the screen with 2 x 100 at 18% and 2 x 250 at 12% within the state: 700 + CGST 48 + SGST 48 = 796.
    ''' Toolbar Excel, answered Yes, writes it into a workbook: the customer and number, both lines, the totals and the tax by rate.
    ''' </summary>
    Private Shared Sub ExcelJob()
        Dim N = CStr(Now.Ticks)
        ' A second set of masters under "T" & N supplies the 12% item, whose names then carry T,
        ' such as item code "SBIT" & N.
        Masters("T" & N)
        Rows("update ELMEVEX_TAX_MST set Tax_Percentage=12 where Tax_Description='GST 18 T" & N & "' returning Tax_Id")
        Rows("update ELMEVEX_Product_Details_Mst set CGSTPer=6,SGSTPer=6,Sales_Rate=250,PHSNCode='8473' where ItemCode='SBIT" & N & "' returning Product_Details_Id")
        For Each Cat In {"CGST", "SGST"}
            ' 6% ledgers for the 12% item, in group 2 rather than the 9% ledgers' group 23.
            Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,TaxCat,TaxPer) select isnull(max(Customer_Id),0)+1,'" & Cat & " 6% " & N & "',1,'Y','0',2,'" &
                 Cat & "',6 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Next
        ' The main masters come second, so the bill's customer, store and 18% item are those of N.
        Masters(N)
        Rows("update ELMEVEX_Product_Details_Mst set PHSNCode='8471' where ItemCode='SBI" & N & "' returning Product_Details_Id")
        ' The second item's opening stock is in this bill's store.
        Rows("update ELMEVEX_Branch_Wise_Opening_Balance set WareHouseId=(select Warehouse_Id from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name='SB Store " & N & "')" &
             " where Product_Details_Id=(select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBIT" & N & "') returning OpeningBal_Id")
        Dim Form = NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ' Row 2 gets the second item the same way NewBill filled row 1.
        Grid.Col = 6 : Grid.Row = 2 : Grid.Text = "SBIT" & N
        Grid.SetActiveCell(6, 2)
        Press(Grid, Keys.Enter)
        TypeInto(Grid, 21, 2, "2")
        ' 200 + 18 + 18 = 236 and 500 + 30 + 30 = 560, so the bill nets 796.
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("796.00"), "200 + CGST 18 + SGST 18, 500 + CGST 30 + SGST 30")
        Dim BillNo = Find("TextboxBillNo").Text
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Find("TextboxBillNo").Text = BillNo
        ' The saved bill is loaded again, so the export works from what was stored.
        ClickToolbar(Form, "Help")

        ' Taken just before the export and handed to WrittenBook.
        Dim Before = Now
        ClickToolbar(Form, "Excel")
        Assert.That(Messages, [Is].EqualTo(Global_eXPORT_Message & ";Export Completed ;"))
        Using Wb = WrittenBook(Before)
            Dim Sheet = Wb.Worksheet(1)
            ' Reads row R at each listed column and joins the strings with ','; for example,
            ' Cells(2, "2,8") reads B2 and H2.
            Dim Cells = Function(R As Integer, Cols As String) String.Join(",", Cols.Split(","c).Select(Function(C) Sheet.Cell(R, CInt(C)).GetString()))
            Assert.That(Cells(2, "2,8"), [Is].EqualTo("SB Customer " & N & "," & BillNo & ",DATE :" & Format(Today, "dd/MM/yyyy")), "customer, number and date")
            ' Rows 9 and 10 are the two lines: number, description, HSN, quantity, rate, GST % and
            ' amount.
            Assert.That(Cells(9, "1,3,4,6,7,10,11") & ";" & Cells(10, "1,3,4,6,7,10,11"),
                        [Is].EqualTo("1,SB Item " & N & ",8471,2,100,18,200;2,SB Item T" & N & ",8473,2,250,12,500"), "both lines: quantity, rate, GST % and amount")
            ' Rows 11 to 17 are the totals, with the label in column 10 and the value in column
            ' 11; CGST 48 is 18 + 30.
            Assert.That(String.Join(";", Enumerable.Range(11, 7).Select(Function(R) Cells(R, "10,11"))),
                        [Is].EqualTo("Gross Amount,700;Discount Amount,0;CGST Amount,48;SGST Amount,48;Cess Amount,0;Round Off(+),0;Net Amount(INR),796"), "the totals")
            ' Rows 19 to 21 split the tax by rate, 12% first: taxable amount, then CGST % and
            ' amount, then SGST % and amount, then the total row.
            Assert.That(String.Join(";", Enumerable.Range(19, 3).Select(Function(R) Cells(R, "4,5,6,7,8,9"))),
                        [Is].EqualTo("12,500,6,30,6,30;18,200,9,18,9,18;Total,700,,48,,48"), "the tax by rate and its total")
        End Using
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
