' The collection slip job: Masters > Collection Slip opens the payment collection slip screen (FormPaymentCollection, as
' its shortcut does); a slip for a customer's branch is saved through PaymentCollectionSave, found again through
' ELMEVEX_PaymentCollectionHelp, edited and deleted; a slip without a branch is refused.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Logs in, creates a customer ledger and a branch for it directly in the database, then drives the
''' collection slip screen. A save without a branch is refused; then come a full save, a search by
''' slip number, a print, an edit and a delete. Rows checks each step against
''' ELMEVEXPaymentCollectionSlip. At the end the branch and then the customer are removed.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CollectionSlipTest

    <Test>
    Public Sub SlipSavedFoundRefused()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "CS Cust " & Now.Ticks, BranchName = "CS Branch " & Now.Ticks
        Dim Cust = ReceiptTest.NewLedger(Name)
        ' max+1 gives the next id (1 on an empty table), and returning makes Rows hand the new
        ' Branch_Id back as text.
        Dim Branch = Rows("insert into ELMEVEX_BRANCH_MST (Branch_Id,Customer_Id,Branch_Code,Branch_Name,Contact_Person) select coalesce(max(Branch_Id),0)+1," & Cust & ",'1','" & BranchName & "','' from ELMEVEX_BRANCH_MST returning Branch_Id")

        Answering(Sub() frmLogin.FMain.MenuItemCollectionSlip.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentCollection).Single()
        ClickToolbar(Form, "Add")
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, Name)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Branch;"))
        ReceiptTest.EnterLedger(Form.TextBoxBranch, BranchName)
        Form.TextBoxRemarks.Text = "collect March dues"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Stored = Rows("select PCSId,PCSNo,CustomerId,Remarks,CompanyId from ELMEVEXPaymentCollectionSlip where BranchId=" & Branch)
        ' The second field is the slip number and must be positive; the customer and company must
        ' match this run's ledger and login.
        Assert.That(Stored, Does.Match("^\d+,[1-9]\d*," & Cust & ",collect March dues," & gblCompId & "$"))

        Form.TextBoxSlipNo.Text = Stored.Split(","c)(1)
        ClickToolbar(Form, "Help")
        Assert.That(Form.TextBoxCustomer.Text & "," & Form.TextBoxBranch.Text & "," & Form.TextBoxRemarks.Text, [Is].EqualTo(Name & "," & BranchName & ",collect March dues"), "found again")
        Assert.That(PrintedRows(Form, "PaymentCollection_Print_USP_PaymentCollection_RdlcPrint", "Customer_Name", "Branch_Name", "Remarks"), [Is].EqualTo(Name & "," & BranchName & ",collect March dues"), "printed")
        ClickToolbar(Form, "Edit")
        Form.TextBoxRemarks.Text = "collect April dues"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The edit kept the same PCSId; only the remarks changed.
        Assert.That(Rows("select Remarks from ELMEVEXPaymentCollectionSlip where PCSId=" & Stored.Split(","c)(0)), [Is].EqualTo("collect April dues"))
        ' The slip is searched again so that Delete acts on the loaded slip.
        Form.TextBoxSlipNo.Text = Stored.Split(","c)(1)
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows("select 1 from ELMEVEXPaymentCollectionSlip where PCSId=" & Stored.Split(","c)(0)), [Is].Empty)
        Form.Dispose()
        ' The branch goes first, since it names the customer through Customer_Id.
        Rows("delete from ELMEVEX_BRANCH_MST where Branch_Id=" & Branch & " returning Branch_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Cust & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
