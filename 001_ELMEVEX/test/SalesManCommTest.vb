' The sales man commission job: Masters > Sales Man Commission opens FormSalesManComm, which saves a salesman's
' commission and targets for a year through SalesManSaveCom into ELMEVEX_SALES_MAN_COMMISSION and finds them again
' through ELMEVEX_SalesManCommHelp; the salesman is a user marked SalesMan, picked by ELMEVEX_UserHelp.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesManCommTest

    <Test>
    Public Sub CommissionNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf CommissionJob)
    End Sub

    Private Shared Sub CommissionJob()
        LogIn()
        Dim Name = "Salesman " & Now.Ticks
        ' The salesman is inserted directly with the next User_Id (max + 1, or 1 on an empty
        ' table) and flagged SalesMan = 'Y'; "returning" hands the new id back as the result.
        Dim UserId = Rows("insert into ELMEVEX_USER_MST (User_Id,User_Code,User_Name,User_Active,SalesMan) select coalesce(max(User_Id),0)+1,'SM7','" & Name & "','Y','Y' from ELMEVEX_USER_MST returning User_Id")
        ' Stored lists the commission columns in a fixed order, which the later row patterns and
        ' comparisons depend on.
        Dim Stored As Func(Of String) = Function() Rows("select COMMISSION_ID,YEAR,COMMISSION_BY,COMMISSION_PERCENTAGE,COMMISSION_AMOUNT,HALF_TARGET_ONE,HALF_TARGET_TWO,YEARLY_TARGET from ELMEVEX_SALES_MAN_COMMISSION where SALES_MAN_ID=" & UserId)

        frmLogin.FMain.MenuItemSalesManMaster.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesManComm).Single()
        Dim Find As Func(Of String, Control) = Function(n) Form.Controls.Find(n, True).First()
        ' F2 calls the protected Control.OnKeyDown through reflection on the salesman box, with an
        ' F2 key event, as a key press would.
        Dim F2 As Action = Sub() Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find("txtSalesMan"), {New KeyEventArgs(Keys.F2)}))

        ClickToolbar(Form, "Add")
        ' Saving straight after Add, with no salesman chosen, must be refused.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Sales Man ;"), "a commission needs its salesman")
        Find("txtSalesMan").Text = Name
        F2()
        ' Val returns a Double, so the Tag the user help sets must equal the new id as a number.
        Assert.That(Find("txtSalesMan").Tag, [Is].EqualTo(Val(UserId)), "the salesman picked by the user help")
        CType(Find("Yearly"), ComboBox).SelectedItem = "2026"
        CType(Find("RadioButtonHalfYearly"), RadioButton).Checked = True
        ' The half-yearly targets are 500000 and 600000 at 3 percent; the amount and the yearly
        ' target are not filled and are expected to be stored as 0.
        Find("HalfYearlyFirst").Text = "500000" : Find("HalfYearlySecond").Text = "600000" : Find("CommPercent").Text = "3"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored()
        ' Optional decimal tails accept 3 or 3.00 and 0 or 0.00, whatever scale the columns give.
        Assert.That(Row, Does.Match("^\d+,2026,HalfYearly,3(\.0+)?,0(\.0+)?,500000,600000,0$"), "one row, with an id given by the server")

        ' A second entry for the same salesman and year, now yearly, must be refused, and the
        ' stored row must stay unchanged.
        ClickToolbar(Form, "Add")
        Find("txtSalesMan").Text = Name
        F2()
        CType(Find("Yearly"), ComboBox).SelectedItem = "2026"
        CType(Find("RadioButtonYearly"), RadioButton).Checked = True
        Find("YearlyTarget").Text = "900000" : Find("CommAmt").Text = "1000"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record is found for the salesman for the year;"))
        Assert.That(Stored(), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        frmLogin.FMain.MenuItemSalesManMaster.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesManComm).Single()
        Find("txtSalesMan").Text = Name
        ClickToolbar(Form, "Help")
        ' The label's Tag is expected to hold the commission id, the first field of Row; the radio
        ' button's Boolean joins as "True".
        Assert.That(String.Join(",", Find("lblSalesMan").Tag, Find("txtSalesMan").Tag, Find("Yearly").Text, CType(Find("RadioButtonHalfYearly"), RadioButton).Checked, Find("CommPercent").Text, Find("HalfYearlyFirst").Text, Find("HalfYearlySecond").Text),
                    [Is].EqualTo(Row.Split(","c)(0) & "," & UserId & ",2026,True,3,500000,600000"), "found again by the help")
        ClickToolbar(Form, "Edit")
        Find("HalfYearlySecond").Text = "650000"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The edit must change only the second half-year target, 600000 to 650000.
        Assert.That(Stored(), [Is].EqualTo(Row.Replace("600000", "650000")))

        Find("txtSalesMan").Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        ' The salesman was inserted directly, not through a form, so it is deleted directly.
        Rows("delete from ELMEVEX_USER_MST where User_Id=" & UserId)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
