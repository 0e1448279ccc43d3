' The Update Ewaybill Details job: GST > Update Ewaybill Details opens FormEwayBillDetails (Tag UpdateEwb); a sales bill is
' found by the e-way help (F2 in the bill number) and its transport details are stored in its EwbDtls row
' (USP_SalesBill_Ewaybill_Update). The e-way bill screen opens the same form (Tag FormEwayBillDetails) for the bill Eid.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' STA, as Windows Forms controls need.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class EwayBillDetailsTest

    ''' <summary>A new customer and a sales bill of it (this company, net 1180, a unique number, no transport details yet),
    ''' with its e-way rows as the e-invoice/e-way screens find them; returns "id,number".</summary>
    Public Shared Function NewBill() As String
        ' Ticks Mod 9000000000 plus 1000000000 gives ten digits, 1000000000 to 9999999999.
        Dim No = (Now.Ticks Mod 9000000000L) + 1000000000L
        ' Named with No, so the bill's customer is told apart from others.
        Dim Cust = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common) select coalesce(max(Customer_Id),0)+1,'Eway Cust " & No & "'," &
                        gblCompId & ",'Y',1 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Dim Id = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Type,Fiscal_Year,Sales_Bill_Date,Company_Id,Customer_Id,Net_Amount,Cancellation)" &
                      " select coalesce(max(Sales_Bill_Id),0)+1," & No & ",'R','T10','" & Today.ToString("yyyyMMdd") & "'," & gblCompId & "," & Cust & ",1180,'N' from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        ' Inserted only when missing, so another call for the same id does not double the INV row.
        Rows("insert into TBL_SALES_E_Invoice_E_WAY (SalesBillId,InvType) select " & Id & ",'INV' where not exists (select 1 from TBL_SALES_E_Invoice_E_WAY where SalesBillId=" & Id & " and InvType='INV')")
        ' Upserted on Sales_Bill_Id: blank transport, mode and type 'Select', distance 0, so the
        ' bill starts with no details.
        Rows("insert into EwbDtls (Sales_Bill_Id,TransId,TransName,TransMode,Distance,TransDocNo,TransDocDt,VehNo,VehType) values (" & Id & ",'','','Select',0,'','" & Today.ToString("yyyyMMdd") & "','','Select')" &
             " on conflict (Sales_Bill_Id) do update set TransId=excluded.TransId,TransName=excluded.TransName,TransMode=excluded.TransMode,Distance=excluded.Distance," &
             "TransDocNo=excluded.TransDocNo,TransDocDt=excluded.TransDocDt,VehNo=excluded.VehNo,VehType=excluded.VehType")
        ' Callers split "id,number" on the comma.
        Return Id & "," & No
    End Function

    Public Shared Function Find(Of T As Control)(ByVal Form As Form, ByVal Name As String) As T
        ' First throws when no control has the name; CType throws when it is not a T.
        Return CType(Form.Controls.Find(Name, True).First(), T)
    End Function

    ''' <summary>F2 in the bill number box, as the user presses it.</summary>
    Public Shared Sub PressF2(ByVal Box As TextBox)
        ' OnKeyDown is protected, hence reflection.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.F2)})
    End Sub

    Private Shared Sub ClickSave(ByVal Form As Form)
        ' Answering closes the boxes the save raises, their texts collected in Messages.
        ClientSession.Answering(Sub() Find(Of Button)(Form, "ButtonSave").PerformClick())
    End Sub

    <Test>
    Public Sub BillFoundRoadDetailsCheckedAndStored()
        ClientSession.InMessageLoop(AddressOf MenuJob)
    End Sub

    Private Shared Sub MenuJob()
        LogIn()
        ' Bill(0) is the id, Bill(1) the number.
        Dim Bill = NewBill().Split(","c)
        frmLogin.FMain.MenuEwbDetails.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormEwayBillDetails).Single()
        ' Saving with no bill is refused first.
        ClickSave(Form)
        Assert.That(Messages, [Is].EqualTo("Please Select the Bill No;"))

        Find(Of TextBox)(Form, "TextBoxBillNo").Text = Bill(1)
        ' F2 on the typed number opens the e-way help, which fills the bill's customer.
        ClientSession.Answering(Sub() PressF2(Find(Of TextBox)(Form, "TextBoxBillNo")))
        Assert.That(Find(Of TextBox)(Form, "TextBoxCustomer").Text, [Is].EqualTo("Eway Cust " & Bill(1)), "the bill found by the e-way help")
        ' Road asks for distance, vehicle number and vehicle type, in that order, before the date
        ' is checked.
        Find(Of ComboBox)(Form, "txtboxtransmode").Text = "Road"
        ClickSave(Form)
        Assert.That(Messages, [Is].EqualTo("Please Enter the Distance for E way bill;"))
        Find(Of TextBox)(Form, "txtboxdistance").Text = "120"
        ClickSave(Form)
        Assert.That(Messages, [Is].EqualTo("Please Enter the Vehicle No for E way bill;"))
        Find(Of TextBox)(Form, "txtboxvehicleno").Text = "TN01AB1234"
        ClickSave(Form)
        Assert.That(Messages, [Is].EqualTo("Please select the Vehicle type for E way bill;"))
        ' Index 1 is stored as R.
        Find(Of ComboBox)(Form, "txtboxvehicletype").SelectedIndex = 1
        ' Tomorrow is refused; today is accepted.
        Find(Of DateTimePicker)(Form, "Dtptrans").Value = Today.AddDays(1)
        ClickSave(Form)
        Assert.That(Messages, [Is].EqualTo("Future Trans Doc Date Not Allowed;"))
        Find(Of DateTimePicker)(Form, "Dtptrans").Value = Today
        ClickSave(Form)
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Road stored as 1, distance to four places, date as yyyyMMdd (convert style 112).
        Dim Stored = "1,120.0000,TN01AB1234,R," & Today.ToString("yyyyMMdd")
        Assert.That(Rows("select TransMode,Distance,VehNo,VehType,convert(varchar(8),TransDocDt,112) from EwbDtls where Sales_Bill_Id=" & Bill(0)), [Is].EqualTo(Stored))
        ' Opened from the menu, the form clears itself for the next bill.
        Assert.That(Find(Of TextBox)(Form, "TextBoxBillNo").Text, [Is].Empty, "cleared for the next bill")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub OpenedForTheEwayBillBillRailDetailsStored()
        ClientSession.InMessageLoop(AddressOf FromEwayJob)
    End Sub

    ' As SalesEwayGenerateoldReport.EwaybillDetails opens it for a bill with no distance.
    Private Shared Sub FromEwayJob()
        LogIn()
        Dim Bill = NewBill().Split(","c)
        Dim Form As New FormEwayBillDetails
        ' Tag and Eid are set before Show, since the bill Eid is loaded when the form is shown.
        Form.Tag = "FormEwayBillDetails"
        Eid = CLng(Bill(0))
        ClientSession.Answering(Sub() Form.Show())
        ' Loading raises no message.
        Assert.That(Messages, [Is].Empty)
        Assert.That(Find(Of TextBox)(Form, "TextBoxBillNo").Text, [Is].EqualTo(Bill(1)), "the bill Eid loaded")
        ' Rail asks for the document number, not the vehicle.
        Find(Of ComboBox)(Form, "txtboxtransmode").Text = "Rail"
        Find(Of TextBox)(Form, "txtboxdistance").Text = "640"
        ClickSave(Form)
        Assert.That(Messages, [Is].EqualTo("Please Enter the Doc No for E way bill;"))
        Find(Of TextBox)(Form, "txtboxdocno").Text = "RR-77"
        Find(Of TextBox)(Form, "txtboxtransname").Text = "Rail Carriers"
        ClickSave(Form)
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Opened this way the form closes on save, where from the menu it only clears.
        Assert.That(Form.IsDisposed, [Is].True, "closed once saved")
        ' Rail stored as 2, distance 640.0000.
        Assert.That(Rows("select TransMode,Distance,TransDocNo,TransName from EwbDtls where Sales_Bill_Id=" & Bill(0)), [Is].EqualTo("2,640.0000,RR-77,Rail Carriers"), "Rail saved as its portal code")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
