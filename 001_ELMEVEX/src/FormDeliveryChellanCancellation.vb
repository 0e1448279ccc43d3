Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Namespace ELMEVEX
''' <summary>
''' Delivery Note Cancel: lists the company's delivery challans of the dates that are not cancelled; Save cancels the
''' ticked ones through DeliveryChellanCancellation (Cancellation "Y"): their goods go back to stock and the sales
''' bill's DC help skips them.
''' </summary>
Public Class FormDeliveryChellanCancellation
    ''' <summary>The listed challans, with the Select column that the user ticks.</summary>
    Private DCDT As DataTable

    Private Sub FormDeliveryChellanCancellation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        Call ShowData()
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Help"
                Call ShowData()
            Case "Save"
                Call Save()
            Case "Mode"
                If (MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then
                    Exit Sub
                End If
                Call ShowData()
            Case "Exit"
                If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Me.Close()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Lists the challans of the company and type (the form's Tag) dated From-To (both included) that are not cancelled,
    ''' with an unticked Select column first; only Select can be changed.
    ''' </summary>
    Private Sub ShowData()
        Dim GetDs As DataSet
        Try
            GetDs = ModMain.FillDatasetFromQuery("select DCH.Delivery_Chellan_Id,DCH.Delivery_Chellan_No,convert(varchar(10),DCH.Delivery_Chellan_Date,103) as Delivery_Chellan_Date,CM.Customer_Name,DCH.Total_Amount" &
                " from ELMEVEX_Delivery_Chellan_Header as DCH left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=DCH.Customer_Id" &
                " where DCH.Company_Id=@Company_Id and DCH.Type=@Type and DCH.Cancellation='N'" &
                " and convert(char(10),DCH.Delivery_Chellan_Date,112) between @FromDate and @ToDate order by DCH.Delivery_Chellan_Date,DCH.Delivery_Chellan_No", {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
                New WovenServ.SqlParameter With {.ParameterName = "@Type", .DbType = WovenServ.DbType.String, .Value = Trim(CStr(Me.Tag))},
                New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(DateTimePickerFromDate.Value)},
                New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(DateTimePickerToDate.Value)}})
            DCDT = Nothing
            GridDetails.DataSource = Nothing
            If GetDs Is Nothing OrElse GetDs.Tables.Count = 0 Then Exit Sub
            DCDT = GetDs.Tables(0)
            DCDT.Columns.Add("Select", GetType(Boolean)).SetOrdinal(0)
            For Each dRow As DataRow In DCDT.Rows
                dRow("Select") = False
            Next
            GridDetails.DataSource = DCDT
            For Each Col As DataGridViewColumn In GridDetails.Columns
                Col.ReadOnly = (Col.Name <> "Select")
            Next
            GridDetails.Columns("Delivery_Chellan_Id").Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the ticked challans, once the user confirms, and lists the rest again; with none ticked nothing is sent.
    ''' The service answers "" when a challan is cancelled, else the failure's text.
    ''' </summary>
    Private Sub Save()
        GridDetails.EndEdit()
        If DCDT IsNot Nothing Then
            For Each V As DataRowView In DCDT.DefaultView
                V.EndEdit()
            Next
        End If
        If DCDT Is Nothing OrElse DCDT.Select("Select = True").Length = 0 Then
            MsgBox("Please Select the Delivery Note to Cancel", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If MsgBox("Do you want to cancel the selected Delivery Note(s) ?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        Dim ObjWoven As New WovenServ.WovenService
        Dim Ret As String = ""
        Me.Cursor = Cursors.AppStarting
        Try
            For Each dRow As DataRow In DCDT.Select("Select = True")
                Ret = ObjWoven.DeliveryChellanCancellation(Val(dRow("Delivery_Chellan_Id")), "Y")
                If Trim(Ret) <> "" Then Exit For
            Next
        Catch ex As Exception
            Ret = ex.Message
        End Try
        Me.Cursor = Cursors.Default
        If Trim(Ret) <> "" Then
            MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox(Trim(MsgRecordCancelled), MsgBoxStyle.Information, Me.Text)
        End If
        Call ShowData()
    End Sub

End Class
End Namespace
