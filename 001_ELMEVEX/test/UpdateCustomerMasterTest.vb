' The Update Customer Master job: Masters > Update Customer Master opens UpdateCustomerMaster, which finds a ledger
' by the ledger help (ELMEVEX_CustomerHelp), and stores the changes through CustomerSave (OpType Edit, by Customer_Id).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Checks the update customer screen against a ledger saved straight through the customer save
''' service. NewLedger builds a one-row table named after the customer master, fills every listed
''' column, and sends it as XML with OpType New. The job then tries Save before any search, finds
''' the ledger by name, checks that an empty name is refused, changes the address, phone and GST
''' number, and reads the row back by name.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class UpdateCustomerMasterTest

    ''' <summary>A ledger of the company (group Sundry Debtors), stored with every column as the customer master
    ''' sends them; returns its id.</summary>
    Public Shared Function NewLedger(ByVal Name As String, ByVal City As String) As String
        ' One Today value is used for the opening, issue and closing dates.
        Dim Dt As New DataTable("ELMEVEX_CUSTOMER_MST"), Today = DtToYMD(Now)
        ' Group_Id is looked up by group name in the same query helper. Customer_Id 0 and OpType
        ' "New" go to the save, and its return value is used as the new id.
        Dim Row As New Dictionary(Of String, Object) From {{"Customer_Id", 0}, {"Customer_Name", Name}, {"City", City}, {"Company_Id", gblCompId},
            {"Group_Id", Rows("select Group_Id from V_AccGrpMst where GroupName='Sundry Debtors'")}, {"Active", "Y"}, {"Type", "Select"},
            {"OpenBalType", "Dr"}, {"ClosingBalType", "Dr"}, {"OpeningDate", Today}, {"IssueDate", Today}, {"ExpiryDate", "19000101"},
            {"ClosingDate", Today}, {"OpType", "New"}}
        ' Numeric columns get 0 and text columns get "" below, so every column has a value in the
        ' row.
        For Each C In {"Exceed_Days", "Common", "ZeroSales", "OpeningBal", "CreditLimit", "TaxPer", "StateId", "CountryId", "Cold_Call_Id",
                       "TransPer", "apprvllevel", "Distance", "CustomerHo_id", "ClosingBal", "OnAccount", "Promotional"}
            Row(C) = 0
        Next
        For Each C In {"Contact_Person", "Address1", "Address2", "Area_Code", "Zip_Code", "State", "Country", "Phone", "Fax", "EmailId",
                       "AccountsMailId", "PurchaseMailId", "TIN_No", "PANNo", "STNo", "GSTNo", "AccNo", "AccBranch", "IFSCCode", "MICRCode",
                       "SwiftCode", "Bank", "TaxType", "Prefix", "WalkIN", "TaxCat", "RegisterType", "StateCode", "Holdmail_Status", "NatureOfTrans",
                       "indendreq", "IGSTApplicable", "GPAY_NO", "CustomerHO", "CustomerHo_Name", "PurchaseMail_Pwd", "Webportal", "Credit_Limit_Flg"}
            Row(C) = ""
        Next
        ' Keys and Values of one dictionary enumerate in the same order, so each value lands in
        ' the column of its key.
        For Each C In Row.Keys
            Dt.Columns.Add(C)
        Next
        Dt.Rows.Add(Row.Values.ToArray())
        Dim Ds As New DataSet("ELMEVEX_CUSTOMER_MST")
        Ds.Tables.Add(Dt)
        Return New WovenServ.WovenService().CustomerSave(GetXMLDoc(Ds), 0)
    End Function

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        ' First, not Single, so the first control found with the name is taken.
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    <Test>
    Public Sub LedgerFoundChangedSaved()
        ClientSession.InMessageLoop(AddressOf UpdateJob)
    End Sub

    Private Shared Sub UpdateJob()
        LogIn()
        Dim Name = "Ledger " & Now.Ticks
        Dim Id = NewLedger(Name, "")
        ' The returned text is shown as the failure message when it is not a positive number.
        Assert.That(Val(Id), [Is].GreaterThan(0), Id)
        ' The code the server assigned is read back so it can be compared with the screen.
        Dim Code = Rows("select Customer_Code from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Id)

        frmLogin.FMain.MenuItemUpdateCustomerMaster.PerformClick()
        Dim Form As Form = frmLogin.FMain.MdiChildren.OfType(Of UpdateCustomerMaster).Single()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].Empty, "nothing is saved before a ledger is found")
        Box(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Help")
        Assert.That(Messages, [Is].Empty)
        ' The name box's Tag holds the ledger id, the company box's Tag holds the company id, and
        ' Active is ticked for "Y".
        Assert.That(Box(Form, "TextboxName").Tag & "," & Box(Form, "TextBoxCode").Text & "," & Box(Form, "TextBoxCompany").Tag & "," & CType(Form.Controls.Find("CheckBoxActive", True).First(), CheckBox).Checked,
                    [Is].EqualTo(Id & "," & Code & "," & gblCompId & ",True"), "found by the search")

        Box(Form, "TextboxName").Text = ""
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Customer Name ;"))

        Box(Form, "TextboxName").Text = Name
        Box(Form, "TextBoxAddress1").Text = "12 Anna Salai"
        Box(Form, "txtPhone").Text = "044-2345678"
        ' The name's last 13 characters are tick digits, so "33" plus them gives a GST number that
        ' is new on each run.
        Dim Gst = "33" & Right(Name, 13)
        Box(Form, "txtGSTNo").Text = Gst
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Looked up by name, the row must keep its id and code, so the save changed the ledger
        ' instead of adding another one.
        Assert.That(Rows("select Customer_Id,Customer_Code,Address1,Phone,GSTNo,Active,Company_Id from ELMEVEX_CUSTOMER_MST where Customer_Name='" & Name & "'"),
                    [Is].EqualTo(Id & "," & Code & ",12 Anna Salai,044-2345678," & Gst & ",Y," & gblCompId), "the same ledger, changed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
