' The invoice ageing slab job: Masters > Invoice Ageing Slab opens FormInvoiceAgeingSlab, which stores the day ranges
' of a slab type through AgingSlabSave (ELMEVEX_AgeingSlab_MST), finds them again, refuses a second new set and wrong
' ranges, replaces them on Edit and removes them through AgeingSlabDelete.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs on a single-threaded apartment, which Windows Forms controls need.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class InvoiceAgeingSlabTest

    Private Shared Function Grid(ByVal Form As Form) As DataGridView
        ' Find searches nested containers as well, and First throws if no grid of that name
        ' exists.
        Return CType(Form.Controls.Find("DataGridViewSlab", True).First(), DataGridView)
    End Function

    ''' <summary>The slabs shown in the grid as "from-to", joined by ",".</summary>
    Private Shared Function Shown(ByVal Form As Form) As String
        ' The new-row placeholder is skipped so only entered slabs count; cells 0 and 1 give from
        ' and to, e.g. "0-30,31-60".
        Return String.Join(",", Grid(Form).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "-" & r.Cells(1).Value))
    End Function

    Private Shared Function Stored() As String
        ' Rows are ordered by Slab_No, so the expected strings list slabs 1, 2 and 3 in turn.
        Return Rows("select Slab_No,From_Days,To_Days from ELMEVEX_AgeingSlab_MST where Slab_Type='Supplier' and Company_Id=" & gblCompId & " order by Slab_No")
    End Function

    <Test>
    Public Sub SlabsSavedFoundRefusedEditedDeleted()
        ClientSession.InMessageLoop(AddressOf SlabJob)
    End Sub

    Private Shared Sub SlabJob()
        LogIn()
        ' Any Supplier slabs of this company are removed first so that the first Add is not met by
        ' the "already exist" refusal asserted later.
        Call New WovenServ.WovenService().AgeingSlabDelete("Supplier", gblCompId)
        frmLogin.FMain.MenuItemInvoiceAgeSlab.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormInvoiceAgeingSlab).Single()
        Dim SlabType = CType(Form.Controls.Find("ComboBoxSlabType", True).First(), ComboBox)

        ClickToolbar(Form, "Add")
        SlabType.SelectedItem = "Supplier"
        ' The second slab starts at 20, inside 0-30, so this save is expected to be refused.
        Grid(Form).Rows.Add(0, 30) : Grid(Form).Rows.Add(20, 60)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("To Days Should Be Greater Than From Days;"), "overlapping ranges refused")
        ' From 31 directly follows 30, so 0-30 and 31-60 are accepted and stored as slabs 1 and 2.
        Grid(Form).Rows(1).Cells(0).Value = 31
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo("1,0,30;2,31,60"))

        ClickToolbar(Form, "Add")
        SlabType.SelectedItem = "Supplier"
        Grid(Form).Rows.Add(0, 45)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Slabs Already Exist for Supplier;"))
        ClickToolbar(Form, "Mode")

        ' Opening the form again from the menu makes the next check read the slabs from the
        ' database rather than from the grid left over.
        Form.Dispose()
        frmLogin.FMain.MenuItemInvoiceAgeSlab.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormInvoiceAgeingSlab).Single()
        CType(Form.Controls.Find("ComboBoxSlabType", True).First(), ComboBox).SelectedItem = "Supplier"
        ClickToolbar(Form, "Help")
        Assert.That(Shown(Form), [Is].EqualTo("0-30,31-60"), "found again")
        ClickToolbar(Form, "Edit")
        ' Edit keeps the two loaded rows and adds 61-90, so the save leaves three slabs numbered 1
        ' to 3.
        Grid(Form).Rows.Add(61, 90)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo("1,0,30;2,31,60;3,61,90"))

        CType(Form.Controls.Find("ComboBoxSlabType", True).First(), ComboBox).SelectedItem = "Supplier"
        ' The slabs are loaded again before Delete, which asks for confirmation first and then
        ' reports the record deleted.
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
