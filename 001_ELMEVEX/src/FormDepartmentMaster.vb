' Maintains department master records in a toolbar-driven Windows Forms window: the user looks up
' a department through a search dialog, then edits or deletes it, or adds a new one, and saves
' through the WovenService web service. The OpType field carries the current mode ("New", "Edit",
' "Delete" or empty) from the toolbar handler into Save, which packs one row into a DataSet, sends
' it as XML and acts on the reply string. The description box's Tag holds the selected record's
' id. ClearText and Init reset the boxes and return the toolbar to its load state. Alt-key
' shortcuts in the form's KeyDown call the toolbar handler again with built button events.
Namespace ELMEVEX
Public Class FormDepartmentMaster
    ''' <summary>
    ''' Mode read by Save and DEPARTMENT_Help; empty means browsing, the only mode in which a lookup
    ''' may run.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Set to 1 when Alt was held in the latest KeyDown, otherwise 0; it only gates the shortcut
    ''' checks.
    ''' </summary>
    Dim Talt As Integer

    ''' <summary>
    ''' Resets to browse mode but re-enables the description box so the user can type search text;
    ''' runs at load, on cancel and after a successful save or delete.
    ''' </summary>
    Private Sub Init()
        ClearText()
        OpType = ""
        TextBoxDescription.Enabled = True
        TextBoxDescription.Focus()
    End Sub
    ''' <summary>
    ''' Clearing both Tags makes Val return 0 for the id and code Save sends, so stale ids do not
    ''' leak into the next record; the button at index 9, which Alt+P targets, is hidden and the
    ''' description box disabled.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        TextBoxDescription.Text = ""
        TextBoxDescription.Tag = ""
        TextboxCode.Text = ""
        TextboxCode.Tag = ""

        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)

        If TextboxCode.Enabled Then
            TextboxCode.Focus()
        End If
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxDescription.Enabled = Enable
    End Sub
    ''' <summary>
    ''' Dispatches on the clicked button's Tag string, so shortcuts and real clicks share this path;
    ''' an unmatched Tag does nothing.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' Clearing first sets the description Tag to empty, so Save sends id 0 for the new
                ' record.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDescription.Focus()

            ' Keeps the id loaded by the last lookup in the description Tag, so Save targets that
            ' record.
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDescription.Focus()

            ' Save still runs Validate_ToSave, so a delete also needs a non-blank description.
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then
                    Exit Sub
                End If
                OpType = "Delete"
                Save()

            Case "Exit"
                CloseButton_Click(sender, e)

            Case "Save"
                Save()

            ' Cancels the current mode and discards unsaved input through Init after confirmation.
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then
                    Exit Sub
                End If
                Init()
            Case "Help"
                ' OpType is cleared because DEPARTMENT_Help returns at once in New or Edit mode.
                Dim PrevOpType As String = OpType
                OpType = ""
                DEPARTMENT_Help()
                ' A cancelled search leaves the description box enabled; the mode is kept then.
                If TextBoxDescription.Enabled Then OpType = PrevOpType

            Case "Print"
                print()

        End Select
    End Sub
    ''' <summary>
    ''' Builds an id filter from the description Tag, runs a report procedure through the service
    ''' and opens the rows in an RDLC viewer. Example: Tag "12" gives " and UOM_ID = 12"; an empty
    ''' Tag gives an empty condition.
    ''' </summary>
    Private Function print()
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Function
        Dim strXml As String

        Dim Xmlst As New System.Xml.XmlDocument
        Dim Obj As New WovenServ.WovenService
        Dim Params(0) As WovenServ.SqlParameter
        Dim Param As New WovenServ.SqlParameter
        Dim dsReport As New DataSet
        Dim strCondition As String
        If Val(TextBoxDescription.Tag) <> 0 Then
            strCondition = " and UOM_ID = " & Val(TextBoxDescription.Tag)
        Else
            strCondition = ""
        End If

        Param.ParameterName = "@STRCOND"
        Param.DbType = WovenServ.DbType.String
        Param.Value = strCondition
        Params(0) = Param


        ' The service returns an XML node; its OuterXml is parsed back into a DataSet by
        ' GetDataSet.
        strXml = Obj.FillDatasetFromProcedure("USP_UOM_MASTER_RDLCPRINT", Params).OuterXml

        DS = GetDataSet(strXml, "")
        ' With no tables the viewer is never created.
        If DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Function
        End If

        Dim comp As String = gblCompDet.Company
        ' Joins the three address lines from gblCompDet into one string for the CompanyAddress
        ' parameter.
        Dim compadd As String = gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "'" & gblCompDet.Addr3
        Dim Rparam As New Microsoft.Reporting.WinForms.ReportParameter
        Rparam.Name = "CompanyName"
        Rparam.Values.Add(comp)
        Dim param1 As New Microsoft.Reporting.WinForms.ReportParameter
        param1.Name = "CompanyAddress"
        param1.Values.Add(compadd)

        Dim frm As New frmRDLCReportViewer
        Dim Name As String = Application.StartupPath & "\RDLC\UOMMasterPrint.rdlc"
        frm.ReportViewer1.LocalReport.ReportPath = Name
        Dim RparamL As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        RparamL.Add(Rparam)
        RparamL.Add(param1)

        ' The data source name must match a dataset name declared inside the .rdlc file, or the
        ' report cannot bind the table.
        frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("UOMMasterPrint_USP_UOM_MASTER_RDLCPRINT", DS.Tables(0)))
        ' Both parameter names must exist in the report definition for SetParameters to accept
        ' them.
        frm.ReportViewer1.LocalReport.SetParameters(RparamL)

        frm.ShowInTaskbar = True
        frm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        frm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        frm.ReportViewer1.ZoomPercent = 100
        frm.ReportViewer1.RefreshReport()
        frm.Show()
    End Function

    Private Sub FormUOMMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    ''' <summary>
    ''' The form receives keys typed into child controls only when its KeyPreview property is on.
    ''' </summary>
    Private Sub FormUOMMaster_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim arg As ToolBarButtonClickEventArgs
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' Call shortcuts (Alt + Combinations)
        If e.Alt = True Then
            Talt = 1
        Else
            Talt = 0
            ' Without Alt, Enter moves focus by sending Tab, except in the description box, whose
            ' own KeyDown turns Enter into a lookup; the shortcut checks below are then skipped.
            If e.KeyCode = Keys.Enter And Not TextBoxDescription.Focused Then
                SendKeys.Send("{TAB}")
            End If
            Exit Sub
        End If
        ' Each Alt shortcut fires a fixed button index (N 0, E 1, D 2, S 4, C 5, X 7, H 8, P 9)
        ' only when that button is visible, so shortcuts follow the toolbar state; the handler
        ' still acts on that button's Tag.
        If Talt = 1 And e.KeyCode = Keys.N Then
            arg = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, arg)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.E Then
            arg = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, arg)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.C Then
            arg = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, arg)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.D Then
            arg = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, arg)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.P Then
            arg = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then
                tbrGeneral_ButtonClick(sender, arg)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.X Then
            arg = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, arg)
            End If
        End If

        If Talt = 1 And e.KeyCode = Keys.S Then
            arg = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, arg)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.H Then
            arg = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                tbrGeneral_ButtonClick(sender, arg)
            End If
        End If
        ' Reached only while Alt is held.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Not bound by Handles; the "Exit" toolbar case calls it directly.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' F2 or Enter opens the lookup, using the typed text as the search string.
    ''' </summary>
    Private Sub TextBoxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDescription.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            DEPARTMENT_Help()
        End If
    End Sub
    Private Sub TextBoxDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDescription.KeyUp
    End Sub
    ''' <summary>
    ''' A click on the label builds an F2 key event so it takes the same lookup path.
    ''' </summary>
    Private Sub LabelDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDescription.Click
        Dim ee As New KeyEventArgs(Keys.F2)
        TextBoxDescription_KeyDown(sender, ee)
    End Sub
    ''' <summary>
    ''' Exit Function returns the default False, so a blank or all-space description stops Save.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        ' The return type of this function is Boolean.

        If Trim(TextBoxDescription.Text) = "" Then
            MsgBox("Please Enter the Department ", MsgBoxStyle.Information, Me.Text)
            If TextBoxDescription.Enabled Then TextBoxDescription.Focus()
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
        ' One row carries id, code, description, audit user and dates, and the mode, so the
        ' service learns the action from the OpType column.
        ds = New DataSet("ELMEVEX_Department_MST")

        Cursor = Cursors.AppStarting

        dt = New DataTable("ELMEVEX_Department_MST")
        With dt
            .Columns.Add("DEPARTMENT_Id", Type.GetType("System.Int64"))
            .Columns.Add("DEPARTMENT_Code", Type.GetType("System.Int64"))
            .Columns.Add("DEPARTMENT_Description", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        dr = dt.NewRow
        ' Val of an empty Tag is 0 for a new record; after a lookup it is the selected id.
        dr("DEPARTMENT_Id") = Val(TextBoxDescription.Tag)
        dr("DEPARTMENT_Code") = Val(TextboxCode.Text)
        dr("DEPARTMENT_Description") = Trim(TextBoxDescription.Text)
        dr("Created_By") = gblUserId
        ' Creation and modification fields both get the current user and today's date on every
        ' save.
        dr("Created_Date") = DtToYMD(Today)
        dr("Modify_By") = gblUserId
        dr("Modify_Date") = DtToYMD(Today)
        dr("OpType") = OpType
        dt.Rows.Add(dr)

        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim Obj As New WovenServ.WovenService

        Try
            StrRes = Obj.DepartmentSave(GetXMLDoc(ds))
            ' A blank reply is turned into 1 so it counts as success in the checks below.
            If Trim(StrRes) = "" Then
                StrRes = 1
            End If
        Catch ex As Exception
            ' On a service exception the mode is kept, so the user can press Save again.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        If OpType = "New" Or OpType = "Edit" Then
            ' A non-zero numeric reply is success. Example: reply "37" on New puts 37 in the code
            ' Tag, RetriveCode loads that record's code for display, and after the message Init
            ' clears the form.
            If Val(StrRes) <> 0 Then
                If OpType = "New" Then
                    TextboxCode.Tag = Val(StrRes)
                End If
                Cursor = Cursors.Default
                RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                ' A non-numeric or zero reply containing "50001" gets the duplicate message; any
                ' other reply text is shown as an error, and the mode stays so the input can be
                ' corrected.
                If InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Department Already Exists", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
                End If
                Cursor = Cursors.Default
                Exit Function
            End If
        Else
            ' For a delete only a positive reply counts as done; zero or text shows the global
            ' transaction-found message.
            If Val(StrRes) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Cursor = Cursors.Default
                Init()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
                Cursor = Cursors.Default
                Exit Function
            End If
        End If
        ' Reached only after a successful New or Edit.
        OpType = ""
        Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Reads back the code stored for the id in the code box's Tag; any exception is swallowed,
    ''' leaving the code box unchanged.
    ''' </summary>
    Private Sub RetriveCode()
        Dim StrSql, StrRes As String
        Dim Obj As New WovenServ.WovenService
        Dim ds As New DataSet

        Try

            StrSql = "Select DEPARTMENT_Code from ELMEVEX_DEPARTMENT_MST where DEPARTMENT_Id=" & Val(TextboxCode.Tag)

            StrRes = Obj.ExecuteQuery(Trim(StrSql)).OuterXml
            ds = GetDataSet(StrRes, "")
            ' A missing DataSet or an empty first table leaves the code box untouched.
            If ds Is Nothing Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            If ds.Tables.Count > 0 Then
                TextboxCode.Text = Trim(ds.Tables(0).Rows(0).Item("DEPARTMENT_Code"))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DEPARTMENT_Help()
        ' Blocks the search while adding or editing, so a lookup cannot overwrite input being
        ' entered.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim strCondition As String = ""
        Dim clsSearch As New clsGblSearch
        Dim Ret As New clsGblSearch.ELMEVEX_UOMType
        Try
            ' The typed description is the search text; the returned structure's UOM fields carry
            ' the department's code, id and description.
            Ret = clsSearch.ELMEVEX_DEPARTMENTHelp(Trim(TextBoxDescription.Text), strCondition)
            ' Only a confirmed pick loads the record, switches the toolbar to edit/delete,
            ' disables the description and returns to browse mode; a cancelled search changes
            ' nothing.
            If Ret.Ret = True Then
                TextboxCode.Text = Val(Ret.UOM_Code)
                TextBoxDescription.Tag = Val(Ret.UOM_Id)
                TextBoxDescription.Text = Trim(Ret.UOM_Description)
                ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub LabelCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCaption.Click

    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub GroupBoxCategory_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxCategory.Enter

    End Sub

    ''' <summary>
    ''' Minimizes the window; Button3 below closes it after a Yes answer.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub FormDepartmentMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The closing event arguments are handed to Esc_FormClosing together with the form and its
        ' title.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormDepartmentMaster_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' A minimized window takes a tool-window border; restoring to normal brings back the
        ' sizable border.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

    Private Sub TextBoxDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDescription.TextChanged

    End Sub

End Class
End Namespace
