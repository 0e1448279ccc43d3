Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Namespace ELMEVEX
''' <summary>
''' Sales Invoice Approval: lists the company's sales invoices of the dates that wait for approval (not
''' cancelled, APPROVED not "Y"); Save approves the ticked ones as FormSalesBill stores an approval:
''' APPROVED "Y", ApprovedDate today, ApprovedBy the user.
''' </summary>
Public Class FormSalesApproval
    ''' <summary>The listed invoices, with the Select column that the user ticks.</summary>
    Private BillDT As DataTable

    Private Sub FormSalesApproval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    Private Sub FormSalesApproval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+S, Alt+C, Alt+X and Alt+H press the toolbar's Save, Cancel, Exit and Search buttons, as their tips say.
        If e.Alt = False Then Exit Sub
        For Each B As ToolBarButton In tbrGeneral.Buttons
            If (e.KeyCode = Keys.S And B.Tag = "Save") Or (e.KeyCode = Keys.C And B.Tag = "Mode") Or (e.KeyCode = Keys.X And B.Tag = "Exit") Or (e.KeyCode = Keys.H And B.Tag = "Help") Then
                Call tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(B))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists the invoices of the company dated From-To (both included) that are not cancelled and not
    ''' approved, with an unticked Select column first; only Select can be changed.
    ''' </summary>
    Private Sub ShowData()
        Dim GetDs As DataSet
        Try
            GetDs = ModMain.FillDatasetFromQuery("select SBH.Sales_Bill_Id,SBH.Sales_Bill_No,convert(varchar(10),SBH.Sales_Bill_Date,103) as Sales_Bill_Date,CM.Customer_Name,SBH.Net_Amount" &
                " from ELMEVEX_Sales_Bill_Header as SBH left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=SBH.Customer_Id" &
                " where SBH.Company_Id=@Company_Id and SBH.Cancellation='N' and isnull(SBH.APPROVED,'N')<>'Y'" &
                " and convert(char(10),SBH.Sales_Bill_Date,112) between @FromDate and @ToDate order by SBH.Sales_Bill_Date,SBH.Sales_Bill_No", {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
                New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(DateTimePickerFromDate.Value)},
                New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(DateTimePickerToDate.Value)}})
            BillDT = Nothing
            GridDetails.DataSource = Nothing
            If GetDs Is Nothing OrElse GetDs.Tables.Count = 0 Then Exit Sub
            BillDT = GetDs.Tables(0)
            BillDT.Columns.Add("Select", GetType(Boolean)).SetOrdinal(0)
            For Each dRow As DataRow In BillDT.Rows
                dRow("Select") = False
            Next
            GridDetails.DataSource = BillDT
            For Each Col As DataGridViewColumn In GridDetails.Columns
                Col.ReadOnly = (Col.Name <> "Select")
            Next
            GridDetails.Columns("Sales_Bill_Id").Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Approves the ticked invoices and lists the rest again; with none ticked nothing is sent.
    ''' </summary>
    Private Sub Save()
        GridDetails.EndEdit()
        ' The grid leaves a ticked row in edit: the ticks count once every row's edit is ended.
        If BillDT IsNot Nothing Then
            For Each V As DataRowView In BillDT.DefaultView
                V.EndEdit()
            Next
        End If
        If BillDT Is Nothing OrElse BillDT.Select("Select = True").Length = 0 Then
            MsgBox("Please Select the Invoice to Approve", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Me.Cursor = Cursors.AppStarting
        Try
            For Each dRow As DataRow In BillDT.Select("Select = True")
                Dim Ds As DataSet = ModMain.FillDatasetFromQuery("update ELMEVEX_Sales_Bill_Header set APPROVED='Y',ApprovedDate=@ApprovedDate,ApprovedBy=@ApprovedBy where Sales_Bill_Id=@Sales_Bill_Id", {
                    New WovenServ.SqlParameter With {.ParameterName = "@ApprovedDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(Today)},
                    New WovenServ.SqlParameter With {.ParameterName = "@ApprovedBy", .DbType = WovenServ.DbType.Int64, .Value = Val(gblUserId)},
                    New WovenServ.SqlParameter With {.ParameterName = "@Sales_Bill_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(dRow("Sales_Bill_Id"))}})
                If Ds IsNot Nothing AndAlso Ds.Tables.Contains("Error") Then Throw New Exception(Ds.Tables("Error").Rows(0).Item("Message").ToString)
            Next
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Call ShowData()
    End Sub

End Class
End Namespace
