' Maintains tax master records, with add, edit and delete driven from the toolbar and records
' found through a search on the description box. OpType carries the mode from the toolbar to Save,
' Tax_Help and the server. The id of the record found lives in TextBoxDescription.Tag and goes out
' with every save, and ClearText empties it so an add sends 0. Save sends one row as XML to
' TaxSave and reads the reply text as a number to pick the message.
Namespace ELMEVEX
Public Class FormTaxMaster
    ''' <summary>
    ''' Empty while browsing or after a search; set by the toolbar to one of the listed modes.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete

    Private Sub Init()
        ClearText()
        ' The description box stays enabled so a search text can be typed before Enter or F2.
        TextBoxDescription.Enabled = True
        TextBoxDescription.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        TextBoxDescription.Text = "" : TextBoxDescription.Tag = ""
        ' The tax type starts as "V" on every cleared record.
        TextboxCode.Text = "" : TextBoxPercentage.Text = "" : TextBoxTaxType.Text = "V"
        CheckBoxActive.Checked = True
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        ' All fields end disabled, including the description; Init re-enables only the description
        ' afterwards.
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxCode.Enabled = Enable
        TextBoxDescription.Enabled = Enable
        TextBoxPercentage.Enabled = Enable
        TextBoxTaxType.Enabled = Enable
        CheckBoxActive.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextboxCode.Focus()
            Case "Edit"
                ' Edit keeps the values and Tag loaded by the last search, so the save targets
                ' that record's id.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextboxCode.Focus()
            Case "Delete"
                ' A No answer leaves OpType untouched and sends nothing.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                ' Delete goes through the same Save, so Validate_ToSave still needs a description
                ' and a percentage, which a search has filled in.
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                ' OpType is cleared first because Tax_Help does nothing while it is New or Edit,
                ' so an add or edit in progress is dropped without asking.
                OpType = "" : Tax_Help()
        End Select
    End Sub
    Private Sub FormTaxMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormTaxMaster_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Enter moves focus on to the next control, like Tab.
        If e.KeyCode = Keys.Enter Then System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub
    Private Sub TextBoxDescription_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxDescription.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Tax_Help()
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' The paths that show a message reach End Function without a Return, so the result is
        ' False there.
        If Trim(TextBoxDescription.Text) = "" Then
            MsgBox("Please Enter the Tax Description ", MsgBoxStyle.Information, Me.Text)
            If TextBoxDescription.Enabled Then TextBoxDescription.Focus()
        ElseIf Trim(TextBoxPercentage.Text) = "" Then
            MsgBox("Please Enter the Tax Percentage ", MsgBoxStyle.Information, Me.Text)
            If TextBoxPercentage.Enabled Then TextBoxPercentage.Focus()
        Else
            Return True
        End If
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim PsDs As New DataSet("ELMEVEX_TAX_MST")
        Dim Dt As New DataTable("ELMEVEX_TAX_MST")
        Me.Cursor = Cursors.AppStarting
        With Dt
            .Columns.Add("Tax_Id", Type.GetType("System.Int64"))
            .Columns.Add("Tax_Code", Type.GetType("System.String"))
            .Columns.Add("Tax_Description", Type.GetType("System.String"))
            .Columns.Add("Tax_Percentage", Type.GetType("System.Double"))
            .Columns.Add("Tax_Type", Type.GetType("System.String"))
            .Columns.Add("Fiscal_Year", Type.GetType("System.String"))
            .Columns.Add("Comp_Id", Type.GetType("System.Int64"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim NewRow As DataRow = Dt.NewRow
        ' The id is the description box Tag, filled by a search; a new record sends 0.
        NewRow("Tax_Id") = Val(TextBoxDescription.Tag)
        NewRow("Tax_Code") = Trim(TextboxCode.Text)
        NewRow("Tax_Description") = Trim(TextBoxDescription.Text)
        ' Val reads the leading number, so "18%" is sent as 18 and text that is not a number as 0.
        NewRow("Tax_Percentage") = Val(TextBoxPercentage.Text)
        NewRow("Tax_Type") = Trim(TextBoxTaxType.Text)
        NewRow("Fiscal_Year") = Trim(gblFiscalYear)
        NewRow("Comp_Id") = gblCompId
        NewRow("Active") = IIf(CheckBoxActive.Checked, "Y", "N")
        ' The created and modified fields carry the same user and today's date on every operation;
        ' nothing here tells them apart.
        NewRow("Created_By") = gblUserId
        NewRow("Created_Date") = DtToYMD(Today)
        NewRow("Modify_By") = gblUserId
        NewRow("Modify_Date") = DtToYMD(Today)
        NewRow("OpType") = OpType
        Dt.Rows.Add(NewRow)
        PsDs.Tables.Add(Dt)
        Dim Upd As New WovenServ.WovenService
        Dim StrMessage As String
        Try
            StrMessage = Upd.TaxSave(GetXMLDoc(PsDs))
            ' A blank reply counts as success: it becomes 1, which passes the Val checks below.
            If Trim(StrMessage) = "" Then StrMessage = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
        Me.Cursor = Cursors.Default
        If OpType = "New" Or OpType = "Edit" Then
            ' Any reply starting with a non-zero number counts as saved, so the 50001 test only
            ' sees replies that do not; a reply of "12" shows Record Saved.
            If Val(StrMessage) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrMessage, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Description Already Exists", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(StrMessage, MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf Val(StrMessage) > 0 Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
        End If
        Upd.Dispose()
    End Function
    Private Sub Tax_Help()
        ' Returns at once in New or Edit mode, so Enter in the description only moves focus while
        ' a record is being typed.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim T As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_TaxType
        Try
            Ret = T.ELMEVEX_TaxHelp(Trim(TextBoxDescription.Text))
            If Ret.Ret = True Then
                ' The Tag gets the found id, which Save sends as Tax_Id for an edit or a delete.
                TextBoxDescription.Tag = Ret.Tax_Id
                TextBoxDescription.Text = Trim(Ret.Tax_Description)
                TextboxCode.Text = Trim(Ret.Tax_Code)
                TextBoxPercentage.Text = Format(Ret.Tax_Percentage, "#0.00")
                TextBoxTaxType.Text = Trim(Ret.Tax_Type)
                CheckBoxActive.Checked = (Ret.Tax_Active = "Y")
                ' The fields stay locked until Edit unlocks them.
                ToolbarWhenEditOrDelete(tbrGeneral)
                Enable_Disable_Controls(False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub FormTaxMaster_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
