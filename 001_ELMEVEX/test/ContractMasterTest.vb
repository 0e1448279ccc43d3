' Admin > Contract Details opens FormContractMaster: a contract of the test's own customer saved through
' customerContractdetailsave into ELMEVEX_ContractDetails, refused without customer, with dates the wrong way round,
' without value and with a contract number the company already has; found again by the search, edited and deleted.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ContractMasterTest

    <Test>
    Public Sub ContractSavedRefusedFoundEditedDeleted()
        ClientSession.InMessageLoop(AddressOf ContractJob)
    End Sub

    Private Shared Sub ContractJob()
        LogIn()
        ' Ticks Mod 100000000 keeps the number to at most 8 digits after "CN".
        Dim Name = "CM " & Now.Ticks, No = "CN" & Now.Ticks Mod 100000000
        Dim Customer = ReceiptTest.NewLedger(Name)
        ' Style 103 formats the dates as dd/mm/yyyy, matching Today.ToString("dd/MM/yyyy"). The
        ' case column reads "numbered" only when Contract_No is above 0, so a number is checked
        ' for without depending on its value.
        Dim Stored = Function() Rows("select Customer_id,Contract_Detail_No,convert(varchar(10),Contract_from_date,103),convert(varchar(10),Contract_To_date,103),Contract_Value,Active,company_id," &
                                     "case when Contract_No>0 then 'numbered' end from ELMEVEX_ContractDetails where Contract_Detail_No='" & No & "'")
        frmLogin.FMain.MnuItemContractDetails.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormContractMaster).Single()
        ClickToolbar(Form, "Add")
        ' Nothing is filled yet, so the customer check is the first to refuse.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Customer;"))
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, Name)
        Form.TextBoxContractNo.Text = No
        Form.DateTimePickerFromDate.Value = Today
        ' Customer and number are set and To is a day before From. The refusal shows the date
        ' check runs before the value check.
        Form.DateTimePickerToDate.Value = Today.AddDays(-1)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("From date should be less than To date;"))
        ' Thirty days ahead passes the date check, leaving only the empty value to be refused.
        Form.DateTimePickerToDate.Value = Today.AddDays(30)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Contract Value;"))
        Form.TextBoxValue.Text = "12500"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Active is expected as Y with CheckBoxActive untouched, and the company as gblCompId.
        Assert.That(Stored(), [Is].EqualTo(Customer & "," & No & "," & Today.ToString("dd/MM/yyyy") & "," & Today.AddDays(30).ToString("dd/MM/yyyy") & ",12500.0000,Y," & gblCompId & ",numbered"))

        ' A second contract with the same number, even with a value of 100, must be refused
        ' because the company already has that number.
        ClickToolbar(Form, "Add")
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, Name)
        Form.TextBoxContractNo.Text = No
        Form.TextBoxValue.Text = "100"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Contract No Already Exists;"))
        ClickToolbar(Form, "Mode")
        Form.Dispose()

        frmLogin.FMain.MnuItemContractDetails.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormContractMaster).Single()
        ' The search is driven by the customer name. After Help, TextBoxCustomer.Tag is expected
        ' to hold the customer's id.
        Form.TextBoxCustomer.Text = Name
        ClickToolbar(Form, "Help")
        Assert.That(Form.TextBoxContractNo.Text & "," & Form.TextBoxValue.Text & "," & Form.DateTimePickerToDate.Value.Date.ToString("dd/MM/yyyy") & "," & Form.TextBoxCustomer.Tag,
                    [Is].EqualTo(No & ",12500.00," & Today.AddDays(30).ToString("dd/MM/yyyy") & "," & Customer), "found again")
        ClickToolbar(Form, "Edit")
        Form.TextBoxValue.Text = "15000"
        Form.CheckBoxActive.Checked = False
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Only the value and the Active flag are checked here. The count below proves the edit
        ' changed the one row rather than adding a second, and that the refused duplicate added
        ' nothing.
        Assert.That(Stored(), Does.Contain(",15000.0000,N,"), "the same contract, edited")
        Assert.That(Rows("select count(*) from ELMEVEX_ContractDetails where Customer_id=" & Customer), [Is].EqualTo("1"))

        ' The contract is found again before Delete so that Delete acts on a loaded record.
        Form.TextBoxCustomer.Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        Form.Dispose()
        ' The customer row is removed after its contract, which Stored has just shown is gone.
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Customer & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ReopenedWithADeniedRight()
        ClientSession.InMessageLoop(AddressOf ReopenJob)
    End Sub

    ' Contract Details clicked again while its window is open, Delete denied: the open window comes back, no message.
    Private Shared Sub ReopenJob()
        ' One Where serves both updates, so the restore in Finally touches exactly the rows that
        ' were denied.
        Dim Where = " where UserId=1 and MenuName='MnuItemContractDetails'"
        Rows("update tblUserRights set Del='N'" & Where & " returning Del")
        ' Finally puts Del back to Y even when LogIn or an assertion fails, so later tests do not
        ' run with the right denied.
        Try
            LogIn()
            ' Both clicks run inside one Answering, so a message raised by either click would show
            ' up in Messages.
            Answering(Sub()
                          frmLogin.FMain.MnuItemContractDetails.PerformClick()
                          frmLogin.FMain.MnuItemContractDetails.PerformClick()
                      End Sub)
            Assert.That(Messages, [Is].Empty)
            ' A count of one shows the second click brought back the open window instead of
            ' opening another.
            Assert.That(frmLogin.FMain.MdiChildren.OfType(Of FormContractMaster).Count(), [Is].EqualTo(1))
        Finally
            Rows("update tblUserRights set Del='Y'" & Where & " returning Del")
        End Try
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
