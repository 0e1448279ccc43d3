' The sales invoice's credit access, helps and repeat (FormSalesBill): a customer over its credit limit, flagged for it
' in Customer Master while a user holds credit access through User Registration, locks a new bill until the credit
' password is given; the bank, salesman, delivery-to, department and transporter are picked through their helps and
' saved with the bill; Repeat Sales Bill brings a saved bill's customer and lines into a new bill.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesBillHelpsTest

    ''' <summary>A user found again on User Registration, edited by Change and saved.</summary>
    Private Shared Sub EditUser(ByVal Name As String, ByVal Change As Action(Of Form))
        frmLogin.FMain.MenuItemNewUser.PerformClick()
        Dim Form = Application.OpenForms.OfType(Of FormUserMaster).Single()
        Form.Controls.Find("TextboxName", True).First().Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Edit")
        Change(Form)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Form.Dispose()
    End Sub

    ''' <summary>A new user made on User Registration (UserAdminTest.NewUser); returns its name.</summary>
    Private Shared Function NewUserName(ByVal Word As String) As String
        UserAdminTest.NewUser(Word).Dispose()
        Return Rows("select User_Name from ELMEVEX_User_Mst where User_Id=(select max(User_Id) from ELMEVEX_User_Mst)")
    End Function

    <Test>
    Public Sub OverLimitCustomerUnlockedByTheCreditPassword()
        ClientSession.InMessageLoop(AddressOf CreditJob)
    End Sub

    ''' <summary>
    ''' A first bill of 236 is saved for the customer; then it gets a credit limit of 100, flagged, in Customer Master. A new
    ''' bill picking it asks to continue over the limit: Yes shows the credit access panel and locks the bill; a wrong
    ''' password is refused, the credit holder's password unlocks it, and the bill of 118 is saved (through the save panel's
    ''' credit password, as the save asks again over the limit).
    ''' </summary>
    Private Shared Sub CreditJob()
        Dim N = CStr(Now.Ticks), Pwd = "cp" & Right(N, 6)
        SalesBillTest.Masters(N)
        Dim Form = SalesBillTest.NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"), "no limit yet")
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()

        ' User Registration lets one user hold credit access (the administrator, as the company is set up): its credit password.
        EditUser(Rows("select User_Name from ELMEVEX_User_Mst where Credit_Access='Y'"), Sub(User) User.Controls.Find("TextBoxCreditPassword", True).First().Text = Pwd)
        frmLogin.FMain.MnuCusMaster.PerformClick()
        Dim Master = frmLogin.FMain.MdiChildren.OfType(Of FormCustomerMaster).Single()
        Master.Controls.Find("TextboxName", True).First().Text = "SB Customer " & N
        ClickToolbar(Master, "Help")
        ClickToolbar(Master, "Edit")
        Master.Controls.Find("TextBoxCreditLimit", True).First().Text = "100"
        CType(Master.Controls.Find("CheckBoxCreditLmt", True).First(), CheckBox).Checked = True
        ClickToolbar(Master, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Master.Dispose()
        Assert.That(Rows("select CreditLimit,Credit_Limit_Flg from ELMEVEX_CUSTOMER_MST where Customer_Name='SB Customer " & N & "'"), [Is].EqualTo("100.0000,Y"))

        ClickToolbar(Form, "Add")
        Find("TextBoxCustomerName").Text = "SB Customer " & N
        SalesBillTest.Press(Find("TextBoxCustomerName"), Keys.Enter)
        Assert.That(Messages, [Is].EqualTo("Credit Limit is 100,OutStanding Amount is 236,Available Limit is  -136  for the Customer. Do You Want to Continue ? ;"))
        Assert.That(Find("PanelForCreditAccess").Visible And Not Find("TxtWarehouse").Enabled, [Is].True, "the bill is locked behind the credit access panel")
        Find("TextBoxUserPsw").Text = "wrong"
        Answering(AddressOf CType(Find("ButtonCreditAccess"), Button).PerformClick)
        Assert.That(Messages, [Is].EqualTo("Invalid Password;"))
        Assert.That(Find("PanelForCreditAccess").Visible, [Is].True, "still locked")
        Find("TextBoxUserPsw").Text = Pwd
        SalesBillTest.Press(Find("TextBoxUserPsw"), Keys.Enter)
        Assert.That(Messages & Find("PanelForCreditAccess").Visible & Find("TxtWarehouse").Enabled, [Is].EqualTo("FalseTrue"), "unlocked")

        For Each Box In {"TxtWarehouse=SB Store ", "txtSalesLedger=SB Sales "}
            ReceiptTest.EnterLedger(Find(Box.Split("="c)(0)), Box.Split("="c)(1) & N)
        Next
        Dim Grid As Object = Find("GridDetails")
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "SBI" & N
        Grid.SetActiveCell(6, 1)
        SalesBillTest.Press(Grid, Keys.Enter)
        SalesBillTest.TypeInto(Grid, 21, 1, "1")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Sales Bill Amount Exceeds more than the Available Limit -136.Do You want to continue ?;"))
        Find("TextBoxSaveUserPassword").Text = Pwd
        SalesBillTest.Press(Find("TextBoxSaveUserPassword"), Keys.Enter)
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Assert.That(Rows("select H.Net_Amount from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "' order by H.Sales_Bill_Id"),
                    [Is].EqualTo("236.0000;118.0000"), "the unlocked bill saved after the first")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BankSalesmanDeliveryDepartmentTransporterPickedAndSaved()
        ClientSession.InMessageLoop(AddressOf HelpsJob)
    End Sub

    ''' <summary>
    ''' A bill of two lines (2 and 1 of two items at 100 with 18% GST, 354) whose bank, salesman (a user ticked as salesman
    ''' on User Registration), delivery-to (a consignee of the customer), department and transporter (by Road) are picked
    ''' through their helps: the saved bill holds their ids and names and the e-way fields.
    ''' </summary>
    Private Shared Sub HelpsJob()
        Dim N = CStr(Now.Ticks)
        SalesBillTest.Masters("T" & N)
        SalesBillTest.Masters(N)
        Rows("update ELMEVEX_Branch_Wise_Opening_Balance set WareHouseId=(select Warehouse_Id from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name='SB Store " & N & "')" &
             " where Product_Details_Id=(select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBIT" & N & "') returning OpeningBal_Id")
        ' The masters as their screens save them: Department, Transporter and Consignee Master; the bank's ledger below.
        Rows("insert into ELMEVEX_Department_MST (DEPARTMENT_Id,DEPARTMENT_Code,DEPARTMENT_Description) select coalesce(max(DEPARTMENT_Id),0)+1,coalesce(max(DEPARTMENT_Id),0)+1,'SB Dept " & N & "' from ELMEVEX_Department_MST returning DEPARTMENT_Id")
        Rows("insert into ELMEVEX_Transporter_Mst (Trans_Id,Transport_Name,GSTIN,Vehicle_Number) select coalesce(max(Trans_Id),0)+1,'SB Trans " & N & "','33AAACT1234F1Z5','' from ELMEVEX_Transporter_Mst returning Trans_Id")
        Dim Consignee = Rows("insert into TblConsigneeMaster (Consignee_Id,Consignee_Name,Consignee_Code,Customer_Id,Contact_Person,Address1,Address2,Area_Code,City,Zip_Code,State,Country,Phone,Fax,EmailId,TIN_No,Company_Id,Active)" &
                             " select (select coalesce(max(Consignee_Id),0)+1 from TblConsigneeMaster),'SB Consignee " & N & "',7,Customer_Id,'Ravi','2 Port Road','','','Chennai','600001','Tamil Nadu','India','','','','',1,'Y'" &
                             " from ELMEVEX_CUSTOMER_MST where Customer_Name='SB Customer " & N & "' returning Consignee_Id")
        Dim Form = SalesBillTest.NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Bank = ReceiptTest.NewLedger("SB Bank " & N)
        Dim Salesman = NewUserName("S")
        EditUser(Salesman, Sub(User) CType(User.Controls.Find("ChkSalesMan", True).First(), CheckBox).Checked = True)

        Dim Grid As Object = Find("GridDetails")
        Grid.Col = 6 : Grid.Row = 2 : Grid.Text = "SBIT" & N
        Grid.SetActiveCell(6, 2)
        SalesBillTest.Press(Grid, Keys.Enter)
        SalesBillTest.TypeInto(Grid, 21, 2, "1")
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("354.00"), "200 + 100 with CGST 9% and SGST 9%")
        ' The delivery-to box is hidden on the screen (its designer leaves it so): its Enter is pressed as its handler takes it.
        For Each Box In {"TxtBank=SB Bank " & N, "txtSalesMan=" & Salesman, "TextBoxDeliveryToName=SB Consignee " & N, "TextBoxDepart=SB Dept " & N, "txtboxtransname=SB Trans " & N}
            ReceiptTest.EnterLedger(Find(Box.Split("="c)(0)), Box.Split("="c)(1))
        Next
        CType(Find("txtboxtransmode"), ComboBox).Text = "Road"
        Find("txtboxdistance").Text = "85"
        Find("txtboxvehicleno").Text = "TN09AB1234"
        CType(Find("txtboxvehicletype"), ComboBox).Text = "Regular"
        Find("txtboxdocno").Text = "LR" & Right(N, 6)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        Dim SalesmanId = Rows("select User_Id from ELMEVEX_User_Mst where User_Name='" & Salesman & "'")
        Assert.That(Rows("select H.Bank_Id,H.SalesManId,H.Consignee_Id,H.Department,H.Net_Amount,(select count(*) from ELMEVEX_Sales_Bill_Detail D where D.Sales_Bill_Id=H.Sales_Bill_Id)" &
                         " from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo(Bank & "," & SalesmanId & "," & Consignee & ",SB Dept " & N & ",354.0000,2"), "the picked bank, salesman, consignee and department")
        Assert.That(Rows("select E.TransName,E.TransId,E.TransMode,E.Distance,E.VehNo,E.VehType,E.TransDocNo from EwbDtls E,ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C" &
                         " where E.Sales_Bill_Id=H.Sales_Bill_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo("SB Trans " & N & ",33AAACT1234F1Z5,1,85.0000,TN09AB1234,R,LR" & Right(N, 6)), "the transporter and the e-way fields")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub RepeatSalesBillBringsItsLinesIntoANewBill()
        ClientSession.InMessageLoop(AddressOf RepeatJob)
    End Sub

    ''' <summary>
    ''' A bill of 2 x 100 with CGST and SGST 9% (236) saved through the screen is repeated: its number in Repeat Sales Bill
    ''' of a new bill brings its customer and line, with the same tax ledgers; the new bill saves the same line.
    ''' </summary>
    Private Shared Sub RepeatJob()
        Dim N = CStr(Now.Ticks)
        Dim Id = SalesBillTest.SavedBill(N, 18, "33ABCDE1234F1Z5").Split(","c)(0)
        ' The line's IGST ledger, which the repeat looks up as well.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,TaxCat,TaxPer) select isnull(max(Customer_Id),0)+1,'IGST 18% " & N & "',1,'Y','0',23,'IGST',18 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ClickToolbar(Form, "Add")
        ReceiptTest.EnterLedger(Find("txtboxrepeat"), Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id))
        Assert.That(Find("TextBoxCustomerName").Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo("SB Customer " & N & ",236.00"), "the customer and line of the bill repeated")
        ReceiptTest.EnterLedger(Find("TxtWarehouse"), "SB Store " & N)
        ReceiptTest.EnterLedger(Find("txtSalesLedger"), "SB Sales " & N)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
        ' Both bills: the item, 2 at 100, its CGST and SGST ledgers, 236.
        Dim Line = "SBI" & N & ",2.0000,100.0000,CGST,SGST,236.0000"
        Assert.That(Rows("select P.ItemCode,D.Act_Qty,D.Act_Rate,T.TaxCat,S.TaxCat,H.Net_Amount from ELMEVEX_Sales_Bill_Header H join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id=H.Sales_Bill_Id" &
                         " join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id=D.Product_Details_Id join ELMEVEX_CUSTOMER_MST T on T.Customer_Id=D.TaxId join ELMEVEX_CUSTOMER_MST S on S.Customer_Id=D.SGSTId" &
                         " join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Customer_Id where C.Customer_Name='SB Customer " & N & "' order by H.Sales_Bill_Id"),
                    [Is].EqualTo(Line & ";" & Line), "the new bill holds the first's line, with its tax ledgers")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BillOfACustomerInTwoUsersLogsFoundOnce()
        ClientSession.InMessageLoop(AddressOf LogRowsJob)
    End Sub

    ''' <summary>
    ''' A saved bill whose customer is in two users' Customer Log (a row each, as that screen saves them): the sales bill
    ''' help finds the bill once, so it is picked with no list to choose from.
    ''' </summary>
    Private Shared Sub LogRowsJob()
        Dim Id = SalesBillTest.SavedBill(CStr(Now.Ticks), 18, "33ABCDE1234F1Z5").Split(","c)(0)
        Dim Other = Rows("select User_Id from ELMEVEX_User_Mst where User_Name='" & NewUserName("L") & "'")
        Rows("insert into tbl_CustomerLog_dtl (Customer_Id,userID) select Customer_Id,U from ELMEVEX_Sales_Bill_Header,(values (1),(" & Other & ")) as L(U) where Sales_Bill_Id=" & Id & " returning Customer_Id")
        Dim Listed = 0
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each Help In Application.OpenForms.OfType(Of frmHelp).Where(Function(f) f.Visible).ToArray()
                                        Listed = Help.lstView.Items.Count
                                        Help.Close()
                                    Next
                                End Sub
        Closer.Start()
        Dim Found = New clsGblSearch().ELMEVEX_SalesBillHelp("", " and SBH.Sales_Bill_Id=" & Id)
        Closer.Stop()
        Assert.That(Listed & "," & Found.Ret & "," & Found.Sales_Bill_Id, [Is].EqualTo("0,True," & Id), "no list shown, the bill picked")
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BackwardAndForwardStepThroughTheSavedBills()
        ClientSession.InMessageLoop(AddressOf StepJob)
    End Sub

    ''' <summary>Two bills saved through the screen: on the idle screen "&lt;" shows the later, "&lt;" again the earlier, "&gt;" the later again.</summary>
    Private Shared Sub StepJob()
        Dim T = Now.Ticks
        Dim Earlier = SalesBillTest.SavedBill(CStr(T), 18, "33ABCDE1234F1Z5").Split(","c)(0), Later = SalesBillTest.SavedBill(CStr(T + 1), 18, "33ABCDE1234F1Z5").Split(","c)(0)
        ' The lines' IGST ledger, which a shown bill looks up as well.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,TaxCat,TaxPer) select isnull(max(Customer_Id),0)+1,'IGST 18% " & T & "',1,'Y','0',23,'IGST',18 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim Shown = Function(Button As String) As String
                        Answering(AddressOf CType(Form.Controls.Find(Button, True).First(), Button).PerformClick)
                        Return Messages & CStr(Form.Controls.Find("TextboxBillNo", True).First().Tag)
                    End Function
        Assert.That(Shown("BtnBackward") & ";" & Shown("BtnBackward") & ";" & Shown("BtnForward"), [Is].EqualTo(Later & ";" & Earlier & ";" & Later))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
