Namespace ELMEVEX
Public Class frmLogin

    ''' <summary>
    ''' The main window opened by the last login; the log-off menu hides it and shows this form again.
    ''' </summary>
    Public Shared FMain As MdiMain
    Dim dtCompany, dtBranch, dtFiscalYear, dtUser As DataTable

    ''' <summary>
    ''' ds is the LoginRet DataSet loaded by the splash screen: marker tables (first cell Company,
    ''' Branch, FiscalYear, User), each followed by the rows of that part.
    ''' </summary>
    Public Sub New(ByVal ds As DataSet)
        MyBase.New()
        InitializeComponent()
        dtCompany = LoginPart(ds, "Company")
        dtBranch = LoginPart(ds, "Branch")
        dtFiscalYear = LoginPart(ds, "FiscalYear")
        dtUser = LoginPart(ds, "User")
        If Not dtCompany Is Nothing Then cboCompany.DataSource = dtCompany
        Call FillBranch()
    End Sub

    ''' <summary>
    ''' The rows of one part: the table after the marker whose first cell names the part. Nothing
    ''' when the part has no rows (its marker is followed by the next marker or by nothing).
    ''' </summary>
    Private Function LoginPart(ByVal ds As DataSet, ByVal strPart As String) As DataTable
        For i As Integer = 0 To ds.Tables.Count - 2
            If ds.Tables(i).Columns(0).ColumnName = "TableName" AndAlso ds.Tables(i).Rows(0).Item(0).ToString = strPart Then
                If ds.Tables(i + 1).Columns(0).ColumnName = "TableName" Then Return Nothing
                Return ds.Tables(i + 1)
            End If
        Next
        Return Nothing
    End Function

    ' Values read from the cnvtToDs tables are text, so the filters quote the ids.
    Private Sub FillBranch()
        If dtBranch Is Nothing Or cboCompany.SelectedIndex < 0 Then
            cboBranch.DataSource = Nothing
        Else
            cboBranch.DataSource = New DataView(dtBranch, "Company_Id='" & cboCompany.SelectedValue.ToString & "'", "", DataViewRowState.CurrentRows)
        End If
        Call FillFiscalYear()
    End Sub

    Private Sub FillFiscalYear()
        If dtFiscalYear Is Nothing Or cboBranch.SelectedIndex < 0 Then
            cboFiscalYear.DataSource = Nothing
        Else
            cboFiscalYear.DataSource = New DataView(dtFiscalYear, "Company_Id='" & cboCompany.SelectedValue.ToString & "' and Branch_Id='" & cboBranch.SelectedValue.ToString & "'", "", DataViewRowState.CurrentRows)
        End If
    End Sub

    Private Sub cboCompany_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCompany.SelectionChangeCommitted
        Call FillBranch()
    End Sub

    Private Sub cboBranch_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBranch.SelectionChangeCommitted
        Call FillFiscalYear()
    End Sub

    ''' <summary>
    ''' Checks the user code against the LoginRet users and the password against the stored one
    ''' (both encoded by SimpleEnryptandDecrypt), sets the session globals, records the login and
    ''' opens the main window.
    ''' </summary>
    Private Sub BtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogin.Click
        Dim drUser() As DataRow
        Dim objPass As New userpasswlogin
        If cboCompany.SelectedIndex < 0 Or cboBranch.SelectedIndex < 0 Or cboFiscalYear.SelectedIndex < 0 Then
            MsgBox("Please select the Company, Branch and Fiscal Year", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If dtUser Is Nothing Then
            drUser = New DataRow() {}
        Else
            drUser = dtUser.Select("User_Code='" & Trim(txtUserCode.Text).Replace("'", "''") & "'")
        End If
        If drUser.Length = 0 Then
            MsgBox("Invalid User Code", MsgBoxStyle.Critical, Me.Text)
            txtUserCode.Focus()
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            RetUser(Val(drUser(0).Item("User_Id")))
            If gblUserDet.strUserCode = "" Or Trim(objPass.SimpleEnryptandDecrypt(txtPassword.Text).Passw) <> gblPassword Then
                Me.Cursor = Cursors.Default
                MsgBox("Invalid Password", MsgBoxStyle.Critical, Me.Text)
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Sub
            End If
            gblUserId = Val(drUser(0).Item("User_Id"))
            gblUserDet.intUserId = gblUserId
            gblUserName = gblUserDet.strUserName
            gblAdminUser = IIf(gblUserDet.AdminUser = "Y", "Y", "N")
            Credit_Access = gblUserDet.Credit_Access

            Dim drComp As DataRow = CType(cboCompany.SelectedItem, DataRowView).Row
            With gblCompDet
                .CompanyId = Val(drComp("CompanyId").ToString)
                .Company = drComp("Company").ToString
                .ShCode = drComp("ShCode").ToString
                .Contactperson = drComp("Contactperson").ToString
                .Addr1 = drComp("Addr1").ToString
                .Addr2 = drComp("Addr2").ToString
                .Addr3 = drComp("Addr3").ToString
                .Area = drComp("Area").ToString
                .City = drComp("City").ToString
                .State = drComp("State").ToString
                .StateCode = drComp("StateCode").ToString
                .Country = drComp("Country").ToString
                .Pincode = drComp("PinCode").ToString
                .tngst = drComp("tngst").ToString
                .Bank = drComp("Bank").ToString
                .BankId = Val(drComp("BankId").ToString)
                .Banner = drComp("Banner").ToString
                .EmailId = drComp("EmailId").ToString
                .SMTPServer = drComp("SMTPServer").ToString
                .SMTPPort = Val(drComp("SMTPPort").ToString)
                .SSLRequired = drComp("SSLRequired").ToString
                .Ret = True
            End With
            gblCompId = gblCompDet.CompanyId

            Dim drBranch As DataRow = CType(cboBranch.SelectedItem, DataRowView).Row
            gblBranchDet.Branch_Id = Val(drBranch("Branch_Id").ToString)
            gblBranchDet.Branch_Name = drBranch("Branch_Name").ToString
            gblBranchDet.Company_Id = gblCompId
            gblBranchId = gblBranchDet.Branch_Id

            gblFiscalYear = CType(cboFiscalYear.SelectedItem, DataRowView).Row("Fiscal_Year").ToString
            gDate = Today.ToShortDateString

            Call RetParmeter(gblCompId)
            Call RetUserParameter(gblCompId)
            Call Save()

            BtnLogin.Enabled = False
            ' Log-off clears the password and shows this form again with the focus on it.
            Me.ActiveControl = txtPassword
            ' A main window left hidden by an earlier log-off is replaced by a new one.
            If Not FMain Is Nothing Then FMain.Dispose()
            FMain = New MdiMain
            FMain.Show()
            Me.Hide()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            BtnLogin.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Records the login in TblLoginOut (OpType New); the id the service returns is the session
    ''' LogId that the main window's logout save updates.
    ''' </summary>
    Private Sub Save()
        Dim dsSave As New DataSet("TblLoginOut")
        Dim tblSave As New DataTable("TblLoginOut")
        With tblSave
            .Columns.Add("LogId", Type.GetType("System.Int64"))
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("BranchId", Type.GetType("System.Int64"))
            .Columns.Add("UserId", Type.GetType("System.Int64"))
            .Columns.Add("LoginTime", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        tblSave.Rows.Add(0, gblCompId, gblBranchId, gblUserId, Trim(DtToYMD(gDate)), "New")
        dsSave.Tables.Add(tblSave)
        Dim objSaveService As New WovenServ.WovenService
        gblLogId = Val(objSaveService.LoginHistory(GetXMLDoc(dsSave)))
        objSaveService.Dispose()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The splash screen is only hidden, so closing the login window ends the program.
    ''' </summary>
    Private Sub frmLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

End Class
End Namespace
