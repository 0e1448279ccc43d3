' Reports > Dispatch Status opens FormDispatchStatus (Tag "R"): each delivery note of the dispatches dated in the range,
' Pending until a delivery notification reports it Delivered (with that notification's number and date).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DispatchStatusTest

    <Test>
    Public Sub NotesOfTheDispatchesByStatus()
        ClientSession.InMessageLoop(AddressOf StatusJob)
    End Sub

    Private Shared Sub StatusJob()
        LogIn()
        Dim Name = "DS " & Now.Ticks, Party = SalesOrderTest.NewCustomer(Name)
        ' A driver with only id and name, which the status grid shows.
        Dim Driver = Rows("insert into ELMEVEX_Driver_Mst (Driver_ID,Driver_Name) select coalesce(max(Driver_ID),0)+1,'" & Name & " drv' from ELMEVEX_Driver_Mst returning Driver_ID")
        ' The dispatch gets a fixed day of its own, far from the current one, so the date range
        ' below catches little else. It returns "id,number".
        Dim Dis = Rows("insert into ELMEVEX_DISPATCH_ADC_HDR (Dispatch_Id,Dispatch_No,Dis_Date,UserID,Company_Id) select coalesce(max(Dispatch_Id),0)+1,0,'20010203'," & Driver & "," & gblCompId &
                       " from ELMEVEX_DISPATCH_ADC_HDR returning Dispatch_Id,Dispatch_No").Split(","c)
        ' A notification dated the day after the dispatch. Its number and date appear on the
        ' delivered row.
        Dim Nfy = Rows("insert into ELMEVEX_DELIVERY_NFY_HEADER (Dc_Nfy_Id,Dc_Nfy_No,Dc_Nfy_Date,Company_Id) select coalesce(max(Dc_Nfy_Id),0)+1,0,'20010204'," & gblCompId &
                       " from ELMEVEX_DELIVERY_NFY_HEADER returning Dc_Nfy_Id,Dc_Nfy_No").Split(","c)
        ' Two dispatch lines in one insert. Both read the same max, so their ids are m+1 and m+2.
        ' Note 501 carries the notification; note 502 has 0 and is still pending.
        Rows("insert into ELMEVEX_DISPATCH_ADC_DTL (Dispatch_Dtl_Id,Dispatch_Id,DC_Id,DC_No,Customer_ID,Total_Qty,DC_NFY_ID) select m+1," & Dis(0) & ",0,501," & Party & ",2," & Nfy(0) &
             " from (select coalesce(max(Dispatch_Dtl_Id),0) m from ELMEVEX_DISPATCH_ADC_DTL) x union all select m+2," & Dis(0) & ",0,502," & Party & ",3,0 from (select coalesce(max(Dispatch_Dtl_Id),0) m from ELMEVEX_DISPATCH_ADC_DTL) x returning Dispatch_Dtl_Id")
        ' Expected grid rows: dispatch number, date as shown by the grid, driver, note, customer,
        ' quantity and status. The delivered row adds the notification's number and date; the
        ' pending row leaves them empty.
        Dim Delivered = Dis(1) & ",03/02/2001," & Name & " drv,501," & Name & ",2.00,Delivered," & Nfy(1) & ",04/02/2001"
        Dim Pending = Dis(1) & ",03/02/2001," & Name & " drv,502," & Name & ",3.00,Pending,,"
        ' Only grid rows whose customer field is exactly this run's name are kept, so other data
        ' in the same range does not disturb the checks.
        Dim Mine = Function(F As FormDispatchStatus) String.Join(";", DebitCreditReportTest.GridText(F.GridDtls).Split(";"c).Where(Function(r) r.Contains("," & Name & ",")))

        frmLogin.FMain.Menudis.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDispatchStatus).Single()
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        Form.DateTimePickerFromDate.Value = #2/3/2001# : Form.DateTimePickerToDate.Value = #2/3/2001#
        Answering(Sub() Form.ButtonLoad.PerformClick())
        ' The load must show no message and list the delivered note before the pending one.
        Assert.That(Messages & Mine(Form), [Is].EqualTo(Delivered & ";" & Pending), "both notes of the dispatch")
        Form.ComboBoxStatus.Text = "Pending"
        Answering(Sub() Form.ButtonLoad.PerformClick())
        ' With the status set to Pending, only note 502 remains.
        Assert.That(Mine(Form), [Is].EqualTo(Pending), "only the note not yet delivered")

        ' The from date is now a day after the to date, which must be refused.
        Form.DateTimePickerFromDate.Value = #2/4/2001#
        Answering(Sub() Form.ButtonLoad.PerformClick())
        Assert.That(Messages, [Is].EqualTo("From date should not be greater than To date;"))
        Form.ButtonCancel.PerformClick()
        ' The range now covers only the day before the dispatch, where nothing was dispatched.
        Form.DateTimePickerFromDate.Value = #2/2/2001# : Form.DateTimePickerToDate.Value = #2/2/2001#
        Answering(Sub() Form.ButtonLoad.PerformClick())
        Assert.That(Messages & Form.GridDtls.Rows.Count, [Is].EqualTo("Records Not Found;0"), "no dispatch that day")

        Form.Dispose()
        ' Lines are removed before their header, then the notification, the driver and the
        ' customer, so no test rows stay behind.
        Rows("delete from ELMEVEX_DISPATCH_ADC_DTL where Dispatch_Id=" & Dis(0) & " returning Dispatch_Id")
        Rows("delete from ELMEVEX_DISPATCH_ADC_HDR where Dispatch_Id=" & Dis(0) & " returning Dispatch_Id")
        Rows("delete from ELMEVEX_DELIVERY_NFY_HEADER where Dc_Nfy_Id=" & Nfy(0) & " returning Dc_Nfy_Id")
        Rows("delete from ELMEVEX_Driver_Mst where Driver_ID=" & Driver & " returning Driver_ID")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Party & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
