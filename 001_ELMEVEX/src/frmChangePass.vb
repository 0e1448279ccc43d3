' Lets a user change a password. Clear fills the form from the session user (gblUserDet) and keeps
' that user's decoded stored password in txtOldPassword.Tag. The txtCode key handler lets a
' special user swap in another user's id, name and decoded password. cmdChange_Click runs
' UpdateValidate and then sends the encoded new password to the service. txtCode.Tag carries the
' chosen user id between these steps, and a zero id blocks the update.
Namespace ELMEVEX
Public Class frmChangePass

    Private Sub frmChangePass_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub frmChangePass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every opening starts from the signed-in user, whatever user was picked the last time the
        ' form was used.
        Clear()
    End Sub

    ''' <summary>
    ''' The signed-in user changes his own password; a special user may pick another user (F2 on the code).
    ''' txtOldPassword.Tag holds the chosen user's password as typed at login.
    ''' </summary>
    Private Sub Clear()
        Dim pd As New userpasswlogin
        txtCode.Text = Trim(gblUserDet.strUserCode)
        txtCode.Tag = gblUserDet.intUserId
        TxtName.Text = Trim(gblUserDet.strUserName)
        ' The stored password is kept encoded; applying SimpleEnryptandDecrypt to it gives the
        ' text as typed, so UpdateValidate can compare it with the plain text in txtOldPassword.
        txtOldPassword.Tag = pd.SimpleEnryptandDecrypt(Trim(gblUserDet.UserPwd)).Passw
        txtOldPassword.Text = ""
        txtNewPassword.Text = ""
        txtConfirmPassword.Text = ""
        ' Only a user whose Special_User flag is "Y" can edit the code box and so pick another
        ' user; everyone else changes only his own password.
        txtCode.Enabled = (gblUserDet.Special_User = "Y")
        txtOldPassword.Focus()
    End Sub

    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.F2 Then
            ' The flag is checked again here, so the lookup is never opened for an ordinary user
            ' whatever the box's state.
            If gblUserDet.Special_User <> "Y" Then Exit Sub
            ' A typed code such as AB'1 becomes the condition " and User_Code = 'AB''1'", the
            ' quote doubled to stay inside the SQL literal; an empty box passes no condition.
            With New clsGblSearch
                ' The help searches by name: a typed code is a condition.
                Dim Value As clsGblSearch.ELMEVEX_UserType = .ELMEVEX_UserHelp("", IIf(Trim(txtCode.Text) = "", "", " and User_Code = '" & Replace(Trim(txtCode.Text), "'", "''") & "'"))
                ' When the help returns no pick (Ret false), the form keeps the user shown before.
                If Value.Ret Then
                    txtCode.Text = Trim(Value.User_Code)
                    ' Val makes the id numeric, so UpdateValidate's zero test and
                    ' cmdChange_Click's comparison with gblUserDet.intUserId work on it.
                    txtCode.Tag = Val(Value.User_Id)
                    TxtName.Text = Trim(Value.User_Name)
                    ' Decoded as in Clear, so the old-password check compares against the picked
                    ' user's password, not the signed-in user's.
                    txtOldPassword.Tag = New userpasswlogin().SimpleEnryptandDecrypt(Trim(Value.Password)).Passw
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first failing check, shows a message and focuses the box to correct. An early
    ''' exit leaves the Boolean result at its default False. All comparisons use trimmed text, so
    ''' "abc " matches "abc".
    ''' </summary>
    Private Function UpdateValidate() As Boolean
        If Val(txtCode.Tag) = 0 Then
            MsgBox("Please Select the USer", MsgBoxStyle.Critical, Me.Text)
            txtCode.Focus()
            Exit Function
        End If
        If Trim(txtOldPassword.Text) = "" Then
            MsgBox("Please Type the old password", MsgBoxStyle.Critical, Me.Text)
            txtOldPassword.Focus()
            Exit Function
        End If
        If Trim(txtNewPassword.Text) = "" Then
            MsgBox("Please Type the New password", MsgBoxStyle.Critical, Me.Text)
            txtNewPassword.Focus()
            Exit Function
        End If
        If Trim(txtConfirmPassword.Text) = "" Then
            MsgBox("Please Type the confirm password", MsgBoxStyle.Critical, Me.Text)
            txtConfirmPassword.Focus()
            Exit Function
        End If
        If Trim(txtNewPassword.Text) <> Trim(txtConfirmPassword.Text) Then
            MsgBox("Please Check the New And Confirm Password", MsgBoxStyle.Critical, Me.Text)
            txtNewPassword.Focus()
            Exit Function
        End If
        ' The old password is checked last, against the decoded password in the Tag, so empty
        ' boxes and a new/confirm mismatch are reported first.
        If Trim(txtOldPassword.Text) <> Trim(txtOldPassword.Tag) Then
            MsgBox("Please Check the Old Password", MsgBoxStyle.Critical, Me.Text)
            txtOldPassword.Focus()
            Exit Function
        End If
        Return True
    End Function

    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
        If UpdateValidate() = False Then Exit Sub
        ' Encoded with the same conversion as the stored passwords, so the next login's comparison
        ' and Clear's decoding both work on the saved value.
        Dim UserPass As String = New userpasswlogin().SimpleEnryptandDecrypt(Trim(txtNewPassword.Text)).Passw
        Dim Response As String
        Try
            ' A failed call shows the exception text and leaves the typed passwords in place.
            Response = New WovenServ.WovenService().UserPasswordUpdate(Val(txtCode.Tag), UserPass, Trim(txtNewPassword.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A reply of Nothing or "" counts as success, because VB treats a Nothing string as equal
        ' to ""; any other text is shown as the service's error.
        If Response = Nothing Then
            MsgBox("Password  Updated", MsgBoxStyle.Information, Me.Text)
            ' Only when the changed user is the signed-in one is the session copy refreshed, and
            ' this must come before Clear, which decodes gblUserDet.UserPwd into the Tag.
            If Val(txtCode.Tag) = gblUserDet.intUserId Then gblUserDet.UserPwd = UserPass
            Clear()
        Else
            MsgBox(Response, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
