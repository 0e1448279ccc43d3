' Inventory > Delivery Notification opens FormDeliveryNotification: the notes of a dispatch are reported delivered,
' stored through Delivary_Notify_Save (the dispatch line is then closed); it is found again and deleted.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DeliveryNotificationTest

    <Test>
    Public Sub NotificationSavedClosesDispatchLine()
        ClientSession.InMessageLoop(AddressOf NotificationJob)
    End Sub

    Private Shared Sub NotificationJob()
        LogIn()
        Dim Name = "DN " & Now.Ticks
        ' NewNote answers "warehouse,product,note no". Index 2 is the number of a new note of 4.
        Dim Note = DeliveryReturnTest.NewNote(Name, 4).Split(","c)(2)
        Dim Driver = DispatchAdviceTest.NewDriver(Name)
        ' The note's header id and customer are looked up by its number within the company. ||
        ' joins them into one "id,customer" string.
        Dim DC = Rows("select Delivery_Chellan_Id||','||Customer_Id from ELMEVEX_Delivery_Chellan_Header where Company_Id=" & gblCompId & " and Delivery_Chellan_No=" & Note).Split(","c)
        ' A dispatch header with number 0 and the next id (max + 1), taken by the new driver for 4
        ' units. It returns "id,number".
        Dim Dispatch = Rows("insert into ELMEVEX_DISPATCH_ADC_HDR (Dispatch_Id,Dispatch_No,Dis_Date,UserID,Total_Qty,Company_Id) select coalesce(max(Dispatch_Id),0)+1,0,now()," &
                            Driver & ",4," & gblCompId & " from ELMEVEX_DISPATCH_ADC_HDR returning Dispatch_Id||','||Dispatch_No").Split(","c)
        ' One dispatch line carries the note, its customer and the 4 units. It has no notification
        ' yet, so it is open.
        Dim Line = Rows("insert into ELMEVEX_DISPATCH_ADC_DTL (Dispatch_Dtl_Id,Dispatch_Id,DC_Id,DC_No,Customer_ID,Total_Qty) select coalesce(max(Dispatch_Dtl_Id),0)+1," &
                        Dispatch(0) & "," & DC(0) & "," & Note & "," & DC(1) & ",4 from ELMEVEX_DISPATCH_ADC_DTL returning Dispatch_Dtl_Id")

        frmLogin.FMain.MnuDelivaryNfy.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDeliveryNotification).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Dispatch No;"), "no dispatch: refused")
        ' A Return in the dispatch number box loads the dispatch: its driver, its note and its
        ' total.
        Find("TextBoxDispatchNo").Text = Dispatch(1) : ItemReceiptTest.Press(Find("TextBoxDispatchNo"), Keys.Return)
        Grid.Row = 1 : Grid.Col = 2
        Assert.That(Find("TextBoxDriver").Text & "," & Grid.Text & "," & Find("TextBoxTotalQty").Text, [Is].EqualTo(Name & " driver," & Note & ",4.00"), "the dispatch's note")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Nfy = Find("TextBoxNfyNo").Text
        ' Val turns the shown notification number into a number for the SQL.
        ' L.DC_NFY_ID=H.Dc_Nfy_Id is true only when the dispatch line now points at the new
        ' notification.
        Assert.That(Rows("select H.TOT_QTY,L.DC_NFY_ID=H.Dc_Nfy_Id from ELMEVEX_DELIVERY_NFY_HEADER as H, ELMEVEX_DISPATCH_ADC_DTL as L where H.Company_Id=" & gblCompId &
                         " and H.Dc_Nfy_No=" & Val(Nfy) & " and L.Dispatch_Dtl_Id=" & Line), [Is].EqualTo("4.0000,true"), "stored; the dispatch line is closed")

        ClickToolbar(Form, "Mode")
        Find("TextBoxNfyNo").Text = Nfy
        ClickToolbar(Form, "Help")
        Grid.Row = 1 : Grid.Col = 2
        ' The notification, reloaded by its number, brings back its dispatch and its note line.
        Assert.That(Find("TextBoxDispatchNo").Text & "," & Grid.Text, [Is].EqualTo(Dispatch(1) & "," & Note), "the notification found again")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' After the delete, DC_NFY_ID on the dispatch line is 0 again, so the line counts as open.
        Assert.That(Rows("select DC_NFY_ID from ELMEVEX_DISPATCH_ADC_DTL where Dispatch_Dtl_Id=" & Line), [Is].EqualTo("0"), "deleted: the line is open again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
