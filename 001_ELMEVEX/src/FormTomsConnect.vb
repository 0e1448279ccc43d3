' Lets a user be looked up and that user's device id and two further values be edited and sent to
' a web service. Enter or F2 in the code box, or a click on Label1, runs the device lookup, which
' fills every field. Enter then moves focus box by box to cmdChange, whose click sends the values
' through Updatedeviceid. All update routines read the selected user id from txtCode.Tag, which
' the lookups set and Clear and the KeyUp handler reset. The form also holds password and
' factory-password routines that check the same boxes and, when their checks pass, call their own
' service update.
Namespace ELMEVEX
Public Class FormTomsConnect
    ''' <summary>
    ''' Starts False and is never set back, so activations after the first leave typed values and
    ''' the selected user in place.
    ''' </summary>
    Private blnFieldsCleared As Boolean


    Private Sub frmChangePass_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close, whether from cmdExit, the Escape key or the window box, raises this event,
        ' which hands its args, the form and its caption to Esc_FormClosing.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub frmChangePass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Resets the entry boxes in one of two ways chosen by gblUserDet.Special_User. Clearing
    ''' txtCode.Tag makes Val(txtCode.Tag) 0, so every update routine refuses to run until a new
    ''' lookup sets an id.
    ''' </summary>
    Private Sub Clear()
        If gblUserDet.Special_User = "Y" Then
            txtCode.Text = ""
            txtCode.Tag = ""
            TxtName.Text = ""
            TxtName.Tag = ""
            txtdeviceid.Text = ""
            txtdeviceid.Tag = ""
            txtImeno1.Text = ""
            txtImeno2.Text = ""
            txtCode.Enabled = True
            ' Exit Sub keeps the second path below from running, since that path would disable
            ' txtCode again.
            txtdeviceid.Focus()
            Exit Sub
        End If
        ' Any value other than "Y" takes this path: TxtName and its Tag keep their contents, and
        ' txtCode is disabled so no code can be typed for a lookup.
        txtCode.Text = ""
        txtCode.Tag = ""
        txtdeviceid.Text = ""

        txtImeno1.Text = ""
        txtImeno2.Text = ""
        txtCode.Enabled = False
        txtdeviceid.Focus()


    End Sub

    ''' <summary>
    ''' Enter moves focus only when the box holds text, so an empty box keeps focus. The three
    ''' handlers chain txtdeviceid, then txtImeno1, then txtImeno2, then cmdChange.
    ''' </summary>
    Private Sub txtOldPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtdeviceid.KeyDown
        If Len(txtdeviceid.Text) > 0 And e.KeyCode = Windows.Forms.Keys.Enter Then
            txtImeno1.Focus()
        End If
    End Sub


    Private Sub txtNewPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImeno1.KeyDown
        If Len(txtImeno1.Text) > 0 And e.KeyCode = Windows.Forms.Keys.Enter Then
            txtImeno2.Focus()
        End If
    End Sub

    Private Sub txtConfirmPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImeno2.KeyDown
        If Len(txtImeno2.Text) > 0 And e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdChange.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs its checks in order and stops at the first that fails, showing a message, focusing the
    ''' box and returning the default False. Returns True once all checks pass and UpdatePassword
    ''' has been called.
    ''' </summary>
    Private Function UpdateValidate() As Boolean

        With New WovenServ.WovenService
            Dim DS As New DataSet
            Dim Response As String
            Dim doc As New Xml.XmlDocument
            Dim userpasswlogin As New userpasswlogin
            Dim loginuser As New userpasswlogin.loginuserType
            ' Val of "" or of non-numeric text gives 0, so a cleared Tag stops here; a Tag of 12
            ' passes as 12.
            If Val(txtCode.Tag) = 0 Then
                MsgBox("Please Select the USer", MsgBoxStyle.Critical, Me.Text)
                txtCode.Focus()
                Exit Function
            End If
            If Trim(txtdeviceid.Text) = "" Then


                MsgBox("Please Type the old password", MsgBoxStyle.Critical, Me.Text)
                txtdeviceid.Focus()
                Exit Function
            End If

            If Trim(txtImeno1.Text) = "" Then
                MsgBox("Please Type the New password", MsgBoxStyle.Critical, Me.Text)
                txtImeno1.Focus()
                Exit Function
            End If

            If Trim(txtImeno2.Text) = "" Then
                MsgBox("Please Type the confirm password", MsgBoxStyle.Critical, Me.Text)
                txtImeno2.Focus()
                Exit Function
            End If

            If Trim(txtImeno1.Text) <> Trim(txtImeno2.Text) Then
                MsgBox("Please Check the New And Confirm Password", MsgBoxStyle.Critical, Me.Text)
                txtImeno1.Focus()
                Exit Function
            End If
            ' The typed old value must equal the string kept in txtdeviceid.Tag, both sides
            ' trimmed.
            If Trim(txtdeviceid.Text) <> Trim(txtdeviceid.Tag) Then
                MsgBox("Please Check the Old Password", MsgBoxStyle.Critical, Me.Text)
                txtdeviceid.Focus()
                Exit Function
            End If


            UpdatePassword()
            UpdateValidate = True
        End With
    End Function
    ''' <summary>
    ''' Sends the Passw member of SimpleEnryptandDecrypt(txtImeno2.Text) together with the trimmed
    ''' typed text to UserPasswordUpdate. A null or empty response counts as success; any other
    ''' response returns False without a message.
    ''' </summary>
    Private Function UpdatePassword() As Boolean

        With New WovenServ.WovenService
            Dim Response As String
            Dim DS As New DataSet
            Dim doc As New Xml.XmlDocument
            Dim userpasswlogin As New userpasswlogin
            Dim loginuser As New userpasswlogin.loginuserType
            loginuser = userpasswlogin.SimpleEnryptandDecrypt(txtImeno2.Text)
            Dim UserPass As String
            UserPass = loginuser.Passw

            Dim param2 As String = Trim(txtImeno2.Text)

            Response = .UserPasswordUpdate(Val(txtCode.Tag), Trim(UserPass), Trim(param2))
            If Response = Nothing Then
                MsgBox("Password  Updated", MsgBoxStyle.Information, Me.Text)
                ' The global receives the converted value, not the text that was typed.
                gblUserDet.UserPwd = UserPass
                UpdatePassword = True
                Clear()
            End If

        End With
    End Function
    ''' <summary>
    ''' Unlike the password routines, this one checks only that a user is selected; blank boxes are
    ''' sent as empty strings.
    ''' </summary>
    Private Function Updatedeviceid() As Boolean
        With New WovenServ.WovenService
            Dim Response As String
            Dim DS As New DataSet
            Dim doc As New Xml.XmlDocument
            Dim userpasswlogin As New userpasswlogin
            Dim loginuser As New userpasswlogin.loginuserType

            Dim UserPass As String
            Dim Imeno1 As String
            Dim Imeno2 As String
            If Val(txtCode.Tag) = 0 Then
                MsgBox("Please Select the USer", MsgBoxStyle.Critical, Me.Text)
                txtCode.Focus()
                Exit Function
            End If

            ' The second Trim in the service call below changes nothing, since these values are
            ' already trimmed.
            UserPass = Trim(txtdeviceid.Text)
            Imeno1 = Trim(txtImeno1.Text)
            Imeno2 = Trim(txtImeno2.Text)
            ' The user id comes from txtCode.Tag via Val; a cleared Tag stops at the check above.
            Response = .UserDeviceIdUpdate(Val(txtCode.Tag), Trim(UserPass), Trim(Imeno1), Trim(Imeno2))
            ' For a String, "= Nothing" is also True for "". So both a null and an empty response
            ' count as success, and any other text is treated as failure, shown in a message, with a
            ' False result.
            If Response = Nothing Then
                MsgBox("Record  Updated", MsgBoxStyle.Information, Me.Text)
                Updatedeviceid = True
                Clear()
            Else
                MsgBox(Response, MsgBoxStyle.Critical, Me.Text)
            End If

        End With
    End Function

    ''' <summary>
    ''' Repeats the blank and equality checks, then fetches the factory record as XML and compares
    ''' the old value with its UnitPassword column. txtCode.Tag is passed to FactoryRet as it
    ''' stands, without Val.
    ''' </summary>
    Private Function UpdateFactoryValidate() As Boolean

        With New WovenServ.WovenService
            Dim DS As New DataSet
            Dim Response As String
            Dim doc As New Xml.XmlDocument


            If Val(txtCode.Tag) = 0 Then
                MsgBox("Please Select the Factory.", MsgBoxStyle.Information, Me.Text)
                txtCode.Focus()
                Exit Function
            End If
            If Trim(txtdeviceid.Text) = "" Then
                MsgBox("Please Type the old password", MsgBoxStyle.Critical, Me.Text)
                txtdeviceid.Focus()
                Exit Function
            End If

            If Trim(txtImeno1.Text) = "" Then
                MsgBox("Please Type the New password", MsgBoxStyle.Critical, Me.Text)
                txtImeno1.Focus()
                Exit Function
            End If

            If Trim(txtImeno2.Text) = "" Then
                MsgBox("Please Type the confirm password", MsgBoxStyle.Critical, Me.Text)
                txtImeno2.Focus()
                Exit Function
            End If

            ' On a mismatch this routine clears the whole form, while UpdateValidate keeps the
            ' typed values and only moves focus.
            If Trim(txtImeno1.Text) <> Trim(txtImeno2.Text) Then
                MsgBox("Please Check the New And ConfirmPassword", MsgBoxStyle.Critical, Me.Text)
                Clear()
                txtdeviceid.Focus()
                Exit Function
            End If
            Response = .FactoryRet(txtCode.Tag).OuterXml

            DS = GetDataSet(Response, "")

            ' Rows(0) requires the first table to hold at least one row.
            If DS.Tables.Count > 0 Then
                With DS.Tables(0).Rows(0)
                    If Trim(txtdeviceid.Text) = Trim(.Item("UnitPassword")) Then
                        UpdateFactoryPassword()
                        UpdateFactoryValidate = True
                    Else
                        MsgBox("Old Password is Not Correct", MsgBoxStyle.Critical, Me.Text)
                        Clear()
                        Exit Function
                    End If
                End With



            End If
            ' Reached after a match or when the dataset holds no tables, and both cases return
            ' True. A wrong old password leaves through Exit Function and returns False.
            UpdateFactoryValidate = True
        End With
    End Function
    ''' <summary>
    ''' Sends the trimmed new value as typed, with no conversion. A null or empty response counts as
    ''' success and clears the form.
    ''' </summary>
    Private Function UpdateFactoryPassword() As Boolean

        With New WovenServ.WovenService
            Dim Response As String
            Dim DS As New DataSet
            Dim doc As New Xml.XmlDocument
            Response = .FactoryPasswordUpdate(Val(txtCode.Tag), Trim(txtImeno2.Text))
            If Response = Nothing Then
                MsgBox("Password  Updated", MsgBoxStyle.Information, Me.Text)
                UpdateFactoryPassword = True
                Clear()
            End If

        End With
    End Function

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Clear()
    End Sub

    ''' <summary>
    ''' Only the device id update runs from this button, and its Boolean result is discarded.
    ''' </summary>
    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
        Updatedeviceid()

    End Sub

    ''' <summary>
    ''' Activated fires every time the form becomes active, not only on first show. Only the first
    ''' activation clears every field and any selected user.
    ''' </summary>
    Private Sub frmChangePass_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not blnFieldsCleared Then
            blnFieldsCleared = True
            Clear()
        End If
    End Sub

    ''' <summary>
    ''' Builds F2 key args and calls the key handler directly, so clicking the label acts like
    ''' pressing F2. The label is passed on as the sender.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim eds As New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F2)
        txtUserName_KeyDown(sender, eds)
    End Sub
    ''' <summary>
    ''' When Special_User is "N" nothing happens; any other value, "Y" included, runs the device
    ''' lookup.
    ''' </summary>
    Private Sub txtUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown, txtUserName.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.F2 Then
            If gblUserDet.Special_User = "N" Then
                Exit Sub
            End If

            UserHelp_Device()
        End If
    End Sub
    ''' <summary>
    ''' Searches with the trimmed code text and, when Ret is True, fills the name, the code and both
    ''' Tags. When Ret is False the fields stay as they were, and an exception is shown as a
    ''' message. The device boxes are not touched.
    ''' </summary>
    Private Sub UserHelp()
        With New clsGblSearch
            Dim Value As New clsGblSearch.ELMEVEX_UserType
            Try
                Value = .ELMEVEX_UserHelp(Trim(txtCode.Text), "")
                If Value.Ret Then
                    TxtName.Text = Trim(Value.User_Name)
                    ' Both Tags get the numeric user id through Val, and txtCode.Tag is the value
                    ' the update routines read.
                    TxtName.Tag = Val(Value.User_Id)
                    txtCode.Text = Trim(Value.User_Code)
                    txtCode.Tag = Val(Value.User_Id)
                End If


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Does the same as UserHelp and also loads the stored device id and both further values, so
    ''' the form shows the current record for editing.
    ''' </summary>
    Private Sub UserHelp_Device()
        With New clsGblSearch
            Dim Value As New clsGblSearch.ELMEVEX_UserType_Device
            Try
                Value = .ELMEVEX_UserHelp_Device(Trim(txtCode.Text), "")
                If Value.Ret Then
                    TxtName.Text = Trim(Value.User_Name)
                    TxtName.Tag = Val(Value.User_Id)
                    txtCode.Text = Trim(Value.User_Code)
                    txtCode.Tag = Val(Value.User_Id)
                    txtdeviceid.Text = Trim(Value.Deviceid)
                    txtImeno1.Text = Trim(Value.IMEINO1)
                    txtImeno2.Text = Trim(Value.IMEINO2)

                End If


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Once the code box is blank or holds only spaces, the whole selection is wiped, Tag included.
    ''' Val then gives 0, so no stale id can be sent alongside an empty code.
    ''' </summary>
    Private Sub txtUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyUp, txtUserName.KeyUp
        If Trim(txtCode.Text) = "" Then
            txtCode.Text = ""
            txtCode.Tag = ""
            TxtName.Text = ""
            TxtName.Tag = ""
            txtdeviceid.Text = ""
            txtImeno1.Text = ""
            txtImeno2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form, which raises the FormClosing handler above.
    ''' </summary>
    Private Sub frmChangePass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A minimized form takes the tool-window border, and restoring it to Normal brings back the
    ''' sizable border. Maximizing leaves the border unchanged.
    ''' </summary>
    Private Sub frmChangePass_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
