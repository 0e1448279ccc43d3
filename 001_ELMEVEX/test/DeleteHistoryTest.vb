' Admin > Delete History opens FrmDeleteHistory (Tag R): the test's own open transactions (TblTransHistory rows of a
' delivery challan and a sales order with the same number) listed by screen; the challan's picked and deleted through
' SaveDeleteHistory, the order's left; nothing picked, or a number no longer open, is refused.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DeleteHistoryTest

    <Test>
    Public Sub OpenChallanListedAndFreed()
        ClientSession.InMessageLoop(AddressOf DeleteHistoryJob)
    End Sub

    Private Shared Sub DeleteHistoryJob()
        LogIn()
        Dim No = CStr(900000 + Now.Ticks Mod 90000)
        For Each S In {"DC", "SO"}
            Rows("insert into TblTransHistory (Transid,TransNo,createdBy,companyid,TranScreen) values (" & No & ",'" & No & "','clerk'," & gblCompId & ",'" & S & "') returning Transid")
        Next
        frmLogin.FMain.MnuDelHis.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmDeleteHistory).Single()
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        Answering(Sub() Form.ButtonDelete.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Select the Transaction;"))
        Form.ComboBoxScreen.SelectedIndex = 1
        Answering(Sub() Form.ButtonShow.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Row = Form.GridDetails.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("TransNo").Value) = No)
        Assert.That(Row.Cells("createdBy").Value, [Is].EqualTo("clerk"))
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form.GridDetails, {New DataGridViewCellEventArgs(0, Row.Index)})
        Assert.That(Form.TextBoxTransNo.Text, [Is].EqualTo(No))
        Answering(Sub() Form.ButtonDelete.PerformClick())
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows("select TranScreen from TblTransHistory where TransNo='" & No & "'"), [Is].EqualTo("SO"), "the order stays open")
        Form.TextBoxTransNo.Text = No
        Answering(Sub() Form.ButtonDelete.PerformClick())
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";No open transaction DC:" & No & ";"))
        Form.Dispose()
        Rows("delete from TblTransHistory where TransNo='" & No & "' returning Transid")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
