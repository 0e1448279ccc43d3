' The dealer commission job: Masters > Dealer Commission opens FormDealerCommission, which saves a dealer's
' commission and targets for a year through DealerSaveCom into ELMEVEX_SalesManComm_MST and finds them again
' through ELMEVEX_DealerHelp (ELMEVEX_Dealer_COMMISSION, the same rows) on Search; the dealer is a customer of Type
' Dealer, picked by ELMEVEX_CustomerHelp.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs on a single-threaded apartment because the jobs drive WinForms forms and their
''' controls.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DealerCommissionTest

    <Test>
    Public Sub CommissionNewFoundAgainAndDuplicateRefused()
        ClientSession.InMessageLoop(AddressOf CommissionJob)
    End Sub

    Private Shared Sub CommissionJob()
        LogIn()
        Dim Name = "Dealer " & Now.Ticks
        ' The new dealer's id is the current maximum plus 1, or 1 on an empty table. It is stored
        ' with Type 'Dealer' so that the customer help can pick it, and the id comes back as text.
        Dim DealerId = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Type,Active,Common) select coalesce(max(Customer_Id),0)+1,'" & Name & "','Dealer','Y','1' from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        ' Stored re-reads the dealer's commission rows on each call. This lets the failed second
        ' save be checked against the row kept from the first save.
        Dim Stored As Func(Of String) = Function() Rows("select COMMISSION_ID,YEAR,COMMISSION_BY,COMMISSION_PERCENTAGE,COMMISSION_AMOUNT,QUARTERLY_TARGET_ONE,QUARTERLY_TARGET_FOUR,YEARLY_TARGET from ELMEVEX_SalesManComm_MST where SALES_MAN_ID=" & DealerId)

        frmLogin.FMain.MenuItemDealerCommission.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDealerCommission).Single()
        ' The search goes through nested containers (True) and takes the first match by name;
        ' First throws if no control has that name.
        Dim Find As Func(Of String, Control) = Function(n) Form.Controls.Find(n, True).First()
        ' F2 calls the protected OnKeyDown through reflection with Keys.F2 on txtSalesMan. This
        ' raises the form's KeyDown handling as a key press would, inside Answering so any message
        ' box is taken.
        Dim F2 As Action = Sub() Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find("txtSalesMan"), {New KeyEventArgs(Keys.F2)}))
        Dim Quarters As Action(Of String) = Sub(v)
                                                 ' The same value goes into all four quarterly target
                                                 ' boxes.
                                                 For Each n In {"QuartFirst", "QuartSecond", "QuartThird", "QuartFourth"} : Find(n).Text = v : Next
                                             End Sub

        ClickToolbar(Form, "Add")
        Find("txtSalesMan").Text = Name
        F2()
        ' The picked dealer's id is kept in the Tag. Val turns the id text returned by Rows into a
        ' number so that the two compare.
        Assert.That(Find("txtSalesMan").Tag, [Is].EqualTo(Val(DealerId)), "the dealer picked by the customer help")
        CType(Find("Yearly"), ComboBox).SelectedItem = "2026"
        CType(Find("RadiobuttonQuarterly"), RadioButton).Checked = True
        Quarters("250000") : Find("CommAmt").Text = "1500"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored()
        ' Expected fields: any server id, year 2026, Quarterly, percentage 0, amount 1500, the
        ' first and fourth quarterly targets 250000, and a yearly target of 0. The optional
        ' decimal tail accepts either numeric format.
        Assert.That(Row, Does.Match("^\d+,2026,Quarterly,0(\.0+)?,1500(\.0+)?,250000,250000,0$"), "one row, with an id given by the server")
        Find("txtSalesMan").Text = Name
        ' Help with the dealer's name in txtSalesMan is the Search that loads the saved row back
        ' into the form.
        ClickToolbar(Form, "Help")
        ' Messages is put in front, so any message shown by the search makes the match fail.
        Assert.That(Messages & Find("txtSalesMan").Tag & "," & Find("Yearly").Text & "," & Find("QuartFourth").Text & "," & Find("CommAmt").Text,
                    [Is].EqualTo(DealerId & ",2026,250000,1500"), "found again by Search")

        ClickToolbar(Form, "Add")
        Find("txtSalesMan").Text = Name
        F2()
        ' Choosing the same year for the same dealer is where the duplicate is detected, so the
        ' selection itself runs inside Answering.
        Answering(Sub() CType(Find("Yearly"), ComboBox).SelectedItem = "2026")
        Assert.That(Messages, [Is].EqualTo("Record is found for the salesman for the year;"), "one commission per dealer and year")
        CType(Find("RadioButtonYearly"), RadioButton).Checked = True
        Find("YearlyTarget").Text = "900000" : Find("CommPercent").Text = "2"
        ClickToolbar(Form, "Save")
        ' After the duplicate warning the save is refused for want of a year.
        Assert.That(Messages, [Is].EqualTo("Please Select Year ;"))
        ' The refused save must leave the stored row exactly as the first save wrote it.
        Assert.That(Stored(), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")

        ' Commission rows go before the dealer they refer to.
        Rows("delete from ELMEVEX_SalesManComm_MST where SALES_MAN_ID=" & DealerId)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & DealerId)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub EditKeepsTheLoadedTargets()
        ClientSession.InMessageLoop(AddressOf EditJob)
    End Sub

    Private Shared Sub EditJob()
        LogIn()
        Dim Name = "Edited Dealer " & Now.Ticks
        ' Same dealer setup as the first job, with its own tick-stamped name.
        Dim DealerId = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Type,Active,Common) select coalesce(max(Customer_Id),0)+1,'" & Name & "','Dealer','Y','1' from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        frmLogin.FMain.MenuItemDealerCommission.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDealerCommission).Single()
        Dim Find As Func(Of String, Control) = Function(n) Form.Controls.Find(n, True).First()
        ClickToolbar(Form, "Add")
        Find("txtSalesMan").Text = Name
        ' The inline form of the F2 press above, made without the helper.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find("txtSalesMan"), {New KeyEventArgs(Keys.F2)}))
        CType(Find("Yearly"), ComboBox).SelectedItem = "2026"
        ' Half-yearly mode with targets 400000 and 600000 at 2 percent.
        CType(Find("RadioButtonHalfYearly"), RadioButton).Checked = True
        Find("HalfYearlyFirst").Text = "400000" : Find("HalfYearlySecond").Text = "600000" : Find("CommPercent").Text = "2"
        ClickToolbar(Form, "Save")
        Find("txtSalesMan").Text = Name
        ' Searching loads the saved row, so that Edit works on what is stored.
        ClickToolbar(Form, "Help")

        ClickToolbar(Form, "Edit")
        ' Only the percentage changes; the targets stay as the search loaded them.
        Find("CommPercent").Text = "3"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The saved row must keep HalfYearly and both targets while the percentage becomes 3.
        Assert.That(Rows("select COMMISSION_BY,COMMISSION_PERCENTAGE,HALF_TARGET_ONE,HALF_TARGET_TWO from ELMEVEX_SalesManComm_MST where SALES_MAN_ID=" & DealerId),
                    Does.Match("^HalfYearly,3(\.0+)?,400000,600000$"), "the edit kept the targets it did not change")

        Rows("delete from ELMEVEX_SalesManComm_MST where SALES_MAN_ID=" & DealerId)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & DealerId)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
