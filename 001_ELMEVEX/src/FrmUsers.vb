' Maintains user records through a toolbar-driven form. Toolbar clicks and function keys set the
' mode field Optype, which decides whether fields are editable and what Save sends. Search picks a
' user through a help lookup, then loads the full record from the web service into UserDs; when
' that reply has a second table, it lists orders that block deletion. Save validates the fields,
' packs them with Optype and an encoded password into a one-row tblUserMst table inside UserDs,
' and posts it as XML. An empty reply means success, and the form returns to add mode. Supervisor
' boxes keep the chosen user id in their Tag, and saving is refused while either id is zero,
' except for Delete.
Namespace ELMEVEX
Public Class FrmUsers
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    '----------------------------------------------------------
    '-- Variable Declaration Part
    '----------------------------------------------------------
    Dim StrUserCode As String
    ''' <summary>
    ''' Snapshot of the form values, written by ContoltoVar and restored by VartoControl; SPO holds
    ''' 1 for sample, 2 for pattern and 3 for other.
    ''' </summary>
    Dim StrUserName As String
    Dim StrPassword As String
    Dim StrDept As String
    Dim StrDesg As String
    Dim StrMailid As String
    Dim BlnBuyerlog As Boolean
    Dim SPO As Short
    ''' <summary>
    ''' Values set in this form are "New", "Edit", "Delete", "Print" and "" (after Init). Save
    ''' copies it into the row's Optype column and uses it to pick the success message, and
    ''' Valid_Save skips its field checks when it is "Delete".
    ''' </summary>
    Dim Optype As String ' This Operation type is used For Differentiating ( Only A or Only Replace or Add + Replace )
    ''' <summary>
    ''' Reset to an empty DataSet by CLEARTXT, filled by UserDetails from the service reply, and
    ''' rebuilt by Save as the outgoing packet. IdStyleList reads its second table, so that check
    ''' must run before CLEARTXT empties it again.
    ''' </summary>
    Dim UserDs As DataSet
    Dim UserDt As DataTable
    Dim UserDr As DataRow
    Dim StrTemp As String


    ''' <summary>
    ''' Dispatches on the button Tag rather than its index, so the function-key handler and
    ''' Label1_Click can reuse it by building click arguments for a chosen button.
    ''' </summary>
    Private Sub Tbrgeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag

            ' Add clears the form and unlocks it; the Active box starts ticked for a new user.
            Case "Add"
                Optype = "New"
                GenrForTblr(e, Me.tbrGeneral, Me)
                CLEARTXT()
                ENADIS(False)
                cbausr.Checked = True
            ' Edit keeps the loaded values and only unlocks them; ENADIS does not change the user
            ' code box.
            Case "Edit"
                Optype = "Edit"
                GenrForTblr(e, Me.tbrGeneral, Me)
                ENADIS(False)
                If txtUserName.Enabled = True Then txtUserName.Focus()

            ' Deletion is refused while IdStyleList reports orders for the loaded user. Otherwise,
            ' after confirmation, Save sends the row with Optype "Delete", for which Valid_Save
            ' skips every field check.
            Case "Delete"
                StrTemp = IdStyleList()
                If Len(StrTemp) > 0 Then
                    MsgBox(StrTemp, MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
                End If
                If MsgBox("Do U Want to Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub

                Optype = "Delete"
                Call Save()

            Case "Exit"
                Me.Close()

            ' Mode abandons the current work, asking first only in Edit mode, and Init returns the
            ' form to its locked idle state.
            Case "Mode"
                If Optype = "Edit" Then
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                End If
                GenrForTblr(e, Me.tbrGeneral, Me)
                Call Init()

            Case "Save"
                Call Save()
            ' Search opens the user lookup. When a user is picked, the toolbar is set by
            ' ToolbarWhenEditOrDelete, and button 2 is hidden when Check4Del returns True for the
            ' id held in txtUsercode.Tag.
            Case "Search"
                If UsersHelp() Then
                    Call ToolbarWhenEditOrDelete(Me.tbrGeneral)
                    If Check4Del("MstvUser", CInt(Val(Me.txtUsercode.Tag))) = True Then Me.tbrGeneral.Buttons(2).Visible = False
                End If

            ' Print only records the mode here.
            Case "Print"
                Optype = "Print"
        End Select
    End Sub


    ''' <summary>
    ''' Starts in add mode with empty, editable fields.
    ''' </summary>
    Private Sub FrmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '----------------------------------------------------------
        '-- Adding Toobar and Keydown Properties
        '----------------------------------------------------------
        ToolbarWhenAdd(tbrGeneral) : Optype = "New"
        Call CLEARTXT()
        Call ENADIS(False)
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index (F1 to 0, F3 to 1, F5 to 5, F6 to 2, F8 to 7,
    ''' F9 to 4) and fires each only while that button is visible, so keys follow the same mode
    ''' rules as the toolbar.
    ''' </summary>
    Private Sub FrmUsers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F1 Then
            Dim Click_e As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If Me.tbrGeneral.Buttons(0).Visible Then Call Tbrgeneral_ButtonClick(sender, Click_e)
        End If
        If e.KeyCode = Keys.F3 Then
            Dim Click_e As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If Me.tbrGeneral.Buttons(1).Visible Then Call Tbrgeneral_ButtonClick(sender, Click_e)
        End If
        If e.KeyCode = Keys.F5 Then
            Dim Click_e As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If Me.tbrGeneral.Buttons(5).Visible Then Call Tbrgeneral_ButtonClick(sender, Click_e)
        End If
        If e.KeyCode = Keys.F6 Then
            Dim Click_e As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If Me.tbrGeneral.Buttons(2).Visible Then Call Tbrgeneral_ButtonClick(sender, Click_e)
        End If
        If e.KeyCode = Keys.F8 Then
            Dim Click_e As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If Me.tbrGeneral.Buttons(7).Visible Then Call Tbrgeneral_ButtonClick(sender, Click_e)
        End If
        If e.KeyCode = Keys.F9 Then
            Dim Click_e As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If Me.tbrGeneral.Buttons(4).Visible Then Call Tbrgeneral_ButtonClick(sender, Click_e)
        End If
        If e.KeyCode = Keys.F2 Then
        End If

        ' Enter moves on like Tab; Escape closes the form.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets every input to its add-mode default. Supervisor Tags are emptied, so Valid_Save will
    ''' demand new picks. Buyer No and Other are checked, with their colours set to match. UserDs
    ''' becomes an empty DataSet, so IdStyleList reports nothing until another user is loaded.
    ''' </summary>
    Private Sub CLEARTXT()
        txtUsercode.Clear()
        txtUserName.Clear() : TxtPassword.Clear()
        TxtSup1.Text = "" : TxtSup1.Tag = ""
        txtSup2.Text = "" : txtSup2.Tag = ""
        txtDept.Clear() : txtDesg.Clear() : txtEmailid.Clear()
        rdoBuyNo.Checked = True : rdoOther.Checked = True
        rdoSample.ForeColor = Color.Navy : rdoPattern.ForeColor = Color.Navy : rdoOther.ForeColor = Color.Green
        txtUsercode.Focus()
        UserDs = New DataSet
    End Sub

    ''' <summary>
    ''' Returns True when something is missing, and Save stops on True. The first four checks form
    ''' one ElseIf chain, so only the first failure among code, name and password is reported. The
    ''' two supervisor checks run on their own and can add further messages. Every check is skipped
    ''' for Delete.
    ''' </summary>
    Private Function Valid_Save() As Boolean
        Valid_Save = False
        If Len(Trim(txtUsercode.Text)) = 0 And Optype <> "Delete" Then
            MsgBox("Please Enter User Code", MsgBoxStyle.Critical, Me.Text)
            txtUsercode.Focus()
            Valid_Save = True
        ElseIf Len(Trim(txtUserName.Text)) = 0 And Optype <> "Delete" Then
            MsgBox("Please Enter User Name", MsgBoxStyle.Critical, Me.Text)
            txtUserName.Focus()
            Valid_Save = True
        ElseIf Len(Trim(TxtPassword.Text)) = 0 And Optype <> "Delete" Then
            MsgBox("Please Enter Password", MsgBoxStyle.Critical, Me.Text)
            TxtPassword.Focus()
            Valid_Save = True
        ElseIf Len(Trim(TxtPassword.Text)) <= 3 And Optype <> "Delete" Then
            MsgBox("Please Enter Password,Must be Minimum Four Digits", MsgBoxStyle.Critical, Me.Text)
            TxtPassword.Focus()
            Valid_Save = True
        End If
        ' Supervisors are required as ids in Tag, not as typed text. Val of an empty Tag is 0, so
        ' a name typed without a lookup pick fails here.
        If Val(TxtSup1.Tag) = 0 And Optype <> "Delete" Then
            MsgBox("Please Select Supervisor1", MsgBoxStyle.Critical, Me.Text)
            TxtSup1.Focus()
            Valid_Save = True
        End If
        If Val(txtSup2.Tag) = 0 And Optype <> "Delete" Then
            MsgBox("Please Select Supervisor2", MsgBoxStyle.Critical, Me.Text)
            txtSup2.Focus()
            Valid_Save = True
        End If
        ' Ensures one buyer option and one department option are set before Save reads them; with
        ' neither Sample nor Pattern checked, Other is chosen, which Save encodes as 0.
        If rdoBuyNo.Checked = False And rdoBuyYes.Checked = False Then rdoBuyNo.Checked = True

        If rdoSample.Checked = False And rdoPattern.Checked = False Then
            rdoOther.Checked = True
        End If
    End Function

    ''' <summary>
    ''' Builds a one-row DataSet named UserDS holding table tblUserMst, serialises it with GetXMLDoc
    ''' and sends it to UserSave. The column names form the packet the service receives, so renaming
    ''' one changes what is sent.
    ''' </summary>
    Private Function Save() As Boolean
        Dim ES As New userpasswlogin
        Dim result As userpasswlogin.loginuserType
        Save = False
        If Valid_Save() Then Exit Function
        Dim xmlstring As String
        UserDs = New DataSet("UserDS")
        UserDt = New DataTable("tblUserMst")
        With UserDt
            .Columns.Add("UserId", Type.GetType("System.Int32"))
            .Columns.Add("UserCode", Type.GetType("System.String"))
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("PassWord", Type.GetType("System.String"))
            .Columns.Add("Dept", Type.GetType("System.String"))
            .Columns.Add("Desg", Type.GetType("System.String"))
            .Columns.Add("MailId", Type.GetType("System.String"))
            .Columns.Add("SampOrPat", Type.GetType("System.Int16"))
            .Columns.Add("Buylog", Type.GetType("System.Int16"))
            .Columns.Add("AdvOpts", Type.GetType("System.Int16"))
            ' Supervisor ids go into Int16 columns, so an id must fit in the range -32768 to 32767
            ' for the row assignment to succeed.
            .Columns.Add("Supr1UserId", Type.GetType("System.Int16"))
            .Columns.Add("Supr2UserId", Type.GetType("System.Int16"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("UPassWord", Type.GetType("System.String"))


        End With
        UserDr = UserDt.NewRow
        ' UserId is Val of the Tag set by UsersHelp, giving 0 when no Tag has been set.
        UserDr("UserId") = Val(txtUsercode.Tag)
        UserDr("UserCode") = Trim(txtUsercode.Text)
        UserDr("UserName") = Trim(txtUserName.Text)
        ' The plain Password column is sent as the literal text "Null"; the encoded password
        ' travels in UPassWord.
        UserDr("Password") = "Null"
        UserDr("Dept") = Trim(txtDept.Text)
        UserDr("Desg") = Trim(txtDesg.Text)
        UserDr("Mailid") = Trim(txtEmailid.Text)
        UserDr("Supr1UserId") = Val(TxtSup1.Tag)

        UserDr("Supr2UserId") = Val(txtSup2.Tag)

        Dim active As String
        If cbausr.Checked = True Then
            active = "Y"
        Else : active = "N"
        End If
        UserDr("Active") = Trim(active.ToString)
        ' Department is encoded as 1 for Sample, 2 for Pattern and 0 otherwise; AdvOpts and Buylog
        ' are 1 for Yes and 0 for No.
        If rdoSample.Checked = True Then UserDr("SampOrPat") = 1 Else If rdoPattern.Checked = True Then UserDr("SampOrPat") = 2 Else UserDr("SampOrPat") = 0

        If rdoAdvYes.Checked = True Then UserDr("AdvOpts") = 1 Else UserDr("AdvOpts") = 0

        If rdoBuyYes.Checked = True Then UserDr("Buylog") = 1 Else UserDr("Buylog") = 0
        UserDr("Optype") = Optype

        ' An empty password box, which Valid_Save lets through only for Delete, falls back to
        ' TxtPassword.Tag. Either way, only the Passw part of the SimpleEnryptandDecrypt result is
        ' stored.
        If TxtPassword.Text = "" Then
            result = ES.SimpleEnryptandDecrypt(Trim(CStr(Me.TxtPassword.Tag)))
            UserDr("UPassWord") = result.Passw

        Else
            result = ES.SimpleEnryptandDecrypt(Trim(TxtPassword.Text))
            UserDr("UPassWord") = result.Passw

        End If

        UserDt.Rows.Add(UserDr) : UserDs.Tables.Add(UserDt)

        ' A service exception is shown and ends the save with the form unchanged.
        Dim objservices As New WovenServ.WovenService
        Try
            xmlstring = objservices.UserSave(GetXMLDoc(UserDs))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text) : objservices.Dispose() : Exit Function
        End Try
        Me.Cursor = Cursors.Default
        ' An empty reply means the service accepted the row; any other text is shown as the error,
        ' and the form keeps its values for correction.
        If Trim(xmlstring) = "" Then
            Me.Cursor = Cursors.Default
            Select Case Optype
                Case "New"
                    MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Case "Edit"
                    MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text) ' Here Also Save Only for Edit mode
                Case "Delete"
                    MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            End Select
            ' Init clears and locks the form, but the lines after it switch back to add mode with
            ' editable fields, so add mode is the final state after a successful save.
            Call Init()
        Else
            MsgBox(xmlstring, MsgBoxStyle.Critical, Me.Text) : objservices.Dispose() : Exit Function
        End If
        objservices.Dispose()
        ToolbarWhenAdd(tbrGeneral) : Optype = "New" : CLEARTXT()
        Call ENADIS(False)
    End Function

    ''' <summary>
    ''' Copies trimmed control values into the snapshot fields; SPO keeps its previous value if no
    ''' department option is checked.
    ''' </summary>
    Private Sub ContoltoVar()
        StrUserCode = Trim(txtUsercode.Text)
        StrUserName = Trim(txtUserName.Text)
        StrPassword = Trim(TxtPassword.Text)
        StrDept = Trim(txtDept.Text)
        StrDesg = Trim(txtDesg.Text)
        StrMailid = Trim(txtEmailid.Text)
        If rdoBuyYes.Checked = True Then
            BlnBuyerlog = True
        Else
            BlnBuyerlog = False
        End If
        If rdoSample.Checked = True Then
            SPO = 1
        ElseIf rdoPattern.Checked = True Then
            SPO = 2
        ElseIf rdoOther.Checked = True Then
            SPO = 3
        End If
    End Sub

    ''' <summary>
    ''' Writes the snapshot fields back to the controls; an SPO outside 1 to 3 leaves the department
    ''' options as they are.
    ''' </summary>
    Private Sub VartoControl()
        txtUsercode.Text = Trim(StrUserCode) : txtUserName.Text = Trim(StrUserName) : TxtPassword.Text = Trim(StrPassword) : txtDept.Text = Trim(StrDept) : txtDesg.Text = Trim(StrDesg) : txtEmailid.Text = Trim(StrMailid)
        If BlnBuyerlog Then
            rdoBuyYes.Checked = True
        Else
            rdoBuyNo.Checked = True
        End If
        If SPO = 1 Then
            rdoSample.Checked = True
        ElseIf SPO = 2 Then
            rdoPattern.Checked = True
        ElseIf SPO = 3 Then
            rdoOther.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' True locks the detail fields and options, and False unlocks them; the user code box and the
    ''' Active check box are not affected.
    ''' </summary>
    Private Sub ENADIS(ByVal ENA As Boolean)
        txtUserName.ReadOnly = ENA
        TxtPassword.ReadOnly = ENA
        txtDept.ReadOnly = ENA
        txtDesg.ReadOnly = ENA
        txtEmailid.ReadOnly = ENA
        TxtSup1.ReadOnly = ENA
        txtSup2.ReadOnly = ENA
        rdoBuyYes.Enabled = Not ENA
        rdoBuyNo.Enabled = Not ENA
        rdoAdvYes.Enabled = Not ENA
        rdoAdvNo.Enabled = Not ENA
        GRP1.Enabled = Not ENA

    End Sub

    ''' <summary>
    ''' Returns to the idle state: load-time toolbar, empty mode, Active ticked, fields cleared and
    ''' locked.
    ''' </summary>
    Private Sub Init()
        Call ToolbarWhenLoad(Me.tbrGeneral)
        Optype = ""
        cbausr.Checked = True
        Call CLEARTXT()
        Call ENADIS(True)
    End Sub

    Private Sub Delete()
        If MsgBox("Do you Want Delete", MsgBoxStyle.YesNo + MsgBoxStyle.Information, Me.Text) = MsgBoxResult.No Then Exit Sub

    End Sub

    ''' <summary>
    ''' Shows the user lookup, filtered by the typed code and by the Active setting ("Y" or "N"). On
    ''' a pick it fills the summary fields, stores the user id in txtUsercode.Tag and then loads the
    ''' full record. Returns False and refocuses the code box when nothing is picked.
    ''' </summary>
    Function UsersHelp() As Boolean
        UsersHelp = False
        Dim objHelp As New clsGblSearch
        Dim RetUsersType As New clsGblSearch.UsersType
        Dim Active As String
        If cbausr.Checked = True Then
            Active = "Y"
        Else : Active = "N"
        End If
        RetUsersType = objHelp.UsersHelp(Trim(txtUsercode.Text), 1, Trim(Active), "Users Help")
        If RetUsersType.Ret = True Then
            txtUsercode.Text = RetUsersType.UserCode
            txtUsercode.Tag = RetUsersType.userid
            txtUserName.Text = RetUsersType.UserName
            txtDept.Text = RetUsersType.Dept
            UserDetails(CInt(Val(txtUsercode.Tag)))
            If Check4Del("MstvUser", CInt(Val(Me.txtUsercode.Tag))) = True Then Me.tbrGeneral.Buttons(2).Visible = False
            Return True
        Else
            txtUsercode.Focus()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Fetches the user as XML from UserRet, converts it to a DataSet and fills the form from the
    ''' first row of its first table, so the reply must hold at least one row. Flag columns are
    ''' compared with "Y"; any other value counts as No.
    ''' </summary>
    Sub UserDetails(ByVal lngUserId As Integer)

        Dim doc As Xml.XmlDocument = New Xml.XmlDocument()
        Using objservices As New WovenServ.WovenService
            doc.LoadXml(objservices.UserRet(lngUserId).OuterXml)
        End Using
        ' UserDs keeps the whole reply, including any second table that IdStyleList reads when
        ' Delete is pressed.
        UserDs = New DataSet
        UserDs = CType(cnvtToDs(doc), DataSet)
        With UserDs.Tables(0).Rows(0)
            txtUsercode.Text = Trim(.Item("UserCode"))
            txtUserName.Text = Trim(.Item("UserName"))
            TxtPassword.Text = Trim(.Item("Password"))
            txtDept.Text = Trim(.Item("Dept"))
            txtDesg.Text = Trim(.Item("Desg"))
            txtEmailid.Text = Trim(.Item("Mailid"))
            TxtSup1.Text = Trim(.Item("Supervisor1"))
            TxtSup1.Tag = Val(.Item("Supr1UserId"))
            txtSup2.Text = Trim(.Item("Supervisor2"))
            txtSup2.Tag = Val(.Item("Supr2UserId"))

            ' When neither Sampdept nor Patdept is "Y", both options are left unchecked, and
            ' Valid_Save later checks Other before saving.
            If .Item("Sampdept") = "Y" Then
                rdoSample.Checked = True
            Else : rdoSample.Checked = False
            End If
            If .Item("Patdept") = "Y" Then
                rdoPattern.Checked = True
            Else : rdoPattern.Checked = False
            End If
            If .Item("Buyerlog") = "Y" Then
                rdoBuyYes.Checked = True
            Else : rdoBuyNo.Checked = True
            End If
            If .Item("AdvOpts") = "Y" Then
                rdoAdvYes.Checked = True
            Else : rdoAdvNo.Checked = True
            End If

            If .Item("Active") = "Y" Then
                cbausr.Checked = True
            Else : cbausr.Checked = False
            End If

        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub rdoPattern_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub GrpUser_Enter_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrpUser.Enter
    End Sub

    ''' <summary>
    ''' Clicking this label acts as toolbar button 8 when that button is visible.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

        Dim click_e As New System.Windows.Forms.ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
        If Me.tbrGeneral.Buttons(8).Visible Then Call Tbrgeneral_ButtonClick(sender, click_e)
    End Sub

    Private Sub txtUsercode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsercode.TextChanged
    End Sub

    ''' <summary>
    ''' Highlights the code box while it has focus, except in New mode; LostFocus restores white.
    ''' </summary>
    Private Sub txtUsercode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsercode.GotFocus
        If Optype = "New" Then Exit Sub
        txtUsercode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtUsercode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsercode.LostFocus
        txtUsercode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    ''' <summary>
    ''' Each department and buyer option turns green when checked and turns the others in its group
    ''' navy, matching the colours CLEARTXT sets.
    ''' </summary>
    Private Sub rdoSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSample.CheckedChanged
        If rdoSample.Checked = True Then
            rdoSample.ForeColor = Color.Green
            rdoPattern.ForeColor = Color.Navy
            rdoOther.ForeColor = Color.Navy
        End If

    End Sub
    Private Sub rdoOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOther.CheckedChanged
        If rdoOther.Checked = True Then
            rdoSample.ForeColor = Color.Navy
            rdoPattern.ForeColor = Color.Navy
            rdoOther.ForeColor = Color.Green
        End If
    End Sub
    Private Sub rdoPattern_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPattern.CheckedChanged
        If rdoPattern.Checked = True Then
            rdoSample.ForeColor = Color.Navy
            rdoPattern.ForeColor = Color.Green
            rdoOther.ForeColor = Color.Navy
        End If
    End Sub

    Private Sub rdoBuyYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBuyYes.CheckedChanged
        If rdoBuyYes.Checked = True Then
            rdoBuyYes.ForeColor = Color.Green
            rdoBuyNo.ForeColor = Color.Navy
        End If
    End Sub
    Private Sub rdoBuyNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBuyNo.CheckedChanged
        If rdoBuyNo.Checked = True Then
            rdoBuyYes.ForeColor = Color.Navy
            rdoBuyNo.ForeColor = Color.Green
        End If
    End Sub


    Private Sub TxtSup1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSup1.TextChanged

    End Sub
    ''' <summary>
    ''' Opens the lookup only while no supervisor is chosen. A Tag above 0 blocks it, so the user
    ''' must clear the text, which KeyUp turns into an empty Tag, before picking again. For example,
    ''' deleting the name leaves length 0, KeyUp sets Tag to "", Val gives 0, and the next F2 or
    ''' Enter opens the lookup. The lookup is called with "Y" for its active argument here.
    ''' </summary>
    Private Sub TxtSup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSup1.KeyDown
        If Val(TxtSup1.Tag) > 0 Then Exit Sub
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim objHelp As New clsGblSearch
            Dim RetUsersType As New clsGblSearch.UsersType
            RetUsersType = objHelp.UsersHelp(Trim(TxtSup1.Text), 1, "Y", "Users Help")
            If RetUsersType.Ret = True Then
                TxtSup1.Text = RetUsersType.UserName
                TxtSup1.Tag = RetUsersType.userid
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same lookup rules as the first supervisor box, writing to txtSup2.
    ''' </summary>
    Private Sub txtSup2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSup2.KeyDown
        If Val(txtSup2.Tag) > 0 Then Exit Sub
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim objHelp As New clsGblSearch
            Dim RetUsersType As New clsGblSearch.UsersType
            RetUsersType = objHelp.UsersHelp(Trim(txtSup2.Text), 1, "Y", "Users Help")
            If RetUsersType.Ret = True Then
                txtSup2.Text = RetUsersType.UserName
                txtSup2.Tag = RetUsersType.userid
            End If
        End If
    End Sub
    ''' <summary>
    ''' Emptying the box drops the stored id, so Valid_Save sees the supervisor as missing.
    ''' </summary>
    Private Sub TxtSup1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSup1.KeyUp
        If Len(TxtSup1.Text) = 0 Then TxtSup1.Tag = ("")

    End Sub
    Private Sub txtSup2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSup2.KeyUp
        If Len(txtSup2.Text) = 0 Then txtSup2.Tag = ("")

    End Sub

    ''' <summary>
    ''' Clicking the label behaves as pressing F2 in its box, including the block when a supervisor
    ''' is already chosen.
    ''' </summary>
    Private Sub lblSup1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSup1.Click
        Dim click_e As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TxtSup1_KeyDown(sender, click_e)

    End Sub

    Private Sub lblSup2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSup2.Click
        Dim click_e As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtSup2_KeyDown(sender, click_e)
    End Sub
    Private Sub txtEmailid_TextChanged(sender As Object, e As EventArgs) Handles txtEmailid.TextChanged

    End Sub
    Private Sub txtSup2_TextChanged(sender As Object, e As EventArgs) Handles txtSup2.TextChanged

    End Sub

    Private Sub FrmUsers_BindingContextChanged(sender As Object, e As EventArgs) Handles MyBase.BindingContextChanged

    End Sub
    ''' <summary>
    ''' Builds the message that blocks deletion from the second table of UserDs, one Buyer and Ipono
    ''' line per row. Rows are read from the last one backwards, stopping after 30 lines; with 45
    ''' rows, rows 44 down to 15 are listed. Returns an empty string when there is no second table
    ''' or when reading fails, and an empty result lets the delete go on.
    ''' </summary>
    Function IdStyleList() As String
        Try
            Dim Count As Integer
            If UserDs.Tables.Count < 2 Then IdStyleList = "" : Exit Function
            IdStyleList = Trim(txtUserName.Text) & ", Involved In Following Orders,Can't be Delete"
            IdStyleList = IdStyleList & vbNewLine & vbNewLine
            Count = 0
            Dim i As Long
            For i = UserDs.Tables(1).Rows.Count - 1 To 0 Step -1
                If Count = 30 Then Exit For
                With UserDs.Tables(1).Rows(i)
                    IdStyleList = IdStyleList + "Buyer : " & Trim(.Item("Buyer")) & " Ipono :" & Val(.Item("Ipono")) & vbNewLine
                End With
                Count = Count + 1
            Next
        Catch ex As Exception
            IdStyleList = ""
        End Try
    End Function
    ''' <summary>
    ''' Enter or F2 in the code box runs the same search as the Search button.
    ''' </summary>
    Private Sub txtUsercode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUsercode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If UsersHelp() Then
                Call ToolbarWhenEditOrDelete(Me.tbrGeneral)
                If Check4Del("MstvUser", CInt(Val(Me.txtUsercode.Tag))) = True Then Me.tbrGeneral.Buttons(2).Visible = False
            End If
        End If
    End Sub

    Private Sub TxtPassword_TextChanged(sender As Object, e As EventArgs) Handles TxtPassword.TextChanged

    End Sub

    Private Sub rdoAdvNo_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAdvNo.CheckedChanged

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    Private Sub PnlAdvoptions_Paint(sender As Object, e As PaintEventArgs) Handles PnlAdvoptions.Paint

    End Sub

    Private Sub txtDept_TextChanged(sender As Object, e As EventArgs) Handles txtDept.TextChanged

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub txtDesg_TextChanged(sender As Object, e As EventArgs) Handles txtDesg.TextChanged

    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub txtUserName_TextChanged(sender As Object, e As EventArgs) Handles txtUserName.TextChanged

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub
End Class
End Namespace
