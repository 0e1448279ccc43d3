' Keeps the list of branches a user may work in, driven by toolbar modes. init returns to browse
' mode and Clear leaves the grid with one empty row. The user help loads a user, and retriveData
' lists that user's saved branches plus a blank row. In New or Edit the branch help fills the
' active row, leaving out branches already in the grid, and the row buttons add or remove rows.
' Save builds its table from GetIds and calls BranchLogsave or BranchLogDelete; a blank or numeric
' reply resets the form.
Namespace ELMEVEX
''' <summary>
''' Branch log: the branches of the company a user flagged Branch Log may work in (TBl_Branchlog_Dtl). A user is
''' picked with the user help; each grid row's branch id is kept in the CellTag of COLNAME.
''' </summary>
Public Class FormBranchLog

    ''' <summary>"" is browse mode; otherwise "New", "Edit" or "Delete".</summary>
    Dim OpType As String
    ''' <summary>
    ''' The grid has this single column; every read and write of a branch goes through it.
    ''' </summary>
    Private Const COLNAME As Integer = 1

    Private Sub init()
        OpType = ""
        Call ToolbarWhenLoad(tbrGeneral)
        With tbrGeneral
            ' Buttons 1 and 2 are hidden only when they carry a tag; button 9 is hidden in every
            ' case.
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
            .Buttons(9).Visible = False
        End With
        ' Clear runs after the toolbar reset and before the focus, so the user box is empty when
        ' it gets the cursor.
        Clear()
        txtUserName.Focus()
    End Sub

    Private Sub Clear()
        txtUserName.Text = "" : txtUserName.Tag = ""
        txtusercode.Text = "" : txtusercode.Tag = ""
        With AxfpSpreadBranch
            .MaxCols = 1
            .MaxRows = 0
            .MaxRows = 1
            .SetText(COLNAME, 0, "Branch Name")
        End With
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                init()
                ' OpType is set after init because init resets it to "".
                OpType = "New"
                Call ToolbarWhenAdd(tbrGeneral)
                txtUserName.Focus()
            Case "Edit"
                ' Edit keeps the loaded user and grid; only the toolbar changes.
                OpType = "Edit"
                Call ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Delete asks first and then saves at once, with no separate Save press.
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                OpType = "Delete"
                Call Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Call Save()
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                init()
            Case "Help"
                UserHelp()
        End Select
    End Sub

    Private Function Valid_ToSave() As Boolean
        ' The user id comes from the Tag the help sets, so a name typed without the help counts as
        ' 0 and is refused.
        If Val(txtUserName.Tag) = 0 Then
            MsgBox("Please Select the User ", MsgBoxStyle.Critical, Me.Text)
            txtUserName.Focus()
            Return False
        End If
        ' Delete needs no branch; New and Edit need at least one id in the grid.
        If OpType <> "Delete" AndAlso Trim(GetIds()) = "" Then
            MsgBox("Please Select the Branch ", MsgBoxStyle.Critical, Me.Text)
            AxfpSpreadBranch.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sends the user's branch list as table TBl_Branchlog_Dtl (UserId, Branch_Id, OpType). Each save writes the list anew
    ''' (rows go as New; the host's BranchLogsave drops the user's earlier rows).
    ''' </summary>
    Private Sub Save()
        If Not Valid_ToSave() Then Exit Sub
        Dim m_Ds As New DataSet, m_Tbl As New DataTable("TBl_Branchlog_Dtl"), StrMsg As String
        m_Tbl.Columns.Add("UserId", Type.GetType("System.Int64"))
        m_Tbl.Columns.Add("Branch_Id", Type.GetType("System.Int64"))
        m_Tbl.Columns.Add("OpType", Type.GetType("System.String"))
        If OpType = "Delete" Then
        ' Delete sends one row with the user: BranchLogDelete removes the rows of its first column, the user.
            m_Tbl.Rows.Add(Val(txtUserName.Tag), 0, "Delete")
        Else
            ' Each id becomes one row: with GetIds "12,40" the rows are (user, 12, New) and (user,
            ' 40, New).
            For Each Id As String In GetIds().Split(","c)
                m_Tbl.Rows.Add(Val(txtUserName.Tag), Val(Id), "New")
            Next
        End If
        m_Ds.Tables.Add(m_Tbl)
        Cursor = Cursors.WaitCursor
        Try
            If OpType = "Delete" Then
                StrMsg = New WovenServ.WovenService().BranchLogDelete(GetXMLDoc(m_Ds))
            Else
                StrMsg = New WovenServ.WovenService().BranchLogsave(GetXMLDoc(m_Ds))
            End If
        Catch SoapEx As Exception
            Cursor = Cursors.Default
            MsgBox(SoapEx.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        Cursor = Cursors.Default
        ' A blank or numeric reply is success; any other text is shown as an error and the form
        ' keeps its data.
        If Trim(StrMsg) <> "" AndAlso Not IsNumeric(StrMsg) Then
            MsgBox(StrMsg, MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        MsgBox(IIf(OpType = "Delete", "Record Deleted", "Record Saved"), MsgBoxStyle.Information, Text)
        init()
    End Sub

    Private Sub Branch_Help()
        ' The search is limited to the login company's branches.
        Dim strsql As String = " and TBM.Company_Id = " & Val(gblCompId), obGblSearch As New clsGblSearch
        Dim arrHelp As clsGblSearch.ELMEVEX_CompanyBranchType
        ' Ids already in the grid are excluded, so with ids "12,40" the filter gains " and
        ' TBM.Branch_Id Not in (12,40)" and the help cannot add a branch twice.
        If Trim(GetIds()) <> "" Then strsql = strsql & " and TBM.Branch_Id Not in (" & Trim(GetIds()) & ")"
        Try
            arrHelp = obGblSearch.ELMEVEX_CompanyBranchTypeHelp("", strsql)
            If arrHelp.Ret = True Then
                With AxfpSpreadBranch
                    ' The pick goes into the active row and replaces any branch it held.
                    .Row = .ActiveRow
                    .Col = COLNAME
                    .CellTag = arrHelp.Branch_Id
                    .Text = arrHelp.Branch_Name
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub UserHelp()
        Dim obGblSearch As New clsGblSearch, arrHelp As clsGblSearch.ELMEVEX_UserType
        Try
            ' Only users flagged for branch log and marked active are offered.
            arrHelp = obGblSearch.ELMEVEX_UserHelp(Trim(txtUserName.Text), " and Branch_Log = 'Y' and User_Active = 'Y' ")
            If arrHelp.Ret = True Then
                ' Clear runs before the new user is filled in, because it blanks both boxes, their
                ' tags and the previous user's branches.
                Clear()
                txtUserName.Text = arrHelp.User_Name
                txtUserName.Tag = arrHelp.User_Id
                txtusercode.Text = arrHelp.User_Code
                txtusercode.Tag = arrHelp.User_Id
                retriveData()
                ' In New mode the toolbar stays in its adding state; in any other mode it switches
                ' to the edit and delete state.
                If OpType <> "New" Then Call ToolbarWhenEditOrDelete(tbrGeneral)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>The user's saved branch list into the grid, one row each and a blank row after them.</summary>
    Private Sub retriveData()
        Dim AP(0) As WovenServ.SqlParameter
        AP(0) = New WovenServ.SqlParameter With {.ParameterName = "@userID", .DbType = WovenServ.DbType.Int64, .Value = Val(txtUserName.Tag)}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("Usp_BranchLog_Dtl_Retrive", AP).OuterXml, "")
        ' With no table returned, the grid keeps the single blank row left by Clear.
        If Ds.Tables.Count = 0 Then Exit Sub
        With AxfpSpreadBranch
            ' One row more than the saved branches leaves a blank row for the next pick.
            .MaxRows = Ds.Tables(0).Rows.Count + 1
            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                .Row = i + 1
                .Col = COLNAME
                ' The id is stored as text in CellTag; GetIds reads it back with Val.
                .CellTag = Ds.Tables(0).Rows(i).Item("Branch_Id").ToString
                .Text = Ds.Tables(0).Rows(i).Item("Branch_Name").ToString
            Next
        End With
    End Sub

    ''' <summary>The grid's ids as "12,40", blank rows skipped.</summary>
    Private Function GetIds() As String
        Dim Ids As New List(Of String)
        With AxfpSpreadBranch
            For lngRow As Integer = 1 To .MaxRows
                .Row = lngRow
                .Col = COLNAME
                ' Rows whose tag reads as 0 are skipped, which includes blank rows and the spare
                ' last row.
                If Val(.CellTag) <> 0 Then Ids.Add(Val(.CellTag).ToString)
            Next
        End With
        Return String.Join(",", Ids)
    End Function

    Private Sub RowsManipulate(ByVal blnAdd As Boolean)
        ' The row buttons do nothing in browse mode.
        If OpType = "" Then Exit Sub
        With AxfpSpreadBranch
            If blnAdd = False Then
                Call Delete_Row(.ActiveRow, AxfpSpreadBranch, COLNAME)
                ' Delete_Row works on the active row, and the grid then shrinks by one.
                .MaxRows = .MaxRows - 1
            Else
                ' The grid grows by one and a blank row is inserted below the active one: with row
                ' 2 of 3 active, the new row becomes row 3 of 4.
                .MaxRows = .MaxRows + 1
                .InsertRows(Val(.ActiveRow) + 1, 1)
            End If
            .Focus()
        End With
    End Sub

    Private Sub ButtonRowAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowAdd.Click
        RowsManipulate(True)
    End Sub

    Private Sub ButtonRowDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowDelete.Click
        RowsManipulate(False)
    End Sub

    ''' <summary>The branch search opens only in New or Edit mode, on Enter or F2.</summary>
    Private Sub AxfpSpreadBranch_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles AxfpSpreadBranch.KeyDownEvent
        ' Outside New and Edit, Enter and F2 in the grid do nothing.
        If (OpType = "New" Or OpType = "Edit") AndAlso (e.keyCode = Keys.Enter Or e.keyCode = Keys.F2) Then Branch_Help()
    End Sub

    Private Sub txtUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserName.KeyDown, txtusercode.KeyDown
        ' Both the name box and the code box open the same user help.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then UserHelp()
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click, lblUserCode.Click
        ' Clicking either label also opens the user help.
        UserHelp()
    End Sub

    Private Sub FormBranchLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
    End Sub

    Private Sub FormBranchLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormBranchLog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
