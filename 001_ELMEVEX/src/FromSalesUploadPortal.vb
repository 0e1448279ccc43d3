Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Namespace ELMEVEX
''' <summary>
''' Sales Upload In Customer Portal: lists the company's sales invoices of the dates that are not cancelled
''' and not yet uploaded; Save records the ticked ones (bill and customer) in ELMEVEX_SALES_PORTAL_UPLOAD
''' through SalesUpdateInPortal, where the portal's bill help (ELMEVEX_SalesBillWebportalHelp) finds them.
''' </summary>
Public Class FromSalesUploadPortal
    ''' <summary>The listed invoices, with the Select column that the user ticks.</summary>
    Private BillDT As DataTable

    Private Sub FromSalesUploadPortal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    Private Sub FromSalesUploadPortal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    ''' uploaded, with an unticked Select column first; only Select can be changed.
    ''' </summary>
    Private Sub ShowData()
        Dim GetDs As DataSet
        Try
            GetDs = ModMain.FillDatasetFromQuery("select SBH.Sales_Bill_Id,SBH.Sales_Bill_No,convert(varchar(10),SBH.Sales_Bill_Date,103) as Sales_Bill_Date,SBH.Customer_Id,CM.Customer_Name,SBH.Net_Amount" &
                " from ELMEVEX_Sales_Bill_Header as SBH left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=SBH.Customer_Id" &
                " where SBH.Company_Id=@Company_Id and SBH.Cancellation='N'" &
                " and not exists (select 1 from ELMEVEX_SALES_PORTAL_UPLOAD as TPU where TPU.Sales_Bill_Id=SBH.Sales_Bill_Id)" &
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
            GridDetails.Columns("Customer_Id").Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the ticked invoices (OpType "New") and lists the rest again; with none ticked nothing is sent.
    ''' A numeric reply is the first bill's id; a text reply is the failure.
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
            MsgBox("Please Select the Invoice to Upload", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim Dt As New DataTable("ELMEVEX_SALES_PORTAL_UPLOAD")
        Dt.Columns.Add("Sales_Bill_Id", Type.GetType("System.Int64"))
        Dt.Columns.Add("Customer_Id", Type.GetType("System.Int64"))
        Dt.Columns.Add("OpType", Type.GetType("System.String"))
        For Each dRow As DataRow In BillDT.Select("Select = True")
            Dt.Rows.Add(Val(dRow("Sales_Bill_Id")), Val(dRow("Customer_Id") & ""), "New")
        Next
        Dim Ds As New DataSet("ELMEVEX_SALES_PORTAL_UPLOAD")
        Ds.Tables.Add(Dt)
        Dim ObjWoven As New WovenServ.WovenService
        Dim Ret As String
        Me.Cursor = Cursors.AppStarting
        Try
            Ret = ObjWoven.SalesUpdateInPortal(GetXMLDoc(Ds))
        Catch ex As Exception
            Ret = ex.Message
        End Try
        Me.Cursor = Cursors.Default
        If Val(Ret) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Call ShowData()
        Else
            MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

End Class
End Namespace
