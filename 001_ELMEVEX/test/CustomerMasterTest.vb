' The ledger jobs: Masters > Customer Master / Supplier Master / General Ledger open FormCustomerMaster (Tag CusLedger,
' SuppLedger, GnlLedger), which saves through CustomerSave into ELMEVEX_CUSTOMER_MST and finds its records again
' through ELMEVEX_CustomerHelp (frmHelp).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Single-threaded apartment for the WinForms screens these tests drive.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CustomerMasterTest

    ''' <summary>
    ''' Ctl finds a control by name in nested containers and casts it to the type wanted.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(ByVal Form As Form, ByVal Name As String) As T
        Return CType(Form.Controls.Find(Name, True).First(), T)
    End Function

    ''' <summary>The stored rows of this ledger: "id,code,group,state,state code,active,opening balance" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        ' The left join keeps a ledger that has no group, giving an empty group field in place of
        ' dropping the row.
        Return Rows("select C.Customer_Id,C.Customer_Code,G.GroupName,C.State,C.StateCode,C.Active,C.OpeningBal from ELMEVEX_CUSTOMER_MST C " &
                    "left join V_AccGrpMst G on G.Group_Id=C.Group_Id where C.Customer_Name='" & Name & "'")
    End Function

    ''' <summary>
    ''' Open clicks a menu item and returns the single customer master open as an MDI child. A
    ''' second open copy would make Single throw.
    ''' </summary>
    Private Shared Function Open(ByVal Item As IsstControls.IsstMenu) As FormCustomerMaster
        Item.PerformClick()
        Return frmLogin.FMain.MdiChildren.OfType(Of FormCustomerMaster).Single()
    End Function

    <Test>
    Public Sub CustomerNewRefusedFoundEditedDeleted()
        ClientSession.InMessageLoop(AddressOf CustomerJob)
    End Sub

    Private Shared Sub CustomerJob()
        LogIn()
        Dim Form = Open(frmLogin.FMain.MnuCusMaster), Name = "Customer " & Now.Ticks
        Assert.That(Form.Text, [Is].EqualTo("Customer Master"))
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        ' The expected message keeps the form's space before the semicolon.
        Assert.That(Messages, [Is].EqualTo("Please Enter the Customer Name ;"), "a blank name is refused")
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        Ctl(Of TextBox)(Form, "TextBoxContactPerson").Text = "Anand"
        Dim State = Ctl(Of ComboBox)(Form, "CmbState")
        State.SelectedIndex = State.FindStringExact("Tamil Nadu")
        Ctl(Of TextBox)(Form, "txtOpeningBal").Text = "1500.50"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        ' The customer menu files the ledger under Sundry Debtors. The state Tamil Nadu gives
        ' state code 33, and the opening balance is stored with its decimal part.
        Assert.That(Row, Does.Match("^\d+,[1-9]\d*,Sundry Debtors,Tamil Nadu,33,Y,1500\.5"), "one row under the customers' group, id and code from the server")
        ' IdCode keeps the first two stored fields, id and code, for comparing after the search
        ' and print.
        Dim IdCode = String.Join(",", Row.Split(","c).Take(2))

        ClickToolbar(Form, "Add")
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name.ToUpper()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Name Already Exists;"))
        ' The duplicate refusal leaves the first row unchanged.
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")
        Form.Dispose()

        Form = Open(frmLogin.FMain.MnuCusMaster)
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Help")
        Assert.That(Ctl(Of TextBox)(Form, "TextboxName").Tag & "," & Ctl(Of TextBox)(Form, "TextBoxCode").Text & "," & Ctl(Of TextBox)(Form, "TextBoxContactPerson").Text &
                    "," & Ctl(Of ComboBox)(Form, "CmbState").Text, [Is].EqualTo(IdCode & ",Anand,Tamil Nadu"), "found again by the search")
        ' The print's dataset must carry the same id, code and contact as the loaded record.
        Assert.That(PrintedRows(Form, "CustomerMasterPrint_USP_CUSTOMER_MASTER_RDLCPRINT", "Customer_Id", "Customer_Code", "Contact_Person"), [Is].EqualTo(IdCode & ",Anand"), "printed")
        ClickToolbar(Form, "Edit")
        Ctl(Of TextBox)(Form, "TextBoxContactPerson").Text = "Bala"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows("select Customer_Id,Customer_Code,Contact_Person from ELMEVEX_CUSTOMER_MST where Customer_Name='" & Name & "'"), [Is].EqualTo(IdCode & ",Bala"))

        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>A new ledger belongs to the signed-in company: the sales invoice's customer help (this company's ledgers) finds it.</summary>
    <Test>
    Public Sub NewCustomerFoundBySalesBillHelp()
        ClientSession.InMessageLoop(AddressOf CompanyJob)
    End Sub

    Private Shared Sub CompanyJob()
        LogIn()
        Dim Form As Form = Open(frmLogin.FMain.MnuCusMaster), Name = "Customer " & Now.Ticks
        ClickToolbar(Form, "Add")
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Form.Dispose()

        ' Opening the sales invoice is wrapped in Answering so any message box it shows is
        ' answered.
        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        ClickToolbar(Form, "Add")
        ReceiptTest.EnterLedger(Ctl(Of TextBox)(Form, "TextBoxCustomerName"), Name)
        ' The customer box's Tag must equal the stored Customer_Id, the first stored field.
        Assert.That(Ctl(Of TextBox)(Form, "TextBoxCustomerName").Tag, [Is].EqualTo(Val(Stored(Name).Split(","c)(0))), "the sales bill's customer help finds it")
        Form.Dispose()
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Name='" & Name & "' returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>
    ''' Two opening bills typed into a new customer's opening invoice panel: OK puts their total into its opening balance,
    ''' Save stores them with it; the sales invoice's credit check counts them against the customer's limit, and the search
    ''' finds the customer again with that balance.
    ''' </summary>
    <Test>
    Public Sub OpeningBillsTotalledSavedCountedByTheCreditCheck()
        ClientSession.InMessageLoop(AddressOf OpeningBillsJob)
    End Sub

    Private Shared Sub OpeningBillsJob()
        Dim N = "OB" & Now.Ticks, Name = "OB Customer " & N
        SalesBillTest.Masters(N)
        ' The bill is 4 x 100 = 400 plus 18%, net 472, which is over the 200 left after the
        ' opening bills.
        Dim Sales = SalesBillTest.NewBill(N, "4") ' 4 x 100 and 18% GST: 472
        Dim Form = Open(frmLogin.FMain.MnuCusMaster)
        ClickToolbar(Form, "Add")
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        Dim State = Ctl(Of ComboBox)(Form, "CmbState")
        State.SelectedIndex = State.FindStringExact("Tamil Nadu")
        Ctl(Of TextBox)(Form, "TextBoxCreditLimit").Text = "1000"
        ' This button shows the opening invoice panel, whose grid is filled below.
        Ctl(Of Button)(Form, "btnAddRef").PerformClick()
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()
        Dim Bills = {{"7001", Today.AddDays(-40).ToShortDateString(), "500", "Dr"}, {"7002", Today.AddDays(-10).ToShortDateString(), "300", "Dr"}}
        For B = 0 To 1
            Ctl(Of Button)(Form, "ButtonRowAdd").PerformClick()
            For C = 0 To 3
                ' Values go into grid columns 2 to 5 of rows 1 and 2.
                SalesBillTest.TypeInto(Grid, C + 2, B + 1, Bills(B, C)) ' bill no, date, amount, type
            Next
        Next
        ' The panel's total is 500 + 300 = 800.
        Assert.That(Ctl(Of TextBox)(Form, "txtsubTotal").Text, [Is].EqualTo("800.00"), "the panel's total")
        Ctl(Of Button)(Form, "Button1").PerformClick() ' OK
        Assert.That(Ctl(Of TextBox)(Form, "txtOpeningBal").Text, [Is].EqualTo("800.00"), "the opening balance")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The balance is stored as 800.0000 and the group is set from the customer menu.
        Assert.That(Stored(Name), Does.Match("^\d+,\d+,Sundry Debtors,Tamil Nadu,33,Y,800\.0000$"))
        ' Style 103 formats the date as dd/MM/yyyy, matching the Format calls.
        Assert.That(Rows("select BillNo,convert(varchar(10),BillDate,103),Amount,Type from ELMEVEX_Customer_Open_Dtl where CustomerId=" & Stored(Name).Split(","c)(0) & " order by BillNo"),
                    [Is].EqualTo("7001," & Format(Today.AddDays(-40), "dd/MM/yyyy") & ",500.0000,Dr;7002," & Format(Today.AddDays(-10), "dd/MM/yyyy") & ",300.0000,Dr"), "the two bills")
        Form.Dispose()

        Dim Customer = Sales.Controls.Find("TextBoxCustomerName", True).First()
        Customer.Text = Name
        SalesBillTest.Press(Customer, Keys.Enter)
        ' The available limit is the 1000 limit less the 800 outstanding in opening bills, which
        ' gives 200.
        Assert.That(Messages, Does.StartWith("Credit Limit is 1000,OutStanding Amount is 800,Available Limit is  200 "), "the pick counts the bills")
        ClickToolbar(Sales, "Save")
        ' 472 exceeds 200, so the save asks whether to continue.
        Assert.That(Messages, Does.StartWith("Sales Bill Amount Exceeds more than the Available Limit 200.Do You want to continue ?;"), "1000 less the bills' 800")
        ' Any report viewer left open by the save is closed before the bill screen.
        Application.OpenForms.OfType(Of frmRDLCReportViewer).ToList().ForEach(Sub(Viewer) Viewer.Dispose())
        Sales.Dispose()

        Form = Open(frmLogin.FMain.MnuCusMaster)
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Help")
        ' The balance is shown back without decimals.
        Assert.That(Ctl(Of TextBox)(Form, "txtOpeningBal").Text, [Is].EqualTo("800"), "found again with its opening balance")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>The supplier mode files its ledgers under Sundry Creditors, which the customer search does not list.</summary>
    <Test>
    Public Sub SupplierModeSavesUnderCreditors()
        ClientSession.InMessageLoop(AddressOf SupplierJob)
    End Sub

    Private Shared Sub SupplierJob()
        LogIn()
        Dim Form = Open(frmLogin.FMain.MnuSuppMaster), Name = "Supplier Ledger " & Now.Ticks
        Assert.That(Form.Text, [Is].EqualTo("Supplier Master"))
        ClickToolbar(Form, "Add")
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The supplier menu files the ledger under Sundry Creditors.
        Assert.That(Stored(Name), Does.Match("^\d+,[1-9]\d*,Sundry Creditors,"))
        Form.Dispose()

        Form = Open(frmLogin.FMain.MenuItemCustomer)
        Assert.That(Form.Text, [Is].EqualTo("Accounts Ledger"))
        ClickToolbar(Form, "Add")
        ' The General Ledger menu leaves the group box empty after Add, unlike the customer and
        ' supplier menus.
        Assert.That(Ctl(Of TextBox)(Form, "txtUnderGrp").Text, [Is].Empty, "a general ledger's group is picked, not preset")
        ClickToolbar(Form, "Mode")
        Form.Dispose()

        Form = Open(frmLogin.FMain.MnuCusMaster)
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Help")
        ' The customer search shows no supplier ledgers, so the name is not found.
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "the customer search does not list suppliers")
        Form.Dispose()

        Form = Open(frmLogin.FMain.MnuSuppMaster)
        Ctl(Of TextBox)(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Help")
        ' Delete works on the supplier record just loaded by the search.
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
