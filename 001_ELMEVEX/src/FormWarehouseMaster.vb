' The form edits one warehouse of the logged-in company at a time. The warehouse help loads a
' record into the boxes, Add or Edit unlock the boxes and set OpType, and Save sends the boxes as
' a one-row table through WarehouseSave together with that OpType. The warehouse id lives in the
' name box's Tag and reads as 0 for a new record. OpType is the shared state: "New" and "Edit"
' make Enter and F2 in the name box skip the help, Delete sets "Delete" just before Save, and it
' returns to "" after a search, Cancel or a successful save.
Namespace ELMEVEX
Public Class FormWarehouseMaster
    ''' <summary>
    ''' OpType holds "", "New", "Edit" or "Delete"; Save sends it, and Warehouse_Help checks it.
    ''' </summary>
    Dim OpType As String
    Dim Talt As Integer

    Private Sub Init()
        ' ClearText disables every box, so Init then re-enables the name box alone, letting a name
        ' be typed for the help.
        ClearText()
        OpType = ""
        TextBoxWarehouseName.Enabled = True
        TextBoxWarehouseName.Focus()
    End Sub
    Private Sub ClearText()
        ' ClearText also resets OpType, which is why Add must set "New" only after calling it.
        OpType = ""
        TextBoxWarehouseName.Text = ""
        TextBoxWarehouseName.Tag = ""
        TextBoxContactPerson.Text = ""
        TextBoxCity.Text = ""
        TextBoxPhone.Text = ""
        CheckBoxDefault.Checked = False
        ToolbarWhenLoad(tbrGeneral)
        ' Button 9 is hidden again after every toolbar reset.
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxWarehouseName.Enabled = Enable
        TextBoxContactPerson.Enabled = Enable
        TextBoxCity.Enabled = Enable
        TextBoxPhone.Enabled = Enable
        CheckBoxDefault.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' Order matters here: ClearText wipes OpType and the Tag first, so the new record
                ' goes out with id 0 and OpType "New".
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxWarehouseName.Focus()
            Case "Edit"
                ' Edit keeps the loaded id in the Tag, so Save sends it with the changed boxes.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxWarehouseName.Focus()
            Case "Delete"
                ' Answering No leaves OpType as it was.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then
                    Exit Sub
                End If
                OpType = "Delete"
                ' Save still runs the name check, so a delete needs a record whose name is
                ' showing.
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then
                    Exit Sub
                End If
                Init()
            Case "Help"
                ' OpType is cleared first because Warehouse_Help does nothing while it is "New" or
                ' "Edit".
                OpType = ""
                Warehouse_Help()
        End Select
    End Sub
    Private Sub FormWarehouseMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormWarehouseMaster_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt shortcuts reach the toolbar buttons by position: 0 Add, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' Without Alt, Enter moves on like Tab, and no shortcut is looked up.
        If e.Alt = True Then
            Talt = 1
        Else
            Talt = 0
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Dim Index As Integer = -1
        Select Case e.KeyCode
            Case Keys.N : Index = 0
            Case Keys.E : Index = 1
            Case Keys.D : Index = 2
            Case Keys.S : Index = 4
            Case Keys.C : Index = 5
            Case Keys.X : Index = 7
            Case Keys.H : Index = 8
        End Select
        ' A shortcut presses its button only when that button is visible: Alt+S presses button 4
        ' only when Save is showing.
        If Index >= 0 AndAlso tbrGeneral.Buttons(Index).Visible = True Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxWarehouseName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxWarehouseName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Warehouse_Help()
        End If
    End Sub
    ''' <summary>
    ''' The result stays False when the name is blank, because Exit Function leaves without setting
    ''' it.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextBoxWarehouseName.Text) = "" Then
            MsgBox("Please Enter the Warehouse ", MsgBoxStyle.Information, Me.Text)
            If TextBoxWarehouseName.Enabled Then TextBoxWarehouseName.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        If Validate_ToSave() = False Then
            Exit Function
        End If
        ds = New DataSet("ELMEVEX_COMPANY_WAREHOUSE")
        ' The AppStarting cursor shows while the service call runs and is reset on both the error
        ' path and the normal path.
        Cursor = Cursors.AppStarting
        dt = New DataTable("ELMEVEX_COMPANY_WAREHOUSE")
        With dt
            .Columns.Add("Warehouse_Id", Type.GetType("System.Int64"))
            .Columns.Add("Company_Id", Type.GetType("System.Int64"))
            .Columns.Add("StateId", Type.GetType("System.Int64"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            ' Every text column the warehouse help reads is sent (blank where this screen has no box): the
            ' help takes each one with Trim, which a NULL would fail.
            For Each Col As String In Split("Warehouse_Name,Head_Office,Contact_Person,Address1,Address2,Area_Code,City,Zip_Code,State,Country,Phone,Fax,EmailId,VAT_No,Active,banner,website,prefix,remark,mobileno,rfax,issuedate,expirydate,Defult,StateCode,Created_Date,Modify_Date,OpType", ",")
                .Columns.Add(Col, Type.GetType("System.String")).DefaultValue = ""
            Next
        End With
        dr = dt.NewRow
        ' A Tag of "" gives Val 0, so a record that was never loaded goes with id 0.
        dr("Warehouse_Id") = Val(TextBoxWarehouseName.Tag)
        dr("Warehouse_Name") = Trim(TextBoxWarehouseName.Text)
        dr("Company_Id") = gblCompId
        dr("Contact_Person") = Trim(TextBoxContactPerson.Text)
        dr("City") = Trim(TextBoxCity.Text)
        dr("Phone") = Trim(TextBoxPhone.Text)
        ' The default flag is "Y" when ticked and "N" otherwise; the column name is used exactly
        ' as spelt.
        dr("Defult") = IIf(CheckBoxDefault.Checked, "Y", "N")
        ' The sales and return screens take only active warehouses (Active='Y').
        dr("Active") = "Y"
        ' This screen has no boxes for these fields, so it sends fixed values: not head office,
        ' today's issue and expiry dates, and state id 0.
        dr("Head_Office") = "N"
        dr("issuedate") = DtToYMD(Today)
        dr("expirydate") = DtToYMD(Today)
        dr("StateId") = 0
        dr("Created_By") = gblUserId
        dr("Created_Date") = DtToYMD(Today)
        dr("Modify_By") = gblUserId
        dr("Modify_Date") = DtToYMD(Today)
        ' OpType tells the service whether this row is a new record, an edit or a delete.
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.WarehouseSave(GetXMLDoc(ds))
            ' An empty reply counts as success by becoming 1, which passes both the save check and
            ' the delete check below.
            If Trim(StrRes) = "" Then
                StrRes = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' The Val test comes first, so a reply starting with a nonzero number counts as saved even
        ' if it contains 50001; only otherwise does 50001 give the duplicate-name message.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Warehouse Already Exists", MsgBoxStyle.Information, Me.Text)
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
    Private Sub Warehouse_Help()
        ' While adding or editing, Enter and F2 in the name box must not replace the typed text with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As New clsGblSearch.ELMEVEX_WarehouseType
        Try
            ' The help searches on the trimmed name and offers only warehouses of the logged-in
            ' company.
            Ret = clsSearch.ELMEVEX_WarehouseHelp(Trim(TextBoxWarehouseName.Text), " and TBM.Company_Id = " & gblCompId)
            If Ret.Ret = True Then
                TextBoxWarehouseName.Tag = Val(Ret.Warehouse_Id)
                TextBoxWarehouseName.Text = Trim(Ret.Warehouse_Name)
                TextBoxContactPerson.Text = Trim(Ret.Contact_Person)
                TextBoxCity.Text = Trim(Ret.City)
                TextBoxPhone.Text = Trim(Ret.Phone)
                ' The box is ticked only when the stored flag is exactly "Y" after trimming; the
                ' field name is used as spelt.
                CheckBoxDefault.Checked = (Trim(Ret.DefulatWH) = "Y")
                ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                ' A loaded record stays locked until Edit unlocks its boxes.
                Enable_Disable_Controls(False)
                ' Clearing OpType lets the next Enter or F2 in the name box search again.
                OpType = ""
            End If
        Catch ex As Exception
            ' A failed search shows its message, and any boxes filled before the failure keep
            ' their values.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub FormWarehouseMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
