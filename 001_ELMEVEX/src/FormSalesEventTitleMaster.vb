' Maintains a master of events, each with a code and a name, through one form. The search help
' (clsGblSearch.TrackMaster) loads an existing event, New and Edit unlock the boxes, and Save
' sends a one-row dataset holding the operation to the WovenService EventSave call. OpType carries
' the mode between the toolbar, the help and Save, and the code box Tag carries the id of the
' event found. Init returns the form to a blank search state after a successful save or delete, on
' Cancel and on load.
Namespace ELMEVEX
Public Class FormSalesEventTitleMaster
    ''' <summary>
    ''' Empty outside add and edit. Event_Help searches only while it is neither "New" nor "Edit",
    ''' and Save branches on it to choose between the saved and deleted messages.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer

    Private Sub Init()
        ClearText()
        ' The code box stays enabled so a search text can be typed before Enter or F2 (the help searches by code).
        TextBoxEventCode.Enabled = True
        TextBoxEventCode.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        TextBoxEventCode.Text = "" : TextBoxEventCode.Tag = ""
        TextBoxEventName.Text = ""
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxEventCode.Enabled = Enable
        TextBoxEventName.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' ClearText must run before OpType is set, since it blanks both OpType and the
                ' Tag, so a new event goes out with id 0.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxEventCode.Focus()
            Case "Edit"
                ' Edit keeps the Tag id from the last search, so the row sent carries that event's
                ' id.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxEventCode.Focus()
            Case "Delete"
                ' Delete sends the loaded code, name and Tag id with OpType "Delete", and
                ' validation still needs both boxes filled.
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
                OpType = "" : Event_Help()
        End Select
    End Sub

    Private Sub FormSalesEventTitleMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormSalesEventTitleMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and the checks below still run afterwards.
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Without Alt, Enter moves to the next control. In the code box, Enter also opens the
            ' search help through that box's own KeyDown.
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' For example, Alt+S gives index 4 and clicks Save only if it is visible. Alt+F1 matches
        ' slot 3 first and is ignored.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxEventCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxEventCode.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Event_Help()
    End Sub
    ''' <summary>
    ''' Returns False, the default, at the first empty box, after focusing that box when it is
    ''' enabled.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextBoxEventCode.Text) = "" Then
            MsgBox("Please Enter the Event Code ", MsgBoxStyle.Information, Me.Text)
            If TextBoxEventCode.Enabled Then TextBoxEventCode.Focus()
            Exit Function
        End If
        If Trim(TextBoxEventName.Text) = "" Then
            MsgBox("Please Enter the Event Name ", MsgBoxStyle.Information, Me.Text)
            If TextBoxEventName.Enabled Then TextBoxEventName.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("tblTrackMst")
        Dim dt As New DataTable("tblTrackMst")
        Cursor = Cursors.AppStarting
        With dt
            .Columns.Add("TrackId", Type.GetType("System.Int64"))
            .Columns.Add("Track_Code", Type.GetType("System.String"))
            .Columns.Add("TrackName", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim dr As DataRow = dt.NewRow
        ' The id is the search result's, kept in the code box Tag; a new event goes out with 0.
        dr("TrackId") = Val(TextBoxEventCode.Tag)
        dr("Track_Code") = Trim(TextBoxEventCode.Text)
        dr("TrackName") = Trim(TextBoxEventName.Text)
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.EventSave(GetXMLDoc(ds))
            ' An empty reply counts as success: StrRes becomes "1", so Val gives 1 and the saved
            ' or deleted message shows.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        If OpType = "New" Or OpType = "Edit" Then
            ' Any reply whose Val is not zero is treated as saved. For a reply such as "Error
            ' 50001 ...", Val is 0, and the code text then selects the duplicate message.
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Event Already Exists", MsgBoxStyle.Information, Me.Text)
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

    Private Sub Event_Help()
        ' While adding or editing, Enter and F2 must not replace the typed text with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.TrackNames
        Try
            ' The typed code text is the search filter. When Ret.Ret is false, nothing on the form
            ' changes.
            Ret = clsSearch.TrackMaster(Trim(TextBoxEventCode.Text))
            If Ret.Ret = True Then
                TextBoxEventCode.Tag = Val(Ret.TrackId)
                TextBoxEventCode.Text = Trim(Ret.TrackCode)
                TextBoxEventName.Text = Trim(Ret.TrackName)
                ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                ' A loaded event stays read-only until Edit is pressed. Clearing OpType lets the
                ' next Enter or F2 search again.
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormSalesEventTitleMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
