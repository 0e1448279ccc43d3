' Maintains user records on one form. A toolbar button or function key sets the mode in OpType,
' and a name lookup fills every field from a chosen user. Save packs the fields into a one-row
' DataSet and sends it as XML to the WovenService UserSave call. OpType is the state the parts
' share: "New" or "Edit" while fields are editable, "Delete" just before a delete, and "" while
' browsing. The user lookup runs only when OpType is neither "New" nor "Edit", and the department
' and designation lookups run only when it is one of them. Two queries against Elmevex_User_Mst
' decide whether the admin and credit-access controls are shown.
Imports System.Xml

Namespace ELMEVEX
Public Class FormUserMaster
    ''' <summary>
    ''' Current mode of the form. It is "" while browsing or after a clear, "New" after Add, "Edit"
    ''' after Edit and "Delete" just before a delete. Save sends it in the OpType column and chooses
    ''' its messages by it.
    ''' </summary>
    Dim OpType As String


    ''' <summary>
    ''' Resets the form through ClearText, then re-enables the five core entry fields. After a
    ''' cancel the user can type straight into code, name, password, department and designation,
    ''' while the other inputs stay disabled by ClearText.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        OpType = ""
        TextboxCode.Enabled = True
        TextboxName.Enabled = True
        TextboxPassword.Enabled = True
        TextBoxDepartment.Enabled = True
        TextBoxDesignation.Enabled = True

        If TextboxCode.Enabled = True Then TextboxCode.Focus()
    End Sub
    ''' <summary>
    ''' Returns every field to its empty or default state and the toolbar to its load state. It then
    ''' disables all inputs except TextboxName, so the only action left is a name lookup. Tags are
    ''' cleared as well, which matters because Save reads the user id from TextboxCode.Tag and
    ''' validation reads department and designation from their Tags.
    ''' </summary>
    Private Sub ClearText()
        TextboxCode.Enabled = True
        OpType = ""
        TextboxCode.Text = ""
        TextboxCode.Tag = ""
        TextboxName.Text = ""
        TextboxName.Tag = ""
        TextboxPassword.Text = ""
        TextboxPassword.Tag = ""
        TextBoxDepartment.Text = ""
        TextBoxDepartment.Tag = ""
        TextBoxDesignation.Text = ""
        TextBoxDesignation.Tag = ""
        TextBoxEmailid.Text = ""
        TextBoxEmailid.Tag = ""
        txtPhoneNo.Text = ""
        txtMobileNo.Text = ""
        RadiobuttonNo.Checked = True
        ChkSpecialUser.Checked = False

        ChkSalesMan.Checked = False
        Call ToolbarWhenLoad(tbrGeneral)
        Call Enable_Disable_Controls(False)
        ' Enable_Disable_Controls(False) also disables TextboxName, so it is switched back on here
        ' to keep the name search usable.
        TextboxName.Enabled = True
        If TextboxName.Enabled = True Then TextboxName.Focus()
        BranchRadioNO.Checked = True

        ' New entries default to active. The same checkbox filters the name lookup by User_Active,
        ' so by default only active users are found.
        CheckboxActiveuser.Checked = True
        ChkAdmin.Checked = False
        ChckAuUser.Checked = False
        ChckAlertLogin.Checked = False
        cbkSalesInvAlert.Checked = False
        CbkPaymentFollowUpAlert.Checked = False
        CheckBoxCreditAccess.Checked = False
        TextBoxCreditPassword.Text = ""
        ChkAdmin.Visible = False

        ' GetCreditAccess_New returns True once any user already has Credit_Access 'Y', and the
        ' credit checkbox, password box and label are then hidden. A count of 0 shows them; a
        ' count of 1 or more hides them.
        If GetCreditAccess_New() = True Then
            CheckBoxCreditAccess.Visible = False
            TextBoxCreditPassword.Visible = False
            LblCreditPassword.Visible = False
        Else
            CheckBoxCreditAccess.Visible = True
            TextBoxCreditPassword.Visible = True
            LblCreditPassword.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Switches every editable input on or off together. CheckboxActiveuser and ChkAdmin are not in
    ''' this list, so their enabled state is never changed here.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxCode.Enabled = Enable
        TextboxName.Enabled = Enable
        TextboxPassword.Enabled = Enable
        TextBoxDepartment.Enabled = Enable
        TextBoxDesignation.Enabled = Enable
        TextBoxEmailid.Enabled = Enable
        RadiobuttonYes.Enabled = Enable
        RadiobuttonNo.Enabled = Enable
        ChkSpecialUser.Enabled = Enable
        ChkSalesMan.Enabled = Enable
        BranchRadioYes.Enabled = Enable
        BranchRadioNO.Enabled = Enable
        ChckAlertLogin.Enabled = Enable
        ChckAuUser.Enabled = Enable
        cbkSalesInvAlert.Enabled = Enable
        txtPhoneNo.Enabled = Enable
        txtMobileNo.Enabled = Enable
        CbkPaymentFollowUpAlert.Enabled = Enable

        CheckBoxCreditAccess.Enabled = Enable
        TextBoxCreditPassword.Enabled = Enable
    End Sub
    ''' <summary>
    ''' Opens the shared user search, seeded with the typed name. When a user is picked, it copies
    ''' each stored field onto the form, sets the toolbar for edit or delete and locks the inputs.
    ''' It is reached from the Help button, from F2 or Enter in the name box, and from a click on
    ''' the name label.
    ''' </summary>
    Private Sub User_help()

        ' Returns at once while adding or editing, so a lookup cannot overwrite a record being
        ' entered.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub

        Dim sWhere As String = ""
        Dim ssql As String
        Dim Gbl_Search As New clsGblSearch
        Dim pd As New userpasswlogin
        Dim objMradio As clsGblSearch.ELMEVEX_UserType
        objMradio = New clsGblSearch.ELMEVEX_UserType
        Dim objPswset As userpasswlogin.loginuserType
        objPswset = New userpasswlogin.loginuserType
        Try
            ' The active checkbox doubles as a filter. Checked gives " And User_Active='Y'" and
            ' unchecked gives " And User_Active='N'", so inactive users are found only after
            ' unchecking it.
            sWhere = " And User_Active='" & IIf(CheckboxActiveuser.Checked = True, "Y", "N") & "'"
            ' When the logged-in session is not an admin (gblAdminUser "N"), admin users are left
            ' out of the search.
            If gblAdminUser = "N" Then
                sWhere = sWhere & " And AdminUser ='N'"
            End If

            objMradio = Gbl_Search.ELMEVEX_UserHelp(Trim(TextboxName.Text), sWhere)


            If objMradio.Ret = True Then
                ' TextboxCode.Tag carries the numeric User_Id. Save sends it as User_Id, so this
                ' lookup is what makes a later edit or delete target the existing row.
                TextboxCode.Tag = Val(objMradio.User_Id)
                TextboxCode.Text = Trim(objMradio.User_Code)
                TextboxName.Text = Trim(objMradio.User_Name)
                ' The stored password is passed through SimpleEnryptandDecrypt and its Passw
                ' result is shown. Save makes the same call before filling the Password column.
                objPswset = pd.SimpleEnryptandDecrypt(Trim(objMradio.Password))
                TextboxPassword.Text = objPswset.Passw
                TextBoxDepartment.Text = Trim(objMradio.Department)
                ' The Tags are set to 1 rather than a real id. Validate_ToSave only checks for a
                ' non-zero Tag, so it accepts the loaded department and designation without a new
                ' lookup.
                TextBoxDepartment.Tag = 1
                TextBoxDesignation.Tag = 1
                TextBoxDesignation.Text = Trim(objMradio.Designation)
                TextBoxEmailid.Text = Trim(objMradio.Emailid)
                If Trim(objMradio.Special_User) = "Y" Then
                    ChkSpecialUser.Checked = True
                Else
                    ChkSpecialUser.Checked = False

                End If
                ' Also copies the raw special-user flag into Get_Special_User, which is declared
                ' outside this class.
                Get_Special_User = Trim(objMradio.Special_User)
                If Trim(objMradio.SalesMan) = "Y" Then
                    ChkSalesMan.Checked = True
                Else
                    ChkSalesMan.Checked = False
                End If
                If Trim(objMradio.Customer_Log) = "Y" Then
                    RadiobuttonYes.Checked = True
                    RadiobuttonNo.Checked = False
                Else
                    RadiobuttonNo.Checked = True
                    RadiobuttonYes.Checked = False
                End If
                If Trim(objMradio.Branch_Log) = "Y" Then
                    BranchRadioYes.Checked = True
                    BranchRadioNO.Checked = False
                Else
                    BranchRadioNO.Checked = True
                    BranchRadioYes.Checked = False
                End If
                If Trim(objMradio.User_Active) = "Y" Then
                    CheckboxActiveuser.Checked = True
                Else
                    CheckboxActiveuser.Checked = False
                End If
                ' The admin checkbox is shown only for a user whose AdminUser is 'Y'; for any
                ' other user it is hidden and unchecked.
                If Trim(objMradio.AdminUser) = "Y" Then
                    ChkAdmin.Checked = True
                    ChkAdmin.Visible = True
                Else
                    ChkAdmin.Checked = False
                    ChkAdmin.Visible = False
                End If
                If Trim(objMradio.Auth_User) = "Y" Then
                    ChckAuUser.Checked = True
                    ChckAuUser.Visible = True

                Else
                    ChckAuUser.Checked = False
                End If
                If Trim(objMradio.SalesInvAlert) = "Y" Then
                    cbkSalesInvAlert.Checked = True
                Else
                    cbkSalesInvAlert.Checked = False
                End If

                If Trim(objMradio.Trans_Alert_Reqd) = "Y" Then
                    ChckAlertLogin.Checked = True
                    ChckAlertLogin.Visible = True
                Else
                    ChckAlertLogin.Checked = False
                End If

                If Trim(objMradio.PaymentFollowUpAlert) = "Y" Then
                    CbkPaymentFollowUpAlert.Checked = True
                Else
                    CbkPaymentFollowUpAlert.Checked = False
                End If

                ' A loaded user with credit access shows the credit controls together with the
                ' stored credit password. For any other user, visibility follows the same rule as
                ' in ClearText: hidden once any user holds credit access.
                If Trim(objMradio.Credit_Access) = "Y" Then
                    CheckBoxCreditAccess.Checked = True
                    CheckBoxCreditAccess.Visible = True

                    TextBoxCreditPassword.Text = Trim(objMradio.Credit_Password)
                    TextBoxCreditPassword.Visible = True
                    LblCreditPassword.Visible = True

                Else
                    If GetCreditAccess_New() = True Then
                        CheckBoxCreditAccess.Visible = False
                        TextBoxCreditPassword.Visible = False
                        LblCreditPassword.Visible = False
                    Else
                        CheckBoxCreditAccess.Visible = True
                        TextBoxCreditPassword.Visible = True
                        LblCreditPassword.Visible = True
                    End If

                End If
                txtPhoneNo.Text = Trim(objMradio.PhoneNo)
                txtMobileNo.Text = Trim(objMradio.MobileNo)
                ' After a pick the toolbar switches to its edit/delete state and the inputs stay
                ' locked until Edit is pressed. OpType stays "", so the form is not yet in a save
                ' mode.
                Call ToolbarWhenEditOrDelete(tbrGeneral)
                Call Enable_Disable_Controls(False)
                OpType = ""
            End If

        Catch myexception As Exception
            ' A failure in the search or in reading the result is shown here, and fields already
            ' filled keep their values.
            MessageBox.Show(myexception.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Validates, builds a single-row ELMEVEX_USER_MST table from the form, sends it as XML to
    ''' UserSave and reports the outcome. The same call serves add, edit and delete; the OpType
    ''' column carries the mode, and the local messages also follow OpType.
    ''' </summary>
    Private Function Save()
        ' Validate_ToSave returns its default False on the first missing field, so nothing is
        ' built or sent.
        If Validate_ToSave() = False Then Exit Function
        Dim ObjDs As New DataSet("ELMEVEX_USER_MST")
        Dim ObjDr As DataRow
        Dim ObjDt As DataTable
        Dim Status, sXML As String
        Dim result As String
        Dim serverDate As String
        Dim objUser As New userpasswlogin
        Dim P As userpasswlogin.loginuserType
        Dim xmlDoc As XmlDocument

        Me.Cursor = Cursors.AppStarting

        ' The Password column gets the Passw result of SimpleEnryptandDecrypt, while New_Password
        ' gets the trimmed text exactly as typed.
        P = objUser.SimpleEnryptandDecrypt(TextboxPassword.Text)

        ObjDt = New DataTable("ELMEVEX_USER_MST")

        ' These column names and types shape the XML that UserSave receives, so renaming or
        ' retyping a column changes what is sent.
        With ObjDt
            .Columns.Add("User_Id", Type.GetType("System.Int64"))
            .Columns.Add("User_Code", Type.GetType("System.String"))
            .Columns.Add("User_Name", Type.GetType("System.String"))
            .Columns.Add("Password", Type.GetType("System.String"))
            .Columns.Add("Department", Type.GetType("System.String"))
            .Columns.Add("Designation", Type.GetType("System.String"))

            .Columns.Add("EmailId", Type.GetType("System.String"))
            .Columns.Add("User_Active", Type.GetType("System.String"))
            .Columns.Add("Special_User", Type.GetType("System.String"))
            .Columns.Add("SalesMan", Type.GetType("System.String"))
            .Columns.Add("Customer_Log", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("Branch_Log", Type.GetType("System.String"))
            .Columns.Add("AdminUser", Type.GetType("System.String"))
            .Columns.Add("Auth_User", Type.GetType("System.String"))
            .Columns.Add("Trans_Alert_Reqd", Type.GetType("System.String"))
            .Columns.Add("SalesInvAlert", Type.GetType("System.String"))
            .Columns.Add("PhoneNo", Type.GetType("System.String"))
            .Columns.Add("MobileNo", Type.GetType("System.String"))
            .Columns.Add("New_Password", Type.GetType("System.String"))
            .Columns.Add("PaymentFollowUpAlert", Type.GetType("System.String"))
            .Columns.Add("Credit_Access", Type.GetType("System.String"))
            .Columns.Add("Credit_Password", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        ObjDr = ObjDt.NewRow
        ' Val of an empty Tag is 0, so a new user goes out with User_Id 0, while a user loaded by
        ' lookup carries its real id.
        ObjDr("User_Id") = Val(TextboxCode.Tag)
        ObjDr("User_Code") = Trim(TextboxCode.Text)
        ObjDr("User_Name") = Trim(TextboxName.Text)
        ObjDr("Password") = P.Passw
        ObjDr("Department") = Trim(TextBoxDepartment.Text)
        ObjDr("Designation") = Trim(TextBoxDesignation.Text)
        ObjDr("EmailId") = Trim(TextBoxEmailid.Text)

        ObjDr("New_Password") = Trim(TextboxPassword.Text)

        If CheckboxActiveuser.Checked = True Then Status = "Y" Else Status = "N"
        If ChkSpecialUser.Checked = True Then ObjDr("Special_User") = "Y" Else ObjDr("Special_User") = "N"
        If ChkSalesMan.Checked = True Then ObjDr("SalesMan") = "Y" Else ObjDr("SalesMan") = "N"
        If cbkSalesInvAlert.Checked = True Then ObjDr("SalesInvAlert") = "Y" Else ObjDr("SalesInvAlert") = "N"
        If RadiobuttonYes.Checked = True Then ObjDr("Customer_Log") = "Y" Else ObjDr("Customer_Log") = "N"
        If BranchRadioYes.Checked = True Then ObjDr("Branch_Log") = "Y" Else ObjDr("Branch_Log") = "N"
        If CheckboxActiveuser.Checked = True Then ObjDr("User_Active") = "Y" Else ObjDr("User_Active") = "N"

        ' Builds a yyyymmdd string from the local date with zero-padded month and day. For
        ' example, month 3 and day 7 give the year followed by "0307".
        serverDate = Year(Today) & IIf(Month(Today) < 10, "0" & Month(Today), Month(Today)) & _
            IIf(DateAndTime.Day(Today) < 10, "0" & DateAndTime.Day(Today), DateAndTime.Day(Today))


        ' Created and modified fields both get the current user and this date, so the row holds
        ' the same values in every mode and only OpType tells the modes apart.
        ObjDr("Created_By") = gblUserId
        ObjDr("Created_Date") = serverDate
        ObjDr("Modify_By") = gblUserId
        ObjDr("Modify_Date") = serverDate
        ObjDr("OpType") = OpType
        If ChkAdmin.Checked = True Then ObjDr("AdminUser") = "Y" Else ObjDr("AdminUser") = "N"
        If ChckAuUser.Checked = True Then ObjDr("Auth_User") = "Y" Else ObjDr("Auth_User") = "N"
        If ChckAlertLogin.Checked = True Then ObjDr("Trans_Alert_Reqd") = "Y" Else ObjDr("Trans_Alert_Reqd") = "N"
        If CbkPaymentFollowUpAlert.Checked = True Then ObjDr("PaymentFollowUpAlert") = "Y" Else ObjDr("PaymentFollowUpAlert") = "N"

        If CheckBoxCreditAccess.Checked = True Then ObjDr("Credit_Access") = "Y" Else ObjDr("Credit_Access") = "N"
        ' Unchecking credit access clears this text box, so an unchecked box normally sends an
        ' empty credit password.
        ObjDr("Credit_Password") = Trim(TextBoxCreditPassword.Text)


        ObjDr("PhoneNo") = Trim(txtPhoneNo.Text)
        ObjDr("MobileNo") = Trim(txtMobileNo.Text)
        ObjDt.Rows.Add(ObjDr)
        ObjDs.Tables.Add(ObjDt)

        Dim wservice As New WovenServ.WovenService
        Try
            ' UserSave returns a status string, and an empty reply is turned into 1, which counts
            ' as success below. If the call throws, the error is shown, the cursor is restored and
            ' the function stops with the form unchanged.
            Status = wservice.UserSave(GetXMLDoc(ObjDs))
            If Trim(Status) = "" Then Status = 1
        Catch myexception As Exception
            MsgBox(myexception.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try


        ' Success means Val(Status) > 0: a reply of "5" counts as saved, while "0" or text
        ' starting with a non-digit counts as failure. For add or edit, a failing reply that
        ' contains 50001 is reported as a duplicate name; any other failure shows the reply
        ' itself.
        If (OpType = "New") Or (OpType = "Edit") Then

            If Val(Status) > 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                ' Clearing after success also resets OpType to "" and returns the toolbar to its
                ' load state.
                Call ClearText()
            Else
                If InStr(Status, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same  Name Already Exists", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox(Status, MsgBoxStyle.Critical, Me.Text)
                End If
                Me.Cursor = Cursors.Default
                If TextboxName.Enabled = True Then TextboxName.Focus()
            End If

        Else

            ' Every OpType other than "New" or "Edit", including "Delete", uses the delete
            ' messages, and a failure shows Global_Delete_Transaction_Found_Message.
            If Val(Status) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Call ClearText()
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Critical, Me.Text)
                Me.Cursor = Cursors.Default
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads the user code for the id held in TextboxCode.Tag with a direct query through
    ''' ExecuteQuery and GetDataSet. On an empty result, Rows(0) throws and the empty Catch leaves
    ''' TextboxCode unchanged; any other error ends the same way.
    ''' </summary>
    Private Sub RetriveCode()
        Dim ds As New DataSet
        Dim sFilter As String
        Dim strResult As String
        Dim WovenService As New WovenServ.WovenService
        Try
            sFilter = "Select User_Code from ELMEVEX_USER_MST where User_Id=" & Val(TextboxCode.Tag)
            strResult = WovenService.ExecuteQuery(Trim(sFilter)).OuterXml
            ds = GetDataSet(strResult, "")

            If ds.Tables.Count > 0 Then
                TextboxCode.Text = Trim(ds.Tables(0).Rows(0).Item("User_Code"))
            End If
        Catch myExcept As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Checks fields in a fixed order: code, name, password, department, designation, then the
    ''' credit password when credit access is on. It shows one message for the first gap, focuses
    ''' that field if enabled and returns the default False. Department and designation are judged
    ''' by their Tags, so text typed without picking from the lookup leaves the Tag "" or 0 and
    ''' fails.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean

        If Trim(TextboxCode.Text) = "" Then
            MsgBox("Please Enter the User code ", MsgBoxStyle.Critical, Me.Text)
            If TextboxCode.Enabled = True Then TextboxCode.Focus()
            Exit Function

        ElseIf Trim(TextboxName.Text) = "" Then
            MsgBox("Please Enter the User Name ", MsgBoxStyle.Critical, Me.Text)
            If TextboxName.Enabled = True Then TextboxName.Focus()
            Exit Function

        ElseIf Trim(TextboxPassword.Text) = "" Then
            MsgBox("Please Enter the Password ", MsgBoxStyle.Critical, Me.Text)
            If TextboxPassword.Enabled = True Then TextboxPassword.Focus()
            Exit Function


        ElseIf Val(TextBoxDepartment.Tag) = 0 Then
            MsgBox("Please select department", MsgBoxStyle.Critical, Me.Text)
            If TextBoxDepartment.Enabled = True Then TextBoxDepartment.Focus()
            Exit Function

        ElseIf Val(TextBoxDesignation.Tag) = 0 Then
            MsgBox("Please select designation", MsgBoxStyle.Critical, Me.Text)
            If TextBoxDesignation.Enabled = True Then TextBoxDesignation.Focus()
            Exit Function

        ElseIf CheckBoxCreditAccess.Checked = True Then
            If Trim(TextBoxCreditPassword.Text) = "" Then
                MsgBox("Please Enter the Credit Passward", MsgBoxStyle.Critical, Me.Text)
                If TextBoxCreditPassword.Enabled = True Then TextBoxCreditPassword.Focus()
                Exit Function
            End If
        End If
        Return True
    End Function

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Dispatches on the button Tag. Add and Edit set OpType and unlock the inputs. Delete
    ''' confirms, sets OpType to "Delete" and calls Save, while the Save button calls Save with the
    ''' current OpType. Mode confirms and resets through Init, and Help clears OpType so the lookup
    ''' can run.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' Order matters here: ClearText locks the inputs and resets OpType, so unlocking
                ' and setting "New" must come after it.
                Call ClearText()
                Call Enable_Disable_Controls(True)
                OpType = "New"
                Call ToolbarWhenAdd(tbrGeneral)
                TextboxCode.Focus()
                ' The admin checkbox appears on a new user only while no admin user exists, so
                ' only the first admin can be marked from this form.
                If GetAdminUser() = True Then
                    ChkAdmin.Visible = False
                Else
                    ChkAdmin.Visible = True
                End If
                If GetCreditAccess_New() = True Then
                    CheckBoxCreditAccess.Visible = False
                    TextBoxCreditPassword.Visible = False
                    LblCreditPassword.Visible = False
                Else
                    CheckBoxCreditAccess.Visible = True
                    TextBoxCreditPassword.Visible = True
                    LblCreditPassword.Visible = True
                End If
            Case "Edit"
                ' Edit keeps the loaded values and only unlocks them. The id in TextboxCode.Tag is
                ' left in place, so Save targets that user.
                OpType = "Edit"
                Call Enable_Disable_Controls(True)
                Call ToolbarWhenAdd(tbrGeneral)
                If TextboxCode.Enabled = True Then TextboxCode.Focus()

            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub

                OpType = "Delete"

                Call Save()
            Case "Exit"
                CloseButton_Click(sender, e)
            Case "Save"
                Call Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub

                Call Init()
                Exit Select
            Case "Help"
                ' OpType is cleared first because User_help does nothing in New or Edit mode, so
                ' pressing Help during an add or edit abandons it for a lookup.
                OpType = ""

                Call User_help()
            Case "Print"

        End Select
    End Sub

    ''' <summary>
    ''' Function keys work through the toolbar: each builds click arguments for a fixed button index
    ''' and fires only when that button is visible, so a key does nothing in a mode where its button
    ''' is hidden. The index order of tbrGeneral.Buttons must match these mappings; F7 and F2 both
    ''' target index 8.
    ''' </summary>
    Private Sub FormCategoryMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F12 Then    'ADD Mode for Master
            Dim args As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then Call tbrGeneral_ButtonClick(sender, args)
        End If
        If e.KeyCode = Keys.F3 Then     'Edit the Recode
            Dim args As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then Call tbrGeneral_ButtonClick(sender, args)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim args As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then Call tbrGeneral_ButtonClick(sender, args)
        End If
        If e.KeyCode = Keys.F6 Then    'DELETE MODE
            Dim args As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then Call tbrGeneral_ButtonClick(sender, args)
        End If
        If e.KeyCode = Keys.F7 Then    'SEARCH 
            Dim args As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then Call tbrGeneral_ButtonClick(sender, args)
        End If
        If e.KeyCode = Keys.F8 Then     'CLOSE THE RECORD
            Dim args As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then Call tbrGeneral_ButtonClick(sender, args)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim args As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then Call tbrGeneral_ButtonClick(sender, args)
        End If
        If e.KeyCode = Keys.F2 Then
            Dim args As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then Call tbrGeneral_ButtonClick(sender, args)
        End If

        If e.KeyCode = Keys.Enter Then
            ' Turns Enter into Tab to move focus to the next field.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub TextboxName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyDown
        ' F2 or Enter in the name box runs the user lookup; in New or Edit mode User_help returns
        ' without searching.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call User_help()
        End If
    End Sub
    Private Sub TextboxName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyUp
        ' On each key release, text made only of spaces is emptied and the Tag cleared.
        If Trim(TextboxName.Text) = "" Then
            TextboxName.Text = ""
            TextboxName.Tag = ""
        End If
    End Sub


    Private Sub LabelName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelName.Click
        Call User_help()
    End Sub

    ''' <summary>
    ''' Returns True when at least one row in Elmevex_User_Mst has AdminUser 'Y'. A Nothing DataSet,
    ''' or one with no tables or no rows, gives False.
    ''' </summary>
    Private Function GetAdminUser() As Boolean
        Dim Sql As String
        Dim xmlstr As String
        Dim ds As DataSet
        Dim Adminuserexist As Boolean = False
        Dim WovenService As New WovenServ.WovenService
        Sql = "Select * from Elmevex_User_Mst where AdminUser='Y' "
        xmlstr = WovenService.ExecuteQuery(Sql.ToString).OuterXml
        ds = GetDataSet(xmlstr, "")
        If ds Is Nothing Then Return Adminuserexist
        If ds.Tables.Count <> 0 Then
            If ds.Tables(0).Rows.Count <> 0 Then
                Adminuserexist = True
            End If
        End If
        Return Adminuserexist
    End Function

    ''' <summary>
    ''' Counts users with Credit_Access 'Y' and returns True when the count is not 0. The first cell
    ''' is compared as text with "0", so a count of 2 gives True and a count of 0 gives False. A
    ''' Nothing DataSet or one with no tables gives False.
    ''' </summary>
    Private Function GetCreditAccess_New() As Boolean
        Dim Sql As String
        Dim xmlstr As String
        Dim ds As DataSet
        Dim Creditaccess As Boolean = False
        Dim WovenService As New WovenServ.WovenService
        Sql = "Select COUNT(Credit_Access) from Elmevex_User_Mst where Credit_Access='Y' "
        xmlstr = WovenService.ExecuteQuery(Sql.ToString).OuterXml
        ds = GetDataSet(xmlstr, "")
        If ds Is Nothing Then Return Creditaccess
        If ds.Tables.Count <> 0 Then
            If ds.Tables(0).Rows(0).Item(0).ToString = 0.ToString() Then
                Creditaccess = False
            Else
                Creditaccess = True
            End If
        End If
        Return Creditaccess
    End Function

    ''' <summary>
    ''' Shows the selected option in green and the other in navy. Each handler of the pair sets both
    ''' colours, so the two stay consistent whichever one fires.
    ''' </summary>
    Private Sub RadiobuttonYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobuttonYes.CheckedChanged
        If RadiobuttonYes.Checked = True Then

            RadiobuttonYes.ForeColor = Color.Green
            RadiobuttonNo.ForeColor = Color.Navy

        End If

    End Sub

    Private Sub RadiobuttonNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobuttonNo.CheckedChanged
        If RadiobuttonNo.Checked = True Then

            RadiobuttonYes.ForeColor = Color.Navy
            RadiobuttonNo.ForeColor = Color.Green

        End If
    End Sub

    ''' <summary>
    ''' The form opens in the cleared, locked state with only the name lookup available.
    ''' </summary>
    Private Sub FormUserMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call ClearText()
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub LabelDepartment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDepartment.Click
        ' Passes a synthetic F2 to the department key handler, so a label click behaves like
        ' pressing F2 in that box.
        Dim Keyargs As New KeyEventArgs(Keys.F2)
        TextBoxDepartment_KeyDown(sender, Keyargs)
    End Sub

    ''' <summary>
    ''' Runs only in New or Edit mode. The picked department comes back as an ELMEVEX_UOMType
    ''' result: its UOM_Id goes into the Tag that validation checks and its UOM_Description into the
    ''' text.
    ''' </summary>
    Private Sub DEPARTMENT_Help()
        If OpType = "New" Or OpType = "Edit" Then
            Dim sWhere As String = ""
            Dim Gbl_Search As New clsGblSearch
            Dim objMCustomerType As clsGblSearch.ELMEVEX_UOMType
            objMCustomerType = New clsGblSearch.ELMEVEX_UOMType
            Try
                objMCustomerType = Gbl_Search.ELMEVEX_DEPARTMENTHelp(Trim(TextBoxDepartment.Text), sWhere)
                If objMCustomerType.Ret = True Then
                    TextBoxDepartment.Tag = Val(objMCustomerType.UOM_Id)
                    TextBoxDepartment.Text = Trim(objMCustomerType.UOM_Description)
                End If

            Catch myexception As Exception
                MessageBox.Show(myexception.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End If
    End Sub

    Private Sub TextBoxDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDepartment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Call DEPARTMENT_Help()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as DEPARTMENT_Help for designation: runs only in New or Edit mode and stores
    ''' the picked UOM_Id in the Tag that Validate_ToSave requires to be non-zero.
    ''' </summary>
    Private Sub Designation_Help()
        If OpType = "New" Or OpType = "Edit" Then
            Dim sWhere As String = ""
            Dim Gbl_Search As New clsGblSearch
            Dim objMCustomerType As clsGblSearch.ELMEVEX_UOMType
            objMCustomerType = New clsGblSearch.ELMEVEX_UOMType
            Try
                objMCustomerType = Gbl_Search.ELMEVEX_DesignationHelp(Trim(TextBoxDesignation.Text), sWhere)
                If objMCustomerType.Ret = True Then

                    TextBoxDesignation.Tag = Val(objMCustomerType.UOM_Id)
                    TextBoxDesignation.Text = Trim(objMCustomerType.UOM_Description)
                End If

            Catch myexception As Exception
                MessageBox.Show(myexception.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End If
    End Sub

    Private Sub TextBoxDesignation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDesignation.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Designation_Help()
        End If
    End Sub

    Private Sub LabelDesignation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDesignation.Click
        ' Reuses the designation key handler with a synthetic F2, so a label click opens the same
        ' lookup.
        Dim Keyargs As New KeyEventArgs(Keys.F2)
        Call TextBoxDesignation_KeyDown(sender, Keyargs)
    End Sub

    Private Sub BranchRadioYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BranchRadioYes.CheckedChanged
        If BranchRadioYes.Checked = True Then
            BranchRadioYes.ForeColor = Color.Green
            BranchRadioNO.ForeColor = Color.Navy
        End If
    End Sub

    Private Sub BranchRadioNO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BranchRadioNO.CheckedChanged
        If BranchRadioNO.Checked = True Then
            BranchRadioYes.ForeColor = Color.Navy
            BranchRadioNO.ForeColor = Color.Green
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closes only after the user answers Yes to Global_StrCloseMessage.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub FormUserMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is handed to Esc_FormClosing along with the form and its title.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
    Private Sub FormUserMaster_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' A minimized form takes the tool-window border, and a return to normal restores the
        ' sizable border; maximizing leaves the border as it is.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

    Private Sub LabelCaption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCaption.Click

    End Sub

    Private Sub ChkAdmin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAdmin.CheckedChanged

    End Sub


    Private Sub CheckBoxCreditAccess_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCreditAccess.CheckedChanged
        ' Unchecking credit access empties the credit password, so Save then sends an empty
        ' Credit_Password.
        If CheckBoxCreditAccess.Checked = False Then
            TextBoxCreditPassword.Text = ""
        End If

    End Sub
End Class
End Namespace
