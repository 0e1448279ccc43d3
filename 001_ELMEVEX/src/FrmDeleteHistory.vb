' Lists the TblTransHistory rows for the login company and one screen code, and deletes the picked
' row through the SaveDeleteHistory service. The screen code always comes from Screens at
' ComboBoxScreen's index, so the combo's items and that array must stay in step. A grid click
' copies the row's TransNo into TextBoxTransNo, and DeleteHistory acts only on that box. Changing
' the screen blanks both the list and the number, so a number found under one code is never sent
' with another.
Namespace ELMEVEX
''' <summary>
''' Delete History (Admin > Delete History, Tag R): the transactions (sales orders, delivery challans, proforma
''' invoices) left open in a login (TblTransHistory), which block saving a bill made from them; Delete frees the one
''' picked through SaveDeleteHistory.
''' </summary>
Public Class FrmDeleteHistory
    ''' <summary>The screen codes TblTransHistory keeps, in the order of ComboBoxScreen's items.</summary>
    ReadOnly Screens() As String = {"SO", "DC", "PI"}

    Private Sub FrmDeleteHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index from none to 0 raises SelectedIndexChanged, which clears the grid and
        ' the number before the first Show.
        ComboBoxScreen.SelectedIndex = 0
        TextBoxTransNo.Text = ""
    End Sub

    ''' <summary>Lists the open transactions of the company on the screen chosen.</summary>
    Private Sub ShowData()
        Try
            ' The company is the session's gblCompId rather than a choice on this form, and both
            ' values go as parameters rather than into the SQL text.
            Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select TransNo,createdBy from TblTransHistory where companyid=@Company_Id and TranScreen=@Screen order by TransNo", {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
                New WovenServ.SqlParameter With {.ParameterName = "@Screen", .DbType = WovenServ.DbType.String, .Value = Screens(ComboBoxScreen.SelectedIndex)}})
            GridDetails.DataSource = Nothing
            If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            GridDetails.DataSource = Ds.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub DeleteHistory()
        ' Val turns a blank or non-numeric entry into 0, and this check refuses it.
        If Val(TextBoxTransNo.Text) = 0 Then
            MsgBox("Please Select the Transaction", MsgBoxStyle.Information, Me.Text)
            TextBoxTransNo.Focus()
            Exit Sub
        End If
        If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
        Dim Ret As String
        Try
            Ret = New WovenServ.WovenService().SaveDeleteHistory(Screens(ComboBoxScreen.SelectedIndex), Val(TextBoxTransNo.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' An empty reply means the service removed the row. Any other text is its reason and is
        ' shown as is, leaving the list untouched.
        If Trim(Ret) = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            TextBoxTransNo.Text = ""
            ' The list is cleared rather than reloaded, so Show must be pressed again to see what
            ' remains.
            GridDetails.DataSource = Nothing
        Else
            MsgBox(Ret, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        ShowData()
    End Sub
    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        DeleteHistory()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    ''' <summary>A row picked in the list gives the transaction number to delete.</summary>
    Private Sub GridDetails_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GridDetails.CellClick
        ' Header clicks have RowIndex -1 and are ignored; appending "" turns a null cell into an
        ' empty string before Trim.
        If e.RowIndex >= 0 Then TextBoxTransNo.Text = Trim(GridDetails.Rows(e.RowIndex).Cells("TransNo").Value & "")
    End Sub
    Private Sub ComboBoxScreen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxScreen.SelectedIndexChanged
        GridDetails.DataSource = Nothing
        TextBoxTransNo.Text = ""
    End Sub
    Private Sub FrmDeleteHistory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FrmDeleteHistory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
