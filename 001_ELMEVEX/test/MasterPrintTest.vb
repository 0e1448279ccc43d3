' The master print job: a saved supplier, found again, printed through USP_SUPPLIER_MASTER_RDLCPRINT into the
' report viewer; with no supplier loaded the print lists every supplier of the company.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class MasterPrintTest

    ''' <summary>Prints from the form; returns the rows of the viewer's data table as "id,name" and closes the viewer.</summary>
    Private Shared Function Printed(ByVal Form As Form) As String
        ClickToolbar(Form, "Print")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Source = Viewer.ReportViewer1.LocalReport.DataSources.Single()
        Assert.That(Source.Name, [Is].EqualTo("SupplierMasterPrint_USP_SUPPLIER_MASTER_RDLCPRINT"))
        Viewer.Dispose()
        Return String.Join(";", Source.Value.Rows.Cast(Of DataRow).Select(Function(r) r("Supplier_Id") & "," & r("Supplier_Name")))
    End Function

    <Test>
    Public Sub SavedSupplierPrintedAloneOrWithAll()
        ClientSession.InMessageLoop(AddressOf PrintJob)
    End Sub

    Private Shared Sub PrintJob()
        LogIn()
        frmLogin.FMain.VendorToolStripMenuItem.PerformClick()
        Dim Form As Form = frmLogin.FMain.MdiChildren.OfType(Of FormSupplierMaster).Single()
        Dim Name = "Printed " & Now.Ticks, Box = CType(Form.Controls.Find("TextboxName", True).First(), TextBox)
        ClickToolbar(Form, "Add")
        Box.Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))

        Box.Text = Name
        ClickToolbar(Form, "Help")
        Dim Id = Val(CType(Form.Controls.Find("TextBoxCode", True).First(), TextBox).Tag)
        Assert.That(Printed(Form), [Is].EqualTo(Id & "," & Name), "the loaded supplier alone")

        ClickToolbar(Form, "Mode")
        Dim All = Printed(Form)
        Assert.That(All.Split(";"c), Has.Member(Id & "," & Name))
        Assert.That(All.Split(";"c).Length, [Is].EqualTo(CInt(Rows("select count(*) from ELMEVEX_SUPPLIER_MST where Company_Id=" & gblCompId))), "every supplier of the company")
        Box.Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
