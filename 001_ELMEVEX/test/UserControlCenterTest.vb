' Admin > User Control Center opens FormUserControlCenter: the test's own user ticked for the login's branch and saved
' through UserPARAMETERSSave into ELMEVEX_USER_PARAMETERS_MST, shown ticked again (RetUserParameters), then unticked;
' a save before Edit, or with no user ticked, is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class UserControlCenterTest

    <Test>
    Public Sub UserTickedSavedShownUnticked()
        ClientSession.InMessageLoop(AddressOf UserControlJob)
    End Sub

    Private Shared Sub UserControlJob()
        LogIn()
        ' Concatenation binds after Mod, so the code is "ucc" followed by the ticks modulo 10^8,
        ' at most eight digits.
        Dim Code = "ucc" & Now.Ticks Mod 100000000
        ' The user is inserted straight into the table with an id one above the maximum; returning
        ' gives the id used in every later query.
        Dim Id = Rows("insert into ELMEVEX_User_Mst (User_Id,User_Code,User_Name,User_Active,Special_User) select max(User_Id)+1,'" & Code & "','Branch User','Y','N' from ELMEVEX_User_Mst returning User_Id")
        ' Stored reads the Active flag for the login's company and branch and for this user.
        Dim Stored = Function() Rows("select Active from ELMEVEX_USER_PARAMETERS_MST where Company_Id=" & gblCompId & " and Branch_ID=" & gblBranchId & " and User_Id=" & Id)
        frmLogin.FMain.MenuItemUserControlCenter.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormUserControlCenter).Single()
        ' Row finds the user by code in cell 1; cell 3 holds the tick.
        Dim Row = Function() Form.GridUsers.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = Code)
        Assert.That(Row().Cells(3).Value, [Is].False)
        ' Without Edit the save is refused.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Click Edit to change the users;"))
        ClickToolbar(Form, "Edit")
        ' With every row unticked, the save is refused for having no user.
        For Each R As DataGridViewRow In Form.GridUsers.Rows
            R.Cells(3).Value = False
        Next
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Users;"))
        Row().Cells(3).Value = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo("Y"))
        Form.Dispose()

        frmLogin.FMain.MenuItemUserControlCenter.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormUserControlCenter).Single()
        Assert.That(Row().Cells(3).Value, [Is].True, "shown ticked again")
        ClickToolbar(Form, "Edit")
        Row().Cells(3).Value = False
        ' admin is ticked so that one user stays selected, which the save requires; this user's
        ' row is then stored as N.
        Form.GridUsers.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "admin").Cells(3).Value = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo("N"))
        Form.Dispose()
        ' The parameter row is deleted before the user it refers to.
        Rows("delete from ELMEVEX_USER_PARAMETERS_MST where User_Id=" & Id & " returning User_Id")
        Rows("delete from ELMEVEX_User_Mst where User_Id=" & Id & " returning User_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
