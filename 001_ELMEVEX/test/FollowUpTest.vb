' The follow-up job: CRM > Follow Up opens FormFollowUp, which lists the CRM quotations of a period and status with their
' latest follow-up (USP_CRM_QUOTATION_FOLLOWUP), saves a follow-up against the one picked (QutotationFollowUpSave, which
' sets the quotation's status) and deletes it (QUOTATIONFollowUpDelete).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class FollowUpTest

    <Test>
    Public Sub FollowUpLoadSaveConfirmDelete()
        ClientSession.InMessageLoop(AddressOf FollowUpJob)
    End Sub

    Private Shared Sub FollowUpJob()
        LogIn()
        ' A customer name unique to the run, used to find the quotation's row in the grid.
        Dim Name = "Followed party " & Now.Ticks
        ' A pipeline quotation of today, as the quotation screen leaves it: every text column at least "".
        Dim QuoId = Rows("insert into ELMEVEX_CRM_QUOTATION_HEADER select (jsonb_populate_record(null::ELMEVEX_CRM_QUOTATION_HEADER, (select jsonb_object_agg(column_name," &
                         " case when data_type like 'timestamp%' then to_jsonb(now()) when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end)" &
                         " from information_schema.columns where table_name='elmevex_crm_quotation_header') || jsonb_build_object('quotation_id',(select coalesce(max(QUOTATION_ID),0)+1" &
                         " from ELMEVEX_CRM_QUOTATION_HEADER),'company_id'," & gblCompDet.CompanyId & ",'customer_name','" & Name & "','mobile','9000000003','net_amount',1180," &
                         "'quotation_status','P'))).* returning QUOTATION_ID")

        frmLogin.FMain.MenuItemFollowUp.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormFollowUp).Single()
        ' Searches nested controls too; First throws if no control has that name.
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Click As Action(Of String) = Sub(n) Answering(Sub() CType(Find(n), Button).PerformClick())
        Dim Grid = CType(Find("GridQuotation"), DataGridView), History = CType(Find("GridHistory"), DataGridView)
        Dim Status = CType(Find("CmbStatus"), ComboBox), QuoStatus = CType(Find("CmbQuoStatus"), ComboBox)
        ' Makes the quotation's row current; First throws if the list does not show it.
        Dim Pick = Sub()
                       Dim R = Grid.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Customer").Value) = Name)
                       Grid.CurrentCell = R.Cells("Customer")
                   End Sub

        ' A From date after the To date is refused before anything loads.
        CType(Find("DateTimePickerFrom"), DateTimePicker).Value = Today.AddDays(1)
        Click("ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("From Date should not be greater than To Date;"))
        CType(Find("DateTimePickerFrom"), DateTimePicker).Value = Today
        Click("ButtonLoad")
        Pick()
        ' Appending "" turns an empty Last_Follow_Up cell into "", so the expected text ends with
        ' a comma.
        Assert.That(Grid.CurrentRow.Cells("Phone").Value & "," & Grid.CurrentRow.Cells("Status").Value & "," & Grid.CurrentRow.Cells("Last_Follow_Up").Value & "",
                    [Is].EqualTo("9000000003,Pipeline,"), "the pipeline quotation, not yet followed up")

        Click("ButtonSave")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Follow Up Remarks;"))
        Find("TextBoxRemarks").Text = "Asked for a revised price"
        ' A next date equal to the follow-up date is refused; it must be later.
        CType(Find("DateTimePickerNext"), DateTimePicker).Value = Today
        Click("ButtonSave")
        Assert.That(Messages, [Is].EqualTo("Next Follow Up Date should be after the Follow Up Date;"))
        CType(Find("DateTimePickerNext"), DateTimePicker).Value = Today.AddDays(3)
        Click("ButtonSave")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Lists each follow-up of the quotation in save order as remarks, days to the next
        ' follow-up, and status.
        Dim Saved = Function() Rows("select REMARKS,NEXT_FOLLOWUP_DATE::date - FOLLOWUP_DATE::date,QUOTATION_STATUS from ELMEVEX_CRM_QUOTATION_FOLLOWUP where QUOTATION_ID=" & QuoId & " order by FOLLOWUP_ID")
        Assert.That(Saved(), [Is].EqualTo("Asked for a revised price,3,P"))
        ' Picks the row again because the save reloads the grid.
        Pick()
        Assert.That(Grid.CurrentRow.Cells("Remarks").Value & "," & Grid.CurrentRow.Cells("Next_Follow_Up").Value, [Is].EqualTo("Asked for a revised price," & Format(Today.AddDays(3), "dd/MM/yyyy")))

        ' A follow-up that confirms it: the quotation leaves the pipeline list and shows among the confirmed.
        Find("TextBoxRemarks").Text = "Order promised"
        ' Index 1 is the confirming status; the header then reads 'C'.
        QuoStatus.SelectedIndex = 1
        Click("ButtonSave")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows("select QUOTATION_STATUS from ELMEVEX_CRM_QUOTATION_HEADER where QUOTATION_ID=" & QuoId), [Is].EqualTo("C"))
        ' The grid still lists pipeline quotations only, so the confirmed one is gone.
        Assert.That(Grid.Rows.Cast(Of DataGridViewRow).Any(Function(x) CStr(x.Cells("Customer").Value) = Name), [Is].False, "no longer in the pipeline")
        ' Index 2 lists the confirmed quotations.
        Status.SelectedIndex = 2
        Click("ButtonLoad")
        Pick()
        Assert.That(Grid.CurrentRow.Cells("Remarks").Value & "," & History.Rows.Count, [Is].EqualTo("Order promised,2"), "confirmed, with both follow-ups")

        ' The first history row is the latest follow-up; the assertion below finds the earlier one
        ' left.
        History.CurrentCell = History.Rows(0).Cells("REMARKS")
        Click("ButtonDelete")
        ' The delete question is answered, then "Record Deleted" is shown.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Saved(), [Is].EqualTo("Asked for a revised price,3,P"), "the latest removed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
