' Keeps one outside service setting per record through a toolbar-driven form. Init clears the
' form, loads the login company and its branches, selects the login branch and leaves the fields
' locked. The Add, Edit and Delete buttons set OpType, which the company help and the checks
' before saving read. The settings help fills the form from a saved record and keeps its id in
' TextBoxURL.Tag. Save sends that id with the fields and OpType as one row of strings and reads
' the service's reply.
Namespace ELMEVEX
''' <summary>
''' API Config (Admin > API Config, Tag R): the outside GST service settings of a company and branch, one per bill type
''' (Einvoice, ECancel, Ewaybill ...) and environment (the Etype parameter), stored in TblApiConfig through ApiConfig_Save
''' and found again through ELMEVEX_ApiConfigHelp; the e-invoice and e-way bill screens read them.
''' </summary>
Public Class FormApiConfig
    ''' <summary>
    ''' The empty value means browse mode; ClearText and the Help button set it.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete

    Private Sub Init()
        ' ClearText blanks the company and its tag, so the company is filled after it;
        ' FillBranches then reads the tag just set.
        ClearText()
        ' The tag holds the company id; FillBranches, Validate_ToSave and Save read it with Val,
        ' so an empty tag counts as 0.
        TextBoxCompany.Text = Trim(gblCompDet.Company) : TextBoxCompany.Tag = Val(gblCompId)
        FillBranches()
        SelectBranch(Val(gblBranchId))
    End Sub
    Private Sub ClearText()
        OpType = ""
        TextBoxCompany.Tag = "" : TextBoxCompany.Text = ""
        ComboBoxBillType.Text = "" : ComboBoxProductiontype.Text = ""
        For Each T As TextBox In {TextBoxURL, TextBoxCustomerCode, TextBoxAPIId, TextBoxAPISecret, TextBoxUserName, TextBoxPassword}
            T.Text = ""
        Next
        ' TextBoxURL.Tag holds the loaded record's id; emptying it makes the next Save send AId 0.
        TextBoxURL.Tag = ""
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        ' The fields stay locked until Add or Edit unlocks them.
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        For Each C As Control In {ComboBoxBranch, ComboBoxBillType, ComboBoxProductiontype, TextBoxURL, TextBoxCustomerCode, TextBoxAPIId, TextBoxAPISecret, TextBoxUserName, TextBoxPassword}
            C.Enabled = Enable
        Next
    End Sub
    ''' <summary>The branches of the company in the company box.</summary>
    Private Sub FillBranches()
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select Branch_Id,Branch_Name from ELMEVEX_COMPANY_BRANCH where Company_Id=@Company_Id order by Branch_Name",
            {New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)}})
        ' The list is unbound first, so a company whose query returns nothing shows no branches
        ' instead of the previous company's.
        ComboBoxBranch.DataSource = Nothing
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Exit Sub
        ComboBoxBranch.DisplayMember = "Branch_Name"
        ComboBoxBranch.ValueMember = "Branch_Id"
        ComboBoxBranch.DataSource = Ds.Tables(0)
    End Sub

    Private Sub SelectBranch(ByVal Branch_Id As Long)
        For i As Integer = 0 To ComboBoxBranch.Items.Count - 1
            ' The loop does not stop at a match, so with repeated ids the last match is selected;
            ' with no match the selection stays as the binding left it.
            If Val(CType(ComboBoxBranch.Items(i), DataRowView)("Branch_Id")) = Branch_Id Then ComboBoxBranch.SelectedIndex = i
        Next
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' Add starts from Init, so the company and branch return to the login ones and AId
                ' is cleared before the fields unlock.
                Init()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                ComboBoxBillType.Focus()
            Case "Edit"
                ' Edit keeps the fields and the AId the help loaded; after Init alone, AId stays
                ' 0.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Validate_ToSave lets Delete through without any check, so the row sent is
                ' whatever the form shows.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                ' OpType is cleared first, so the company help stays closed after a record is
                ' loaded.
                OpType = "" : ApiConfig_Help()
        End Select
    End Sub

    Private Sub Company_Help()
        ' The company can only be changed while adding or editing.
        If OpType <> "New" And OpType <> "Edit" Then Exit Sub
        Dim Ret As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), "")
        If Ret.Ret Then
            TextBoxCompany.Text = Trim(Ret.Company_Name) : TextBoxCompany.Tag = Val(Ret.Company_Id)
            FillBranches()
        End If
    End Sub

    ''' <summary>The settings of the company in the box (all companies when it is empty), searched by the user name typed.</summary>
    Private Sub ApiConfig_Help()
        Try
            ' A nonzero company id limits the search to that company; otherwise no filter is
            ' passed.
            Dim Ret As clsGblSearch.ELMEVEX_ApiConfigType = New clsGblSearch().ELMEVEX_ApiConfigHelp(Trim(TextBoxUserName.Text), IIf(Val(TextBoxCompany.Tag) <> 0, " where AC.CompanyID = " & Val(TextBoxCompany.Tag), ""))
            If Ret.Ret = False Then Exit Sub
            ' The company tag is set before FillBranches because that method queries by it;
            ' SelectBranch needs the list filled first.
            TextBoxCompany.Text = Ret.Company_Name : TextBoxCompany.Tag = Ret.CompanyID
            FillBranches()
            SelectBranch(Ret.BranchID)
            TextBoxURL.Tag = Ret.AId
            ComboBoxBillType.Text = Ret.BillType : ComboBoxProductiontype.Text = Ret.Productiontype
            TextBoxURL.Text = Ret.URL : TextBoxCustomerCode.Text = Ret.CustomerCode
            TextBoxAPIId.Text = Ret.APIId : TextBoxAPISecret.Text = Ret.APISecret
            TextBoxUserName.Text = Ret.USERName : TextBoxPassword.Text = Ret.Password
            ToolbarWhenEditOrDelete(tbrGeneral)
            ' A loaded record is shown locked until Edit is pressed.
            Enable_Disable_Controls(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Function Validate_ToSave() As Boolean
        If OpType = "Delete" Then Return True
        ' A SelectedIndex below zero means no branch is picked, including when the company has
        ' none.
        If Val(TextBoxCompany.Tag) = 0 Or ComboBoxBranch.SelectedIndex < 0 Then
            MsgBox("Please Select the Company and Branch", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Exit Function
        End If
        If Trim(ComboBoxBillType.Text) = "" Then
            MsgBox("Please Select the Bill Type", MsgBoxStyle.Information, Me.Text)
            ComboBoxBillType.Focus()
            Exit Function
        End If
        If Trim(ComboBoxProductiontype.Text) = "" Then
            MsgBox("Please Select the Production Type", MsgBoxStyle.Information, Me.Text)
            ComboBoxProductiontype.Focus()
            Exit Function
        End If
        If Trim(TextBoxURL.Text) = "" Then
            MsgBox("Please Enter the URL", MsgBoxStyle.Information, Me.Text)
            TextBoxURL.Focus()
            Exit Function
        End If
        Return True
    End Function

    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("TblApiConfig")
        Dim dt As New DataTable("TblApiConfig")
        ' Every column is a string, so the numeric ids go as text, for example "0" for a record
        ' not loaded through the help.
        For Each C As String In {"AId", "CompanyID", "BranchID", "USERName", "Password", "BillType", "Productiontype", "URL", "CustomerCode", "APIId", "APISecret", "OpType"}
            dt.Columns.Add(C, Type.GetType("System.String"))
        Next
        ' The values follow the order of the column list above.
        dt.Rows.Add(Val(TextBoxURL.Tag), Val(TextBoxCompany.Tag), Val(ComboBoxBranch.SelectedValue), Trim(TextBoxUserName.Text), Trim(TextBoxPassword.Text),
                    Trim(ComboBoxBillType.Text), Trim(ComboBoxProductiontype.Text), Trim(TextBoxURL.Text), Trim(TextBoxCustomerCode.Text), Trim(TextBoxAPIId.Text),
                    Trim(TextBoxAPISecret.Text), OpType)
        ds.Tables.Add(dt)
        Dim StrRes As String
        Cursor = Cursors.AppStarting
        Try
            StrRes = New WovenServ.WovenService().ApiConfig_Save(GetXMLDoc(ds))
            ' A blank reply is turned into 1 so the check below treats it as success.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' Val reads only leading digits, so the 50001 test applies to replies that begin with
        ' text, such as "Error 50001 ..."; any other non-numeric reply is shown as an error and
        ' the form keeps its data.
        If Val(StrRes) <> 0 Then
            MsgBox(IIf(OpType = "Delete", "Record Deleted", "Record Saved"), MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Same Bill Type Already Configured", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

    Private Sub FormApiConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        ' Both F2 and Enter open the company help, which itself acts only while adding or editing.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Company_Help()
    End Sub
    Private Sub FormApiConfig_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FormApiConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
