' Keeps the grid in step with the server. retriveData loads the company's schedules on open and on
' cancel, and meanwhile UserDeletingRow collects the ids of removed saved rows in DeleteNos. Save
' first validates the rows. It then builds one table of New and Edit rows from the grid plus
' Delete rows from DeleteNos, sends it through the service and reloads, which also empties
' DeleteNos.
Namespace ELMEVEX
''' <summary>
''' Report Scheduler: the company's report schedules (report, frequency, time, mail to), one grid row each,
''' saved through ReportSchedularSave into ELMEVEX_Report_Schedular and listed again by USP_Report_Schedular_List.
''' </summary>
Public Class frmReportScheduler
    ''' <summary>
    ''' Filled only by UserDeletingRow and emptied only by retriveData, so a cancel or a successful
    ''' save forgets pending deletes, while a failed save keeps them for the next attempt.
    ''' </summary>
    Dim DeleteNos As New List(Of String)

    Private Sub frmReportScheduler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The frequency column offers only these three values.
        ColFrequency.Items.AddRange("Daily", "Weekly", "Monthly")
        retriveData()
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' The button's Tag names the action; any other tag does nothing.
        Select Case e.Button.Tag
            Case "Save"
                Save()
            Case "Mode"
                ' Answering Yes reloads from the server, discarding unsaved edits and pending
                ' deletes; answering No keeps them.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                retriveData()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    ''' <summary>The company's saved schedules into the grid.</summary>
    Private Sub retriveData()
        Dim AP(0) As WovenServ.SqlParameter
        AP(0) = New WovenServ.SqlParameter With {.ParameterName = "@CompanyId", .DbType = WovenServ.DbType.Int64, .Value = gblCompId}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Report_Schedular_List", AP).OuterXml, "")
        DeleteNos.Clear()
        ' The grid is cleared before the empty check, so a company with no schedules shows an
        ' empty grid.
        GridSchedule.Rows.Clear()
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Exit Sub
        For Each r As DataRow In Ds.Tables(0).Rows
            ' Values are added in the grid's column order: id, report, frequency, time, mail.
            GridSchedule.Rows.Add(r("Schedule_Id"), r("Report_Name"), r("Frequency"), r("Schedule_Time"), r("Email_Id"))
        Next
    End Sub

    Private Sub GridSchedule_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles GridSchedule.UserDeletingRow
        ' A row with a blank or zero id was never saved, so nothing needs deleting on the server;
        ' a saved row with id 12 adds "12".
        If Val(e.Row.Cells(ColScheduleId.Index).Value) <> 0 Then DeleteNos.Add(CStr(e.Row.Cells(ColScheduleId.Index).Value))
    End Sub

    Private Function Validate_ToSave() As Boolean
        For Each r As DataGridViewRow In GridSchedule.Rows
            ' The grid's blank input row is skipped here and in Save.
            If r.IsNewRow Then Continue For
            If Trim(r.Cells(ColReportName.Index).Value & "") = "" Then
                MsgBox("Enter Report Name", MsgBoxStyle.Information, Me.Text) : Return False
            ElseIf Trim(r.Cells(ColFrequency.Index).Value & "") = "" Then
                MsgBox("Select Frequency", MsgBoxStyle.Information, Me.Text) : Return False
            ElseIf InStr(r.Cells(ColEmail.Index).Value & "", "@") = 0 Then
                MsgBox("Enter Valid Email Id", MsgBoxStyle.Information, Me.Text) : Return False
            End If
        Next
        Return True
    End Function

    Private Sub Save()
        If Validate_ToSave() = False Then Exit Sub
        Dim ds As New DataSet("ELMEVEX_Report_Schedular")
        Dim dt As New DataTable("ELMEVEX_Report_Schedular")
        With dt.Columns
            .Add("Schedule_Id", GetType(Long)) : .Add("Report_Name") : .Add("Frequency") : .Add("Schedule_Time")
            .Add("Email_Id") : .Add("Company_Id", GetType(Long)) : .Add("OpType")
        End With
        For Each r As DataGridViewRow In GridSchedule.Rows
            If r.IsNewRow Then Continue For
            ' A blank id cell gives Val("") = 0 and OpType New; a saved row with id 7 goes as Edit
            ' with id 7.
            dt.Rows.Add(Val(r.Cells(ColScheduleId.Index).Value & ""), Trim(r.Cells(ColReportName.Index).Value & ""), r.Cells(ColFrequency.Index).Value,
                        Trim(r.Cells(ColTime.Index).Value & ""), Trim(r.Cells(ColEmail.Index).Value & ""), gblCompId,
                        IIf(Val(r.Cells(ColScheduleId.Index).Value & "") = 0, "New", "Edit"))
        Next
        For Each No As String In DeleteNos
            ' Delete rows carry only the id and the company; the other columns are left empty.
            dt.Rows.Add(Val(No), Nothing, Nothing, Nothing, Nothing, gblCompId, "Delete")
        Next
        ds.Tables.Add(dt)
        Try
            ' The deleted ids also go as a comma list, e.g. "7,12", or "" when none were removed.
            Call New WovenServ.WovenService().ReportSchedularSave(GetXMLDoc(ds), String.Join(",", DeleteNos))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Reloading shows the ids the server gave new rows and clears DeleteNos, so a second save
        ' neither adds those rows again nor repeats the deletes.
        retriveData()
    End Sub
End Class
End Namespace
