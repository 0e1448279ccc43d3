Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Namespace ELMEVEX
''' <summary>
''' Ledger List Detail: lists the ledgers of the company with their details in a grid, where they are
''' changed in place; Save sends the changed rows back through CustomerDetailsUpdate.
''' </summary>
Public Class FormCustomerDetailUpdate
    ''' <summary>
    ''' The listed ledgers; the grid edits these rows, and Save sends the modified ones.
    ''' </summary>
    Private LedgerDT As DataTable

    Private Sub FormCustomerDetailUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
                TextBoxName.Text = ""
                Call ShowData()
            Case "Exit"
                If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Me.Close()
                End If
        End Select
    End Sub

    Private Sub FormCustomerDetailUpdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+S, Alt+C, Alt+X and Alt+H press the toolbar's Save, Cancel, Exit and Search buttons, as their tips say.
        If e.Alt = False Then Exit Sub
        For Each B As ToolBarButton In tbrGeneral.Buttons
            If B.Visible And ((e.KeyCode = Keys.S And B.Tag = "Save") Or (e.KeyCode = Keys.C And B.Tag = "Mode") Or (e.KeyCode = Keys.X And B.Tag = "Exit") Or (e.KeyCode = Keys.H And B.Tag = "Help")) Then
                Call tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(B))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists the ledgers of the company and the common ones whose name starts with the text in
    ''' TextBoxName, by name; the id stays hidden and the code is shown read-only.
    ''' </summary>
    Private Sub ShowData()
        Dim GetDs As DataSet
        Try
            GetDs = ModMain.FillDatasetFromQuery("Select Customer_Id,Customer_Code,Customer_Name,Contact_Person,Address1,Address2,City,Zip_Code,State,Phone,EmailId,GSTNo,PANNo" &
                " from ELMEVEX_CUSTOMER_MST where (Company_Id=@Company_Id or Common='1') and Customer_Name like @Name Order by Customer_Name asc", {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
                New WovenServ.SqlParameter With {.ParameterName = "@Name", .DbType = WovenServ.DbType.String, .Value = Trim(TextBoxName.Text) & "%"}})
            LedgerDT = Nothing
            GridDetails.DataSource = Nothing
            If GetDs Is Nothing OrElse GetDs.Tables.Count = 0 Then Exit Sub
            LedgerDT = GetDs.Tables(0)
            LedgerDT.AcceptChanges()
            GridDetails.DataSource = LedgerDT
            GridDetails.Columns("Customer_Id").Visible = False
            GridDetails.Columns("Customer_Code").ReadOnly = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the changed ledgers (OpType "Edit", by Customer_Id) and lists them again; a blank name
    ''' is refused before anything is sent.
    ''' </summary>
    Private Function Save()
        If LedgerDT Is Nothing Then Exit Function
        GridDetails.EndEdit()
        For Each V As DataRowView In LedgerDT.DefaultView
            V.EndEdit()
        Next
        Dim Dt As DataTable = LedgerDT.GetChanges(DataRowState.Modified)
        If Dt Is Nothing Then
            MsgBox("No Changes to Save", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        For Each dRow As DataRow In Dt.Rows
            If Trim(dRow("Customer_Name") & "") = "" Then
                MsgBox("Please Enter the Customer Name ", MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
        Next

        Me.Cursor = Cursors.AppStarting
        Dim Ds As New DataSet("ELMEVEX_CUSTOMER_MST")
        Dt.TableName = "ELMEVEX_CUSTOMER_MST"
        Dt.Columns.Remove("Customer_Code")
        Dt.Columns.Add("Modify_By", Type.GetType("System.Int64"))
        Dt.Columns.Add("Modify_Date", Type.GetType("System.String"))
        Dt.Columns.Add("OpType", Type.GetType("System.String"))
        For Each dRow As DataRow In Dt.Rows
            dRow("Modify_By") = gblUserId
            dRow("Modify_Date") = DtToYMD(Today)
            dRow("OpType") = "Edit"
        Next
        Ds.Tables.Add(Dt)

        Dim ObjWoven As New WovenServ.WovenService
        Dim Ret As String
        Try
            Ret = ObjWoven.CustomerDetailsUpdate(GetXMLDoc(Ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
        Me.Cursor = Cursors.Default
        ' A numeric reply is the first saved ledger's id; a text reply is the failure.
        If Val(Ret) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Call ShowData()
        ElseIf InStr(Ret, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Same Name Already Exists", MsgBoxStyle.Information, Me.Text)
        ElseIf InStr(Ret, "50002", CompareMethod.Text) > 0 Then
            MsgBox("Same GSTIN Already Exists", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

End Class
End Namespace
