' Keeps the branches of the logged-in company: a branch is found through the branch search and
' shown read-only, and from there it can be edited or deleted, or a new one can be typed in.
' OpType holds the mode ("" while browsing, "New", "Edit", "Delete"). It gates both the search and
' what Save sends, while the branch box Tag carries the loaded branch id from Branch_Help to Save.
' Save packs the screen into one DataRow of ELMEVEX_COMPANY_BRANCH and posts it as XML to the web
' service's CompanyBranchSave. It then reads the returned text to decide the outcome, and on
' success Init puts the screen back into browse mode.
Namespace ELMEVEX
Public Class FormCompanyBranchMaster
    ''' <summary>
    ''' Current mode: "" after Init or a search, "New" or "Edit" while the toolbar is in its add
    ''' state, and "Delete" only for the Save call the Delete button makes.
    ''' </summary>
    Dim OpType As String
    Dim Talt As Integer

    Private Sub Init()
        ' ClearText ends by disabling the whole panel body, so anything Init wants enabled has to
        ' be switched on after it; every successful save or delete also ends here.
        ClearText()
        ' The branch box stays enabled so a search text can be typed before Enter or F2.
        TextBoxBranchName.Enabled = True
        TextBoxBranchName.Focus()
    End Sub
    Private Sub ClearText()
        ' Clearing the mode here is what lets Enter or F2 in the branch box open the search again.
        OpType = ""
        For Each Box In TextBoxes()
            Box.Text = ""
        Next
        ' Dropping the loaded id here means Add cannot carry over a branch found earlier.
        TextBoxBranchName.Tag = ""
        ' Branches are kept for the company logged in to.
        TextBoxCompany.Text = gblCompDet.Company : TextBoxCompany.Tag = gblCompId
        ' A new branch starts as active and not as head office.
        CheckBoxHeadOffice.Checked = False : CheckBoxActive.Checked = True
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub
    ' The boxes of the screen, in the order of the columns Save sends and the help gives back.
    Private Function TextBoxes() As TextBox()
        Return New TextBox() {TextBoxBranchName, TextBoxContactPerson, TextBoxAddress1, TextBoxAddress2, TextBoxCity, TextBoxZipCode, TextBoxState, TextBoxStateCode, TextBoxCountry, TextBoxPhone, TextBoxMobileNo, TextBoxEmailId, TextBoxVATNo, TextBoxPrefix}
    End Function
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' Each control placed directly on PanelBody follows the flag; controls outside it, such as
        ' the toolbar, are not touched.
        For Each Ctl As Control In PanelBody.Controls
            Ctl.Enabled = Enable
        Next
        ' The company box stays read-only even while enabled, so its text and Tag are filled only
        ' by ClearText or by the search.
        TextBoxCompany.ReadOnly = True
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                ' Set after ClearText, which resets the mode to "".
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxBranchName.Focus()
            Case "Edit"
                ' Edit keeps the loaded values and the branch id in the Tag, so Save sends the
                ' existing Branch_Id.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxBranchName.Focus()
            Case "Delete"
                ' Delete goes through Save, which still insists on a branch name, so a branch must
                ' have been loaded by the search first.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                ' Cancel drops whatever was typed and returns to browse mode.
                Init()
            Case "Help"
                ' The mode is cleared first, because Branch_Help refuses to search while it is New
                ' or Edit.
                OpType = "" : Branch_Help()
        End Select
    End Sub
    Private Sub FormCompanyBranchMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormCompanyBranchMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Without Alt, Enter is turned into Tab so it walks through the boxes.
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxBranchName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBranchName.KeyDown
        ' In add or edit mode Branch_Help returns at once, so these keys do nothing here outside
        ' browse mode.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Branch_Help()
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' Only the branch name is required; on a blank name the function falls through to its
        ' default False.
        If Trim(TextBoxBranchName.Text) = "" Then
            MsgBox("Please Enter the Branch Name", MsgBoxStyle.Information, Me.Text)
            If TextBoxBranchName.Enabled Then TextBoxBranchName.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_COMPANY_BRANCH")
        Dim dt As New DataTable("ELMEVEX_COMPANY_BRANCH")
        Dim Cols() As String = Split("Branch_Name,Contact_Person,Address1,Address2,City,Zip_Code,State,StateCode,Country,Phone,mobileno,EmailId,VAT_No,prefix", ",")
        Cursor = Cursors.AppStarting
        With dt
            ' Id columns are typed Int64 and filled with Val, so a blank Tag gives 0.
            .Columns.Add("Branch_Id", Type.GetType("System.Int64"))
            .Columns.Add("Company_Id", Type.GetType("System.Int64"))
            .Columns.Add("StateId", Type.GetType("System.Int64"))
            For Each Col As String In Cols
                .Columns.Add(Col, Type.GetType("System.String"))
            Next
            .Columns.Add("Head_Office", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
            ' The help takes every column with Trim, which a NULL would fail: a new branch gets the columns
            ' this screen has no box for, blank; an edit leaves them as they are.
            If OpType = "New" Then
                For Each Col As String In Split("Area_Code,Fax,banner,website,remark,rfax,issuedate,expirydate", ",")
                    .Columns.Add(Col, Type.GetType("System.String")).DefaultValue = ""
                Next
                ' In a new branch both dates default to today through DtToYMD rather than blank.
                .Columns("issuedate").DefaultValue = DtToYMD(Today) : .Columns("expirydate").DefaultValue = DtToYMD(Today)
            End If
        End With
        Dim dr As DataRow = dt.NewRow
        ' The id is the search result's, kept in the branch box Tag; a new branch goes out with 0.
        dr("Branch_Id") = Val(TextBoxBranchName.Tag)
        dr("Company_Id") = Val(TextBoxCompany.Tag)
        ' Each value is trimmed, so a box holding only spaces is sent as an empty string.
        For i As Integer = 0 To Cols.Length - 1
            dr(Cols(i)) = Trim(TextBoxes()(i).Text)
        Next
        ' StateId is the numeric value of the state code box: "33" gives 33, while a code made of
        ' letters such as "TN" gives 0.
        dr("StateId") = Val(TextBoxStateCode.Text)
        dr("Head_Office") = IIf(CheckBoxHeadOffice.Checked, "Y", "N")
        dr("Active") = IIf(CheckBoxActive.Checked, "Y", "N")
        ' The mode travels inside the row itself, so the one CompanyBranchSave call serves add,
        ' edit and delete.
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.CompanyBranchSave(GetXMLDoc(ds))
            ' A blank reply is treated as 1, so New and Edit report Record Saved and Delete
            ' reports Record Deleted.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' For New and Edit, any non-zero number counts as saved; otherwise a reply containing
        ' 50001 means a duplicate branch, and any other text is shown as it is.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Branch Already Exists", MsgBoxStyle.Information, Me.Text)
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
    Private Sub Branch_Help()
        ' While adding or editing, Enter and F2 must not replace the typed text with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_CompanyBranchType
        Try
            ' The search is limited to branches of the company in the company box and starts from
            ' the typed name.
            Ret = clsSearch.ELMEVEX_CompanyBranchTypeHelp(Trim(TextBoxBranchName.Text), " and TBM.Company_Id = " & Val(TextBoxCompany.Tag))
            If Ret.Ret = True Then
                Dim Values() As String = {Ret.Branch_Name, Ret.Contact_Person, Ret.Address1, Ret.Address2, Ret.City, Ret.Zip_Code, Ret.State, Ret.StateCode, Ret.Country, Ret.Phone, Ret.mobileno, Ret.EmailId, Ret.VAT_No, Ret.prefix}
                For i As Integer = 0 To Values.Length - 1
                    TextBoxes()(i).Text = Trim(Values(i))
                Next
                ' This id is what Save later sends as Branch_Id for Edit or Delete.
                TextBoxBranchName.Tag = Ret.Branch_Id
                TextBoxCompany.Text = Ret.Company_Name : TextBoxCompany.Tag = Ret.Company_Id
                ' Flags come back as Y/N text; anything other than Y leaves the box unticked.
                CheckBoxHeadOffice.Checked = (Ret.Head_Office = "Y") : CheckBoxActive.Checked = (Ret.Active = "Y")
                ToolbarWhenEditOrDelete(tbrGeneral)
                Enable_Disable_Controls(False)
                ' Back to browse mode: the loaded branch stays read-only until Edit or Delete is
                ' chosen.
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub FormCompanyBranchMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
