' Keeps the login users of customer branches: pick one by code, add, edit or delete it. OpType
' holds the mode and drives everything else. ClearText sets it to "", Add to "New", Edit to "Edit"
' and Delete to "Delete". User_Help refuses to run while it is New or Edit. Save packs the screen
' into a one-row table carrying OpType and sends it as XML to CustomerUserSave, reading success
' differently for a delete and a save. Edit and Delete rely on a user picked first, whose User_Id
' sits in the code box's Tag.
Namespace ELMEVEX
''' <summary>
''' Customer User Registration (Admin): the login users of a customer's branch (ELMEVEX_Customer_USER_MST, which
''' clsGblSearch.ELMEVEX_Customer_UserHelp and the customer order screens read), saved through CustomerUserSave.
''' </summary>
Public Class FormCustomerUserMaster
    Dim OpType As String

    ''' <summary>
    ''' Back to browse mode: no OpType, every box and Tag empty, and new users active by default.
    ''' All fields are locked except the code box, so F2 can still look a user up.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        For Each Box In {TextboxCode, TextboxName, TextboxPassword, TextBoxCustomer, TextBoxBranch, TextBoxEmailid}
            Box.Text = "" : Box.Tag = ""
        Next
        CheckboxActiveuser.Checked = True
        Call ToolbarWhenLoad(tbrGeneral)
        Call Enable_Disable_Controls(False)
        TextboxCode.Enabled = True
    End Sub

    ''' <summary>
    ''' The customer box is never enabled; it is only filled by the branch help.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        For Each Box In {TextboxCode, TextboxName, TextboxPassword, TextBoxBranch, TextBoxEmailid}
            Box.Enabled = Enable
        Next
        CheckboxActiveuser.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Any failure stops at the first empty field,
    ''' focuses it, and falls out returning the default False.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextboxCode.Text) = "" Then
            MsgBox("Please Enter the User code ", MsgBoxStyle.Critical, Me.Text)
            TextboxCode.Focus()
        ElseIf Trim(TextboxName.Text) = "" Then
            MsgBox("Please Enter the User Name ", MsgBoxStyle.Critical, Me.Text)
            TextboxName.Focus()
        ElseIf Trim(TextboxPassword.Text) = "" Then
            MsgBox("Please Enter the Password ", MsgBoxStyle.Critical, Me.Text)
            TextboxPassword.Focus()
        ElseIf Val(TextBoxBranch.Tag) = 0 Then
            MsgBox("Please select the Customer Branch", MsgBoxStyle.Critical, Me.Text)
            TextBoxBranch.Focus()
        Else
            Return True
        End If
    End Function

    Private Sub Save()
        ' A delete skips the checks, since only the picked user's id matters.
        If OpType <> "Delete" AndAlso Validate_ToSave() = False Then Exit Sub
        Dim Dt As New DataTable("ELMEVEX_Customer_USER_MST")
        For Each Column In {"User_Id", "User_Code", "User_Name", "Password", "Emailid", "User_Active", "Customer_Log", "Branch_Log", "Created_By", "OpType"}
            Dt.Columns.Add(Column)
        Next
        ' A new user's id goes as 0 because the blank Tag gives Val 0. The password goes through
        ' SimpleEnryptandDecrypt, the same call User_Help applies when reading it back.
        Dt.Rows.Add(Val(TextboxCode.Tag), Trim(TextboxCode.Text), Trim(TextboxName.Text), New userpasswlogin().SimpleEnryptandDecrypt(Trim(TextboxPassword.Text)).Passw,
                    Trim(TextBoxEmailid.Text), IIf(CheckboxActiveuser.Checked, "Y", "N"), Val(TextBoxCustomer.Tag), Val(TextBoxBranch.Tag), gblUserId, OpType)
        Dim Ds As New DataSet("ELMEVEX_Customer_USER_MST")
        Ds.Tables.Add(Dt)
        Dim Status As String
        Try
            Status = New WovenServ.WovenService().CustomerUserSave(GetXMLDoc(Ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A delete succeeds on a blank reply and a save on a positive number. A reply holding
        ' "50001" means the name is taken.
        If OpType = "Delete" And Trim(Status) = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            ClearText()
        ElseIf OpType <> "Delete" And Val(Status) > 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ClearText()
        ElseIf InStr(Status, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Same  Name Already Exists", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox(Status, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ' The help finds a user by its code.
    Private Sub User_Help()
        ' A lookup during Add or Edit would overwrite the entries being typed, so it is refused.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim User As clsGblSearch.ELMEVEX_Customer_UserType = New clsGblSearch().ELMEVEX_Customer_UserHelp(Trim(TextboxCode.Text))
        If User.Ret = False Then Exit Sub
        ' The id kept in the Tag is what a later Edit or Delete sends as User_Id.
        TextboxCode.Tag = User.User_Id : TextboxCode.Text = User.User_Code
        TextboxName.Text = User.User_Name
        TextboxPassword.Text = New userpasswlogin().SimpleEnryptandDecrypt(User.Password).Passw
        TextBoxEmailid.Text = User.Emailid
        TextBoxCustomer.Tag = User.Customer_Log : TextBoxCustomer.Text = User.CustomerName
        TextBoxBranch.Tag = User.Branch_Log : TextBoxBranch.Text = User.BranchName
        CheckboxActiveuser.Checked = (User.User_Active = "Y")
        ' The toolbar offers Edit and Delete, but the fields stay locked until Edit is pressed.
        Call ToolbarWhenEditOrDelete(tbrGeneral)
        Call Enable_Disable_Controls(False)
    End Sub

    ' The branch help gives the branch with its customer.
    Private Sub TextBoxBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBranch.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        ' The picked branch brings its customer along, so Customer_Log and Branch_Log are always
        ' set together.
        Dim Branch As clsGblSearch.ELMEVEX_BranchType = New clsGblSearch().ELMEVEX_BranchHelp(Trim(TextBoxBranch.Text))
        If Branch.Ret Then
            TextBoxBranch.Tag = Branch.Branch_Id : TextBoxBranch.Text = Branch.Branch_Name
            TextBoxCustomer.Tag = Branch.Customer_Id : TextBoxCustomer.Text = Branch.Customer_Name
        End If
    End Sub

    Private Sub TextboxCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxCode.KeyDown
        ' Only F2 opens the user help here; Enter does not.
        If e.KeyCode = Keys.F2 Then User_Help()
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                OpType = "New"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextboxCode.Focus()
            ' Edit keeps the loaded values and only unlocks them.
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ClearText()
            Case "Exit"
                Me.Close()
            Case "Help"
                ' OpType is cleared first, because User_Help would otherwise refuse after an Add
                ' or Edit.
                OpType = ""
                User_Help()
        End Select
    End Sub

    Private Sub FormCustomerUserMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearText()
    End Sub

    Private Sub FormCustomerUserMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
