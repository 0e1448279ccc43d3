' Lists a company's quotations for a date range and status through a stored procedure, shows the
' follow-up history of whichever quotation row is current, and adds or deletes follow-ups through
' service calls. Load fills the two status lists and sets their defaults. LoadQuotations fills the
' upper grid, and ShowHistory then fills the lower grid from the current row's hidden
' QUOTATION_ID. StatusCodes serves both status lists: the filter list is offset by one for its
' leading All entry, while the follow-up status list maps index to index. A successful save resets
' the entry fields and reloads the list without a message, while a successful delete refreshes
' only the history.
Namespace ELMEVEX
''' <summary>
''' CRM > Follow Up: the company's CRM quotations of a period (by status) with their latest follow-up; a follow-up
''' (date, remarks, next date and the quotation's status it leaves) is saved against the quotation picked
''' (QutotationFollowUpSave) and removed again (QUOTATIONFollowUpDelete).
''' </summary>
Public Class FormFollowUp
    ''' <summary>The statuses as the quotation stores them: P pipeline, C confirmed, D dropped.</summary>
    Private ReadOnly StatusCodes As String() = {"P", "C", "D"}

    Private Sub FormFollowUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmbStatus.Items.AddRange(New Object() {"All", "Pipeline", "Confirmed", "Dropped"})
        CmbQuoStatus.Items.AddRange(New Object() {"Pipeline", "Confirmed", "Dropped"})
        ' Index 1 is Pipeline, so the list opens on pipeline quotations; index 0, All, sends an
        ' empty status.
        CmbStatus.SelectedIndex = 1
        ' The default period runs from the first of the current month to today, so on the 18th it
        ' spans days 1 to 18.
        DateTimePickerFrom.Value = New Date(Today.Year, Today.Month, 1)
        DateTimePickerTo.Value = Today
        ClearFollowUp()
    End Sub
    Private Sub ClearFollowUp()
        DateTimePickerFollowUp.Value = Today
        ' The next date defaults to a week ahead, and the status below is set to Pipeline (index
        ' 0), so the save check that the next date falls after the follow-up date passes at once.
        DateTimePickerNext.Value = Today.AddDays(7)
        TextBoxRemarks.Text = ""
        CmbQuoStatus.SelectedIndex = 0
    End Sub
    Private Sub FormFollowUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>Lists the quotations dated in the period, of the status picked, with their latest follow-up.</summary>
    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        LoadQuotations(True)
    End Sub
    ''' <summary>The list again; an empty one is told only when asked (a follow-up saved may empty it).</summary>
    Private Sub LoadQuotations(ByVal Tell As Boolean)
        ' Only the date parts are compared, so any time of day in the pickers plays no part.
        If DateTimePickerFrom.Value.Date > DateTimePickerTo.Value.Date Then
            MsgBox("From Date should not be greater than To Date", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' IIf evaluates both branches, so the array lookup runs even when All is picked; Math.Max
        ' turns 0 - 1 = -1 into 0 so it stays in range. For the other entries, index 2 (Confirmed)
        ' gives StatusCodes(1) = "C", and the dates go as yyyy-MM-dd strings.
        Dim DS As DataSet = FillFromProcedure("USP_CRM_QUOTATION_FOLLOWUP", New Object() {"@CompanyId", gblCompDet.CompanyId, "@FromDate", Format(DateTimePickerFrom.Value, "yyyy-MM-dd"),
                                              "@ToDate", Format(DateTimePickerTo.Value, "yyyy-MM-dd"), "@Status", IIf(CmbStatus.SelectedIndex = 0, "", StatusCodes(Math.Max(0, CmbStatus.SelectedIndex - 1)))})
        ' Both grids are cleared before the empty check, so a search with no rows leaves nothing
        ' from the previous list on screen.
        GridQuotation.DataSource = Nothing
        GridHistory.DataSource = Nothing
        If DS Is Nothing OrElse DS.Tables.Count = 0 OrElse DS.Tables(0).Rows.Count = 0 Then
            If Tell Then MsgBox("No Record Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        GridQuotation.DataSource = DS.Tables(0)
        ' The id column stays in the table but is hidden, because SelectedQuotation reads it from
        ' the current row.
        GridQuotation.Columns("QUOTATION_ID").Visible = False
        ' The history is shown for whichever row is current after binding.
        ShowHistory()
    End Sub
    Private Function FillFromProcedure(ByVal Name As String, ByVal Values As Object()) As DataSet
        Dim Params As New List(Of WovenServ.SqlParameter)
        For i = 0 To Values.Length - 1 Step 2
            Dim P As New WovenServ.SqlParameter
            P.ParameterName = Values(i)
            P.DbType = IIf(TypeOf Values(i + 1) Is String, WovenServ.DbType.String, WovenServ.DbType.Int64)
            P.Value = Values(i + 1)
            Params.Add(P)
        Next
        Return GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure(Name, Params.ToArray()).OuterXml, "")
    End Function
    ''' <summary>
    ''' Returns 0 when no row is current. The &amp; "" turns a null cell into text, and Val turns
    ''' empty or non-numeric text into 0, which every caller treats as nothing picked.
    ''' </summary>
    Private Function SelectedQuotation() As Long
        If GridQuotation.CurrentRow Is Nothing Then Return 0
        Return Val(GridQuotation.CurrentRow.Cells("QUOTATION_ID").Value & "")
    End Function
    Private Sub GridQuotation_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridQuotation.SelectionChanged
        ShowHistory()
    End Sub
    ''' <summary>The follow-ups of the quotation picked, latest first.</summary>
    Private Sub ShowHistory()
        GridHistory.DataSource = Nothing
        If SelectedQuotation() = 0 Then Exit Sub
        ' The two dates come back as dd/mm/yyyy text (style 103); FOLLOWUP_ID desc orders
        ' follow-ups that share the same date.
        Dim DS = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select FOLLOWUP_ID,convert(varchar(10),FOLLOWUP_DATE,103) as FOLLOWUP_DATE,convert(varchar(10),NEXT_FOLLOWUP_DATE,103) as NEXT_FOLLOWUP_DATE," &
                                                                      "REMARKS,QUOTATION_STATUS from ELMEVEX_CRM_QUOTATION_FOLLOWUP where QUOTATION_ID=" & SelectedQuotation() & " order by FOLLOWUP_DATE desc,FOLLOWUP_ID desc").OuterXml, "")
        ' The id column is hidden but kept, because the delete handler reads FOLLOWUP_ID from the
        ' current history row.
        If DS IsNot Nothing AndAlso DS.Tables.Count > 0 Then GridHistory.DataSource = DS.Tables(0) : GridHistory.Columns("FOLLOWUP_ID").Visible = False
    End Sub

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If SelectedQuotation() = 0 Then
            MsgBox("Please Select the Quotation", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If Trim(TextBoxRemarks.Text) = "" Then
            MsgBox("Please Enter the Follow Up Remarks", MsgBoxStyle.Information, Me.Text)
            TextBoxRemarks.Focus() : Exit Sub
        End If
        ' A next date is checked only for Pipeline (index 0), and it must be strictly later than
        ' the follow-up date, so the same day is refused.
        If CmbQuoStatus.SelectedIndex = 0 And DateTimePickerNext.Value.Date <= DateTimePickerFollowUp.Value.Date Then
            MsgBox("Next Follow Up Date should be after the Follow Up Date", MsgBoxStyle.Information, Me.Text)
            DateTimePickerNext.Focus() : Exit Sub
        End If
        Dim ds As New DataSet("ELMEVEX_CRM_QUOTATION_FOLLOWUP")
        Dim dt As New DataTable("ELMEVEX_CRM_QUOTATION_FOLLOWUP")
        For Each Col In New String() {"FOLLOWUP_ID", "QUOTATION_ID", "COMPANY_ID", "Created_By"}
            dt.Columns.Add(Col, GetType(Long))
        Next
        dt.Columns.Add("FOLLOWUP_DATE", GetType(Date))
        dt.Columns.Add("NEXT_FOLLOWUP_DATE", GetType(Date))
        For Each Col In New String() {"REMARKS", "QUOTATION_STATUS", "OpType"}
            dt.Columns.Add(Col, GetType(String))
        Next
        Dim dr = dt.NewRow
        ' The row goes out with FOLLOWUP_ID 0 and OpType New, and the table and column names shape
        ' the XML that GetXMLDoc builds for the save call.
        dr("FOLLOWUP_ID") = 0
        dr("QUOTATION_ID") = SelectedQuotation()
        dr("COMPANY_ID") = gblCompDet.CompanyId
        dr("Created_By") = gblUserId
        ' Only the date part is sent. For Confirmed or Dropped, NEXT_FOLLOWUP_DATE is never set
        ' and stays DBNull.
        dr("FOLLOWUP_DATE") = DateTimePickerFollowUp.Value.Date
        ' A confirmed or dropped quotation needs no further follow-up.
        If CmbQuoStatus.SelectedIndex = 0 Then dr("NEXT_FOLLOWUP_DATE") = DateTimePickerNext.Value.Date
        dr("REMARKS") = Trim(TextBoxRemarks.Text)
        ' This list has no All entry, so its index maps straight to StatusCodes: index 1 gives
        ' "C".
        dr("QUOTATION_STATUS") = StatusCodes(CmbQuoStatus.SelectedIndex)
        dr("OpType") = "New"
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)
        Dim StrRes As String
        Try
            StrRes = New WovenServ.WovenService().QutotationFollowUpSave(GetXMLDoc(ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Any non-zero numeric reply counts as saved; any other reply, such as an error text, is
        ' shown as it stands.
        If Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ClearFollowUp()
            ' False keeps the reload silent, since the status just saved can remove the quotation
            ' from a filtered list, for example Confirmed on a Pipeline list.
            LoadQuotations(False)
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        If GridHistory.CurrentRow Is Nothing Then
            MsgBox("Please Select the Follow Up", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
        Dim StrRes As String
        Try
            ' The id comes from the hidden FOLLOWUP_ID cell; an empty cell gives Val 0.
            StrRes = New WovenServ.WovenService().QUOTATIONFollowUpDelete(Val(GridHistory.CurrentRow.Cells("FOLLOWUP_ID").Value & ""))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Unlike the save, an empty reply counts as success here, as does any positive number.
        If Trim(StrRes) = "" Or Val(StrRes) > 0 Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            ' Only the history is refreshed; the quotation list is not reloaded.
            ShowHistory()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
End Class
End Namespace
