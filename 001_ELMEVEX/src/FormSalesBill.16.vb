Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    '-----Added for credit access--------

    Private Function CreditAccess() As Boolean
        Try
            Dim SSQL1 As String
            Dim SSQL2 As String
            Dim wsFile1 As New WovenServ.WovenService
            wsFile1 = New WovenServ.WovenService
            Dim UserPassword As New WovenServ.SqlParameter
            Dim User_Code As New WovenServ.SqlParameter
            Dim Code As String = ""
            Dim pwd As String = ""
            Dim DSUser As DataSet
            Dim SQL As String
            Dim SqlUserCode As String
            Dim Credit_Fromdate_Changed As Boolean = False
            SQL = "Select User_Id,User_Code,User_Name,Password from Elmevex_User_Mst where Credit_Access='Y' "
            SqlUserCode = wsFile1.ExecuteQuery(SQL.ToString).OuterXml
            DSUser = GetDataSet(SqlUserCode, "")
            Code = "'" & DSUser.Tables(0).Rows(0).Item("User_Code").ToString.Replace("'", "''") & "'"
            User_Code.ParameterName = "@UserCode"
            User_Code.DbType = WovenServ.DbType.String
            User_Code.Value = Code
            pwd = "'" & Trim(TextBoxUserPsw.Text).Replace("'", "''") & "'"
            UserPassword.ParameterName = "@Password"
            UserPassword.DbType = WovenServ.DbType.String
            UserPassword.Value = pwd
            SSQL1 = "Select User_Id,User_Code,Password,Credit_Password from ELMEVEX_USER_MST where User_Code =" & Code & " And Credit_Password=" & pwd & ""
            SSQL2 = wsFile1.ExecuteQuery(SSQL1).OuterXml
            Dim DS As DataSet = GetDataSet(SSQL2, "")
            If DS.Tables.Count = 1 Then
                CreditAccess = False
            Else
                CreditAccess = True
            End If
            Return CreditAccess
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function
    Private Function CreditAccessSave() As Boolean
        Try
            Dim SSQL1 As String
            Dim SSQL2 As String
            Dim wsFile1 As New WovenServ.WovenService
            wsFile1 = New WovenServ.WovenService
            Dim UserPassword As New WovenServ.SqlParameter
            Dim User_Code As New WovenServ.SqlParameter
            Dim Code As String = ""
            Dim pwd As String = ""
            Dim DSUser As DataSet
            Dim SQL As String
            Dim SqlUserCode As String
            Dim Credit_Fromdate_Changed As Boolean = False
            SQL = "Select User_Id,User_Code,User_Name,Password from Elmevex_User_Mst where Credit_Access='Y' "
            SqlUserCode = wsFile1.ExecuteQuery(SQL.ToString).OuterXml
            DSUser = GetDataSet(SqlUserCode, "")
            Code = "'" & DSUser.Tables(0).Rows(0).Item("User_Code").ToString.Replace("'", "''") & "'"
            User_Code.ParameterName = "@UserCode"
            User_Code.DbType = WovenServ.DbType.String
            User_Code.Value = Code
            pwd = "'" & Trim(TextBoxSaveUserPassword.Text).Replace("'", "''") & "'"
            UserPassword.ParameterName = "@Password"
            UserPassword.DbType = WovenServ.DbType.String
            UserPassword.Value = pwd
            SSQL1 = "Select User_Id,User_Code,Password,Credit_Password from ELMEVEX_USER_MST where User_Code =" & Code & " And Credit_Password=" & pwd & ""
            SSQL2 = wsFile1.ExecuteQuery(SSQL1).OuterXml
            Dim DS As DataSet = GetDataSet(SSQL2, "")
            If DS.Tables.Count = 1 Then
                CreditAccessSave = False
            Else
                CreditAccessSave = True
            End If
            Return CreditAccessSave
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function
    Private Sub ButtonPanelSaveUserPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPanelSaveUserPassword.Click
        If TextBoxSaveUserPassword.Text = "" Then
            MsgBox("Please Enter the Password", MsgBoxStyle.Information, Me.Text)
            TextBoxSaveUserPassword.Focus()
        Else
            If CreditAccessSave() Then
                MsgBox("Invalid Password", MsgBoxStyle.Information, Me.Text)
                TextBoxSaveUserPassword.Text = ""
            Else
                PanelSaveUserPassword.Visible = False
                Me.Enable_Disable_Controls(True)
                tbrGeneral.Enabled = True
                BtnBackward.Enabled = True
                BtnForward.Enabled = True
                TabBill.Enabled = True
                CheckBoxNetrate.Enabled = True
                TextBoxSaveUserPassword.Text = ""
                CreditPass = True
                Call Save()
                Exit Sub
            End If
        End If
    End Sub
    Private Sub TextBoxSaveUserPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSaveUserPassword.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 113 Then
            Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
            Call ButtonPanelSaveUserPassword_Click(sender, e1)
        End If
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        PanelSaveUserPassword.Visible = False
        Me.Enable_Disable_Controls(True)
        tbrGeneral.Enabled = True
        BtnBackward.Enabled = True
        BtnForward.Enabled = True
        TabBill.Enabled = True
        CheckBoxNetrate.Enabled = True
        TextBoxSaveUserPassword.Text = ""
        TextBoxUserPsw.Text = ""
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        PanelForCreditAccess.Visible = False
        ClearText()
        Enable_Disable_Controls(True)
        tbrGeneral.Enabled = True
    End Sub
    Private Sub TextBoxDispatchFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = 13 Or e.KeyCode = 113 Then
            Call CompanyBranch_Help()
        End If
    End Sub
    Private Sub LabDispatchFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim eventArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxDispatchFrom_KeyDown(sender, eventArgs)
    End Sub
    Private Sub TextBoxDispatchFrom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub ComboBoxSubType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSubType.SelectedIndexChanged

    End Sub

    Private Sub CmbState2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbState2.SelectedIndexChanged
        If CmbState.Text.ToString = "" Then Exit Sub
        Dim State_Row() As DataRow = StateDS.Tables(0).Select("StateName='" & CmbState2.Text & "'")
        If State_Row.Length = 0 Then
            Exit Sub
        Else
            txtStateCode2.Text = State_Row(0).Item("StateCode")
        End If
    End Sub

    Private Sub CmbCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCity.SelectedIndexChanged

    End Sub

    Private Sub LabelCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCaption.Click

    End Sub

    Private Sub GridDetails_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyPressEvent) Handles GridDetails.KeyPressEvent

    End Sub


End Class
End Namespace
