' Maintains account groups, each with a name, an optional parent group and an active flag, through
' a toolbar whose button Tag picks the action. The form's state is held in OpType and in the Tags
' of the two text boxes, which carry the ids found by search. Group_Help loads an existing group
' into them, and Save sends one row with the current OpType to the AccGroupSave call. Add and Edit
' unlock the fields and set OpType, while Delete sets it just before saving. After a successful
' save or delete, Init returns the form to its search state, and Alt shortcuts are routed to the
' same toolbar handler.
Namespace ELMEVEX
Public Class FormGroupMaster
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer

    ''' <summary>
    ''' Init differs from ClearText only in re-enabling and focusing the group box, since ClearText
    ''' disables both fields.
    ''' </summary>
    Private Sub Init()
        ClearText()
        ' The group box stays enabled so a search text can be typed before Enter or F2.
        TextBoxGroup.Enabled = True
        TextBoxGroup.Focus()
    End Sub
    Private Sub ClearText()
        ' Clearing OpType lets Enter or F2 in the group box search again, and emptying the Tags
        ' makes a later save go out with id 0.
        OpType = ""
        TextBoxGroup.Text = "" : TextBoxGroup.Tag = ""
        TextBoxUnderGroup.Text = "" : TextBoxUnderGroup.Tag = ""
        CheckBoxActive.Checked = True
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxGroup.Enabled = Enable
        TextBoxUnderGroup.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            ' Add starts from cleared fields, so the save sends Group_Id 0 and no parent.
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxGroup.Focus()
            ' Edit keeps the Tags loaded by the last search, so the save carries that group's id;
            ' with no prior search, Val of the empty Tag gives 0.
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxGroup.Focus()
            ' Delete saves the loaded ids with OpType Delete, and the name check in
            ' Validate_ToSave still applies to it.
            Case "Delete"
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
                ' OpType is cleared first because Group_Help returns at once while it is New or
                ' Edit.
                OpType = "" : Group_Help()
        End Select
    End Sub

    Private Sub FormGroupMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormGroupMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Without Alt, Enter is turned into Tab so that it moves between fields; Talt is set to 0
        ' here and to 1 below.
        If e.Alt = False Then
            Talt = 0
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Indexes 3 and 6 are the F1 fillers and match no button, so Alt+F1 does nothing. A button
        ' that is hidden is skipped too, so Alt+S does nothing while Save is not shown.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxGroup.KeyDown
        ' Both keys open the search, which Group_Help itself blocks while adding or editing.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Group_Help()
    End Sub
    Private Sub TextBoxUnderGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxUnderGroup.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        ' The parent group is picked from the active groups.
        Dim Ret As clsGblSearch.ELMEVEX_AccGroupType = New clsGblSearch().ELMEVEX_AccGroupHelp(Trim(TextBoxUnderGroup.Text), " And Active ='Y'")
        ' The parent id and name change only when a group is actually picked.
        If Ret.Ret = True Then
            TextBoxUnderGroup.Tag = Ret.Group_Id
            TextBoxUnderGroup.Text = Trim(Ret.Group)
        End If
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' Only the name is required; an empty parent is allowed and is saved as 0.
        If Trim(TextBoxGroup.Text) = "" Then
            MsgBox("Please Enter the Group ", MsgBoxStyle.Information, Me.Text)
            ' The box can be disabled here, for example on Delete after a search, so focus is
            ' moved only when it is enabled.
            If TextBoxGroup.Enabled Then TextBoxGroup.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_ACCGROUP_MST")
        Dim dt As New DataTable("ELMEVEX_ACCGROUP_MST")
        ' The busy cursor is reset on both the failure path and the normal path below.
        Cursor = Cursors.AppStarting
        With dt
            .Columns.Add("Group_Id", Type.GetType("System.Int64"))
            .Columns.Add("GroupName", Type.GetType("System.String"))
            .Columns.Add("Under_Group_Id", Type.GetType("System.Int64"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim dr As DataRow = dt.NewRow
        ' The id is the search result's, kept in the group box Tag; a new group goes out with 0.
        dr("Group_Id") = Val(TextBoxGroup.Tag)
        dr("GroupName") = Trim(TextBoxGroup.Text)
        ' A blank parent text sends 0 even if the Tag still holds an earlier id, for example after
        ' the user clears the parent box.
        dr("Under_Group_Id") = IIf(Trim(TextBoxUnderGroup.Text) = "", 0, Val(TextBoxUnderGroup.Tag))
        dr("Active") = IIf(CheckBoxActive.Checked, "Y", "N")
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.AccGroupSave(GetXMLDoc(ds))
            ' An empty reply is turned into 1, so it is read as success in the checks below.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' New and Edit succeed on any non-zero numeric reply; a reply containing 50001 is shown as
        ' a duplicate group.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Group Already Exists", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf Val(StrRes) > 0 Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
        End If
    End Function

    Private Sub Group_Help()
        ' While adding or editing, Enter and F2 must not replace the typed text with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_AccGroupType
        Try
            ' The search lists only groups whose Active flag matches the checkbox.
            Ret = clsSearch.ELMEVEX_AccGroupHelp(Trim(TextBoxGroup.Text), IIf(CheckBoxActive.Checked, " And Active ='Y'", " And Active ='N'"))
            If Ret.Ret = True Then
                ' The found ids go into the Tags that Save later sends. The fields are then
                ' locked, so the loaded group can be changed only after pressing Edit.
                TextBoxGroup.Tag = Val(Ret.Group_Id)
                TextBoxGroup.Text = Trim(Ret.Group)
                TextBoxUnderGroup.Tag = Val(Ret.Under_Group_Id)
                TextBoxUnderGroup.Text = Trim(Ret.Under_GrpName)
                CheckBoxActive.Checked = (Ret.Active = "Y")
                ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormGroupMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is handled by the shared helper, which gets the closing event, the form and its
        ' title.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
