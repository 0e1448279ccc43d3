' Maintains the ageing slabs of one slab type for the login company, which the ageing report
' reads. Search loads a type's saved slabs into the grid in slab order. Add starts an empty grid,
' Edit unlocks the loaded grid, and Save validates the rows and sends the whole set to the service
' as numbered rows. OpType carries the chosen action from the toolbar handler into Save, which
' branches on it. ClearText resets it whenever the screen returns to its loaded state.
Namespace ELMEVEX
Public Class FormInvoiceAgeingSlab
    ''' <summary>
    ''' Empty means no action is pending. Save treats every value other than Delete as a save, and
    ''' only Edit adds the removal of the old set.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer

    Private Sub Init()
        ClearText()
        ' The type stays selectable so the slabs of a type can be searched.
        ComboBoxSlabType.Enabled = True
        ComboBoxSlabType.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        DataGridViewSlab.Rows.Clear()
        ' Keeps the type the user already chose; the first entry becomes the default only when
        ' none is selected.
        If ComboBoxSlabType.SelectedIndex < 0 Then ComboBoxSlabType.SelectedIndex = 0
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        ' Leaves the grid read-only and without its new-row line until Add or Edit unlocks it.
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ComboBoxSlabType.Enabled = Enable
        DataGridViewSlab.ReadOnly = Not Enable
        ' This turns on the new-row line that Validate_ToSave skips.
        DataGridViewSlab.AllowUserToAddRows = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' Clearing first empties the grid and resets OpType, so the new set never mixes
                ' with rows left from a search.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                DataGridViewSlab.Focus()
            Case "Edit"
                ' The rows shown by the last search stay in the grid and become editable.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ' The slabs of the loaded type are replaced; the type itself is not changed.
                ComboBoxSlabType.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
                DataGridViewSlab.Focus()
            Case "Delete"
                ' Answering No leaves OpType and the grid untouched.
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
                ' OpType is cleared so a pending Add or Edit is dropped before the search replaces
                ' the grid.
                OpType = "" : Slab_Help()
        End Select
    End Sub

    Private Sub FormInvoiceAgeingSlab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormInvoiceAgeingSlab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Indexes 3 and 6 are the F1 fillers and are skipped, so Alt+F1 does nothing; hidden
        ' buttons are skipped too. The click goes through the toolbar handler with the button
        ' itself, so its Tag picks the action; for example, Alt+S gives index 4 and runs Save.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    ''' <summary>The entered slabs as (from, to) days, in grid order; Nothing after telling the user what is wrong.</summary>
    Private Function Validate_ToSave() As List(Of Integer())
        Dim Slabs As New List(Of Integer())
        For Each Row As DataGridViewRow In DataGridViewSlab.Rows
            If Row.IsNewRow Then Continue For
            ' Empty cells read as blank text, which then fails the numeric check.
            Dim FromDays = Trim(CStr(If(Row.Cells(0).Value, ""))), ToDays = Trim(CStr(If(Row.Cells(1).Value, "")))
            If Not IsNumeric(FromDays) Or Not IsNumeric(ToDays) Then
                MsgBox("Please Enter the From and To Days", MsgBoxStyle.Information, Me.Text)
                Return Nothing
            End If
            ' Each slab must end on or after its start and begin after the previous slab's end, so
            ' slabs rise without overlap. For example, 0-30 then 31-60 passes, while 0-30 then
            ' 30-60 fails because 30 is not above 30. A one-day slab such as 5-5 passes.
            If Val(ToDays) < Val(FromDays) Or (Slabs.Count > 0 AndAlso Val(FromDays) <= Slabs(Slabs.Count - 1)(1)) Then
                MsgBox("To Days Should Be Greater Than From Days", MsgBoxStyle.Information, Me.Text)
                Return Nothing
            End If
            Slabs.Add({CInt(Val(FromDays)), CInt(Val(ToDays))})
        Next
        ' A grid holding only the new-row line ends here.
        If Slabs.Count = 0 Then
            MsgBox("Please Enter the Slabs", MsgBoxStyle.Information, Me.Text)
            Return Nothing
        End If
        Return Slabs
    End Function
    Private Function Save()
        Dim wCode As New WovenServ.WovenService
        Dim StrRes As String
        If OpType = "Delete" Then
            Try
                ' Removes all slabs of the shown type for the login company. An empty reply is
                ' read as success, and any other text is shown as the error.
                StrRes = wCode.AgeingSlabDelete(ComboBoxSlabType.Text, gblCompId)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End Try
            If Trim(StrRes) = "" Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Function
        End If
        Dim Slabs = Validate_ToSave()
        If Slabs Is Nothing Then Exit Function
        ' The data set and table carry the table's name and the columns of its rows, and GetXMLDoc
        ' turns them into the document the service receives.
        Dim ds As New DataSet("ELMEVEX_AgeingSlab_MST")
        Dim dt As New DataTable("ELMEVEX_AgeingSlab_MST")
        With dt
            .Columns.Add("Slab_Id", Type.GetType("System.Int64"))
            .Columns.Add("Slab_Type", Type.GetType("System.String"))
            .Columns.Add("Slab_No", Type.GetType("System.Int32"))
            .Columns.Add("From_Days", Type.GetType("System.Int32"))
            .Columns.Add("To_Days", Type.GetType("System.Int32"))
            .Columns.Add("Company_Id", Type.GetType("System.Int64"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        ' Every save stores the whole set as new rows; Edit first removes the type's old set.
        For i = 0 To Slabs.Count - 1
            ' Slab_Id goes as 0 and Slab_No numbers the rows from 1 in grid order, the same order
            ' Slab_Help reads back; for example, slabs 0-30 and 31-60 go as numbers 1 and 2.
            dt.Rows.Add(0, ComboBoxSlabType.Text, i + 1, Slabs(i)(0), Slabs(i)(1), gblCompId, "New")
        Next
        ds.Tables.Add(dt)
        Cursor = Cursors.AppStarting
        Try
            ' For Edit the old set is removed first, inside the same Try, so the new rows numbered
            ' from 1 go in after it.
            If OpType = "Edit" Then wCode.AgeingSlabDelete(ComboBoxSlabType.Text, gblCompId)
            StrRes = wCode.AgingSlabSave(GetXMLDoc(ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' The wait cursor is put back on both the failure path and the normal path.
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' A reply that reads as a nonzero number counts as saved. Otherwise a reply containing
        ' 50001 is reported as the type already having slabs, and any other reply is shown as it
        ' came.
        If Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Slabs Already Exist for " & ComboBoxSlabType.Text, MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

    ''' <summary>Loads the saved slabs of the chosen type.</summary>
    Private Sub Slab_Help()
        Try
            ' The type and company go as parameters, and ordering by Slab_No gives the grid the
            ' order the slabs were saved in.
            Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select From_Days,To_Days from ELMEVEX_AgeingSlab_MST where Slab_Type=@Slab_Type and Company_Id=@Company_Id order by Slab_No", {
                New WovenServ.SqlParameter With {.ParameterName = "@Slab_Type", .DbType = WovenServ.DbType.String, .Value = ComboBoxSlabType.Text},
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = gblCompId}})
            ' The grid is emptied before the check, so a type with no slabs leaves it blank.
            DataGridViewSlab.Rows.Clear()
            If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("No Record Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            For Each r As DataRow In Ds.Tables(0).Rows
                DataGridViewSlab.Rows.Add(r("From_Days"), r("To_Days"))
            Next
            ' With slabs loaded the toolbar offers Edit and Delete. The controls, the type box
            ' included, stay locked until Edit.
            ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(9).Visible = False
            Enable_Disable_Controls(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormInvoiceAgeingSlab_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
