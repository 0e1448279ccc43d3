' Init runs on load, on a branch chosen by the user, on Cancel and after a save. It clears OpType,
' resets the toolbar and rebuilds the grid for the branch in the combo. The grid's fourth column
' holds the tick, which becomes writable only after Edit; Edit also sets OpType to "Edit", which
' Save requires. Save sends one row for each grid row, ticked or not, with Active "Y" or "N".
' ShowUsers ticks only users whose held row has Active "Y".
Namespace ELMEVEX
''' <summary>
''' User Control Center (Admin > User Control Center): the users who work in a branch of the company. The grid lists
''' every active user, ticked when ELMEVEX_USER_PARAMETERS_MST holds them for the branch (RetUserParameters); Save
''' stores the ticks (UserPARAMETERSSave), which the login loads (modCommon.RetUserParameter).
''' </summary>
Public Class FormUserControlCenter
    ''' <summary>
    ''' OpType stays "" until Edit is pressed, and Init clears it again.
    ''' </summary>
    Dim OpType As String 'Edit

    Private Sub Init()
        OpType = ""
        ' The company always comes from the login globals; this screen offers no way to pick
        ' another.
        TextBoxCompany.Text = Trim(gblCompDet.Company) : TextBoxCompany.Tag = Val(gblCompId)
        ToolbarWhenLoad(tbrGeneral)
        ' Buttons are addressed by position, so these indices must match the order of the
        ' toolbar's buttons.
        tbrGeneral.Buttons(0).Visible = False
        tbrGeneral.Buttons(1).Visible = True
        tbrGeneral.Buttons(9).Visible = False
        ShowUsers()
    End Sub

    ''' <summary>Every active user with a tick where the branch chosen holds them.</summary>
    Private Sub ShowUsers()
        GridUsers.Rows.Clear()
        ' With no branch selected, which only happens when the company has no branches, the grid
        ' stays empty.
        If ComboBoxBranch.SelectedIndex < 0 Then Exit Sub
        Try
            ' The user list holds every active user in the user master, whatever the company or
            ' branch.
            Dim Users As DataSet = ModMain.FillDatasetFromQuery("select User_Id,User_Code,User_Name from ELMEVEX_User_Mst where User_Active='Y' order by User_Code", {})
            ' The held rows are fetched before the loop, so a failing service call leaves the grid
            ' empty and shows the error.
            Dim Held As DataSet = GetDataSet(New WovenServ.WovenService().RetUserParameters(Val(TextBoxCompany.Tag), Val(ComboBoxBranch.SelectedValue)).OuterXml, "")
            If Users Is Nothing OrElse Users.Tables.Count = 0 Then Exit Sub
            For Each R As DataRow In Users.Tables(0).Rows
                ' A user is ticked only when some held row has the same User_Id and Active "Y"; a
                ' held row with Active "N" leaves the user unticked.
                Dim Ticked As Boolean = Held.Tables.Count > 0 AndAlso Held.Tables(0).Rows.Cast(Of DataRow).Any(Function(H) Val(H("User_Id")) = Val(R("User_Id")) AndAlso Trim(H("Active") & "") = "Y")
                ' Cells are id, code, name, tick in that order; Save reads cell 0 for the id and
                ' cell 3 for the tick.
                GridUsers.Rows.Add(Val(R("User_Id")), Trim(R("User_Code") & ""), Trim(R("User_Name") & ""), Ticked)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Edit"
                OpType = "Edit"
                GridUsers.Columns(3).ReadOnly = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Save"
                Save()
            Case "Mode"
                ' Cancel asks first; answering No keeps any unsaved ticks.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Function Save()
        ' EndEdit commits a checkbox still being edited, so the last click counts in the checks
        ' and the rows below.
        GridUsers.EndEdit()
        If OpType <> "Edit" Then
            MsgBox("Please Click Edit to change the users", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' At least one tick is required, so a save can never leave a branch with no ticked user;
        ' an empty cell reads as False.
        If Not GridUsers.Rows.Cast(Of DataGridViewRow)().Any(Function(R) CBool(R.Cells(3).Value)) Then
            MsgBox("Please Select the Users", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        Dim ds As New DataSet("ELMEVEX_USER_PARAMETERS_MST")
        Dim dt As New DataTable("ELMEVEX_USER_PARAMETERS_MST")
        ' All five columns are text, so the ids also travel as text in the XML.
        For Each C As String In {"Company_Id", "Branch_ID", "User_Id", "Active", "OpType"}
            dt.Columns.Add(C, Type.GetType("System.String"))
        Next
        For Each R As DataGridViewRow In GridUsers.Rows
            ' Each grid row is sent, ticked or not, so unticking a user stores that user with
            ' Active "N".
            dt.Rows.Add(Val(TextBoxCompany.Tag), Val(ComboBoxBranch.SelectedValue), Val(R.Cells(0).Value), IIf(CBool(R.Cells(3).Value), "Y", "N"), "New")
        Next
        ds.Tables.Add(dt)
        Dim StrRes As String
        Try
            StrRes = New WovenServ.WovenService().UserPARAMETERSSave(GetXMLDoc(ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        ' A reply whose leading number is not zero counts as saved, and Init reloads the grid from
        ' what is now stored; any other reply is shown as it came.
        If Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

    Private Sub FormUserControlCenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only branches of the logged-in company are offered, sorted by name.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select Branch_Id,Branch_Name from ELMEVEX_COMPANY_BRANCH where Company_Id=@Company_Id order by Branch_Name",
            {New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)}})
        ComboBoxBranch.DisplayMember = "Branch_Name"
        ComboBoxBranch.ValueMember = "Branch_Id"
        ComboBoxBranch.DataSource = Ds.Tables(0)
        ' This selects the login branch when it is in the list; otherwise the combo keeps
        ' whichever item the data binding selected.
        For i As Integer = 0 To ComboBoxBranch.Items.Count - 1
            If Val(CType(ComboBoxBranch.Items(i), DataRowView)("Branch_Id")) = Val(gblBranchId) Then ComboBoxBranch.SelectedIndex = i
        Next
        Init()
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the branch, not when Load sets
    ''' SelectedIndex, so Load runs Init only once.
    ''' </summary>
    Private Sub ComboBoxBranch_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxBranch.SelectionChangeCommitted
        Init()
    End Sub
    Private Sub FormUserControlCenter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FormUserControlCenter_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
