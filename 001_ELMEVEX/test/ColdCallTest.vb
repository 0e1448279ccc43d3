' The cold call job: CRM > Cold Call opens FormColdCall, which saves through ColdCallSave into ELMEVEX_CRM_COLD_CALL,
' finds a call again through ELMEVEX_COLD_CALL_Help (frmHelp, by customer name) and prints it (USP_COLD_CALL_RDLCPRINT).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Logs in, opens the cold call screen from its menu and takes one call through refused saves, a
''' save, a search on a freshly opened screen, an edit, a print and a delete. Every toolbar press
''' goes through ClickToolbar, so each assert on Messages sees exactly the boxes that press showed.
''' Stored reads the row back by the run's unique customer name, which ties each screen action to
''' what the database holds.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ColdCallTest

    <Test>
    Public Sub ColdCallNewFindEditPrintDelete()
        ClientSession.InMessageLoop(AddressOf ColdCallJob)
    End Sub

    Private Shared Sub ColdCallJob()
        LogIn()
        frmLogin.FMain.MenuItemColdCall.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormColdCall).Single()
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        Dim Name = "Cold call " & Now.Ticks
        Dim Stored As Func(Of String) = Function() Rows("select CALL_ID,CONTACT_PERSON,MOBILE,CUSTOMER_STATUS,CALL_DESC from ELMEVEX_CRM_COLD_CALL where CUSTOMER_NAME='" & Name & "'")

        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Customer Name;"))
        Box("TextBoxCustomerName").Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Phone or Mobile No;"))
        Box("TextBoxContactPerson").Text = "Ravi"
        Box("TextBoxMobile").Text = "9876543210"
        Box("TextBoxCallDesc").Text = "Asked for a demo"
        ' Registration type at index 0 demands a GSTIN, which this call lacks; index 1 lets the
        ' save through.
        CType(Form.Controls.Find("CmbRegType", True).First(), ComboBox).SelectedIndex = 0
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the 15 digit GSTIN;"), "a registered party needs its GSTIN")
        CType(Form.Controls.Find("CmbRegType", True).First(), ComboBox).SelectedIndex = 1
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored()
        ' The pattern is anchored, so a second row would add a ";" and fail; the leading id must
        ' be numeric.
        Assert.That(Row, Does.Match("^\d+,Ravi,9876543210,Active,Asked for a demo$"), "one row, with an id given by the server")

        ' The screen is reopened so the search fills an empty screen from stored data.
        Form.Dispose()
        frmLogin.FMain.MenuItemColdCall.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormColdCall).Single()
        Box("TextBoxCustomerName").Text = Name
        ClickToolbar(Form, "Help")
        Assert.That(Box("TextBoxCustomerName").Tag & "," & Box("TextBoxContactPerson").Text, [Is].EqualTo(Row.Split(","c)(0) & ",Ravi"), "found again by the help")
        ClickToolbar(Form, "Edit")
        CType(Form.Controls.Find("CmbStatus", True).First(), ComboBox).SelectedIndex = 1
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Only the status differs from the first read, so the edit kept the same row and id.
        Assert.That(Stored(), [Is].EqualTo(Row.Replace(",Active,", ",InActive,")))

        Box("TextBoxCustomerName").Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Print")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Last()
        Dim Printed = CType(Viewer.ReportViewer1.LocalReport.DataSources(0).Value, DataTable)
        Assert.That(Printed.Rows.Count & "," & Printed.Rows(0)("CUSTOMER_NAME") & "," & Printed.Rows(0)("CALL_DESC"), [Is].EqualTo("1," & Name & ",Asked for a demo"))
        Viewer.Dispose()
        ClickToolbar(Form, "Delete")
        ' The confirm box is answered Yes, and then the deletion is reported.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
