' Inventory > Dispatch Advice opens FormDispatchAdvice: a driver takes a saved delivery note out, stored through
' DispatchSave (the note is then dispatched); a note already dispatched is refused, the dispatch is found again.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DispatchAdviceTest

    Friend Shared Function NewDriver(ByVal Name As String) As String
        ' A driver with code 0, contact 98400 and active 'Y', under the next id (max + 1). Its id
        ' is returned.
        Return Rows("insert into ELMEVEX_Driver_Mst (Driver_ID,Driver_code,Driver_Name,Driver_Contact_Number,Active) select coalesce(max(Driver_ID),0)+1,0,'" & Name &
                    " driver','98400','Y' from ELMEVEX_Driver_Mst returning Driver_ID")
    End Function

    <Test>
    Public Sub DispatchSavedFoundTwiceRefused()
        ClientSession.InMessageLoop(AddressOf DispatchJob)
    End Sub

    Private Shared Sub DispatchJob()
        LogIn()
        Dim Name = "DP " & Now.Ticks
        ' A note of 5, whose number is index 2 of NewNote's answer.
        Dim Note = DeliveryReturnTest.NewNote(Name, 5).Split(","c)(2)
        Dim Driver = NewDriver(Name)

        frmLogin.FMain.MnuDispatch.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDispatchAdvice).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        ' Entering the same driver and note is wrapped once, so the second call can try to
        ' dispatch the note again.
        Dim Enter = Sub()
                        ClickToolbar(Form, "Add")
                        Find("TextBoxDriver").Text = Name & " driver" : ItemReceiptTest.Press(Find("TextBoxDriver"), Keys.Return)
                        ' Column 1 takes the note number, and the Return in the grid loads that
                        ' note.
                        Grid.SetActiveCell(1, 1) : Grid.Row = 1 : Grid.Col = 1 : Grid.Text = Note
                        ItemReceiptTest.Press(Grid, Keys.Return)
                    End Sub
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Driver;"), "no driver: refused")
        Enter()
        Grid.Row = 1 : Grid.Col = 3
        ' Column 3 shows the note's customer, which NewNote named after Name.
        Assert.That(Find("TextBoxContactNo").Text & "," & Grid.Text & "," & Find("TextBoxTotalQty").Text, [Is].EqualTo("98400," & Name & ",5.00"), "the driver and the note")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Dispatch = Find("TextBoxDispatchNo").Text
        ' The header keeps the driver's id, and the line keeps the note number and its 5 units.
        ' The note's Dispatch flag turns Y.
        Assert.That(Rows("select H.UserID,D.DC_No,D.Total_Qty,DC.Dispatch from ELMEVEX_DISPATCH_ADC_HDR as H inner join ELMEVEX_DISPATCH_ADC_DTL as D on D.Dispatch_Id=H.Dispatch_Id" &
                         " inner join ELMEVEX_Delivery_Chellan_Header as DC on DC.Delivery_Chellan_Id=D.DC_Id where H.Company_Id=" & gblCompId & " and H.Dispatch_No=" & Val(Dispatch)),
                    [Is].EqualTo(Driver & "," & Note & ",5.0000,Y"), "stored; the note is dispatched")

        Enter()
        ' The Return in the grid already refuses the dispatched note, before any save.
        Assert.That(Messages, [Is].EqualTo("DN No Not Found or Already Dispatched;"), "the same note again: refused")
        ClickToolbar(Form, "Mode")
        Find("TextBoxDispatchNo").Text = Dispatch
        ' The dispatch is found again by its number after Mode.
        ClickToolbar(Form, "Help")
        Grid.Row = 1 : Grid.Col = 1
        Assert.That(Find("TextBoxDriver").Text & "," & Grid.Text, [Is].EqualTo(Name & " driver," & Note), "the dispatch found again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
