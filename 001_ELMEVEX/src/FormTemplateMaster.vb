' Maintains message templates for the current company, each made of a name, a multi-line content
' body and a zero-sales flag, edited through a toolbar-driven form. Toolbar clicks and Alt-key
' shortcuts both go through tbrGeneral_ButtonClick, which sets the shared OpType field before Save
' runs. Save packs the fields into a one-row DataTable, sends it as XML to the web service's
' TemplateSave, and reads the returned string to decide whether it succeeded, hit a duplicate name
' or failed. UOM_Help loads an existing template into the controls and keeps its id in
' TxtTemplate.Tag, which Save later sends as TemplateId. Init resets the form after a completed
' save, delete or cancel.
Namespace ELMEVEX
Public Class FormTemplateMaster
    ''' <summary>
    ''' Current operation: "New", "Edit", "Delete" or empty. Save sends it to the service in the
    ''' OpType column and branches on it, and UOM_Help refuses to search while it is New or Edit.
    ''' </summary>
    Dim OpType As String

    ''' <summary>
    ''' Set to 1 while Alt is held during a KeyDown and to 0 otherwise; it is read only inside
    ''' FormUOMMaster_KeyDown.
    ''' </summary>
    Dim Talt As Integer

    ''' <summary>
    ''' Returns the form to its idle state on load, after a successful save or delete, and on
    ''' cancel. ClearText disables TxtTemplate, so the lines after it enable the name box again so
    ''' the user can type a name and search.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        OpType = ""
        TxtTemplate.Enabled = True
        TxtTemplate.Focus()
    End Sub

    ''' <summary>
    ''' Empties the template fields and the stored template id, and refills the company box from the
    ''' global company details. It then resets the toolbar to its load state and locks the editable
    ''' controls.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        TxtTemplate.Text = ""
        TxtTemplate.Tag = ""
        TextboxCompany.Text = gblCompDet.Company
        TextboxCompany.Tag = gblCompDet.CompanyId
        RichTemplate.Text = ""
        RichTemplate.Tag = ""
        ChkZeroSales.Checked = False
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
        If TextboxCompany.Enabled = True Then TextboxCompany.Focus()
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TxtTemplate.Enabled = Enable
        RichTemplate.Enabled = Enable
        ChkZeroSales.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag string, so a tag renamed in the designer no longer reaches
    ''' its case. Add clears the form before enabling the controls, because ClearText disables them.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            Select Case .Tag
                Case "Add"
                    Call ClearText()
                    Call Enable_Disable_Controls(True)
                    OpType = "New"
                    ToolbarWhenAdd(tbrGeneral)
                    TxtTemplate.Focus()

                ' Edit keeps the loaded fields and id, so it depends on a template already loaded
                ' by UOM_Help; nothing in this case checks TxtTemplate.Tag.
                Case "Edit"
                    OpType = "Edit"
                    Call Enable_Disable_Controls(True)
                    ToolbarWhenAdd(tbrGeneral)
                    TxtTemplate.Focus()

                ' A No answer leaves OpType and the form unchanged. Delete sends the same row as a
                ' save, with OpType set to "Delete", so Save still requires a non-empty name.
                Case "Delete"
                    If (MsgBox(Global_StrDeleteMessage, vbYesNo, Me.Text) = vbNo) Then Exit Sub
                    OpType = "Delete"
                    Call Save()

                Case "Exit"
                    CloseButton_Click(sender, e)

                Case "Save"
                    Call Save()

                ' After confirmation, Cancel throws away unsaved edits by calling Init.
                Case "Mode"
                    If (MsgBox(Global_StrCancelMessage, vbYesNo, Me.Text) = vbNo) Then Exit Sub
                    Call Init()

                ' Clearing OpType first lets UOM_Help run even during New or Edit, so the search
                ' result replaces whatever was being entered.
                Case "Help"
                    OpType = ""
                    Call UOM_Help()

                Case "Print"

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Builds a report from the USP_UOM_MASTER_RDLCPRINT procedure and shows it in a separate
    ''' report viewer window at 100% zoom in print layout.
    ''' </summary>
    Private Function print()


        If (MsgBox(Global_StrPrintMessage, vbYesNo, Me.Text) = vbNo) Then Exit Function


        Dim DSReport As New DataSet
        Dim docXml As New Xml.XmlDocument
        Dim objWoven As New WovenServ.WovenService

        Dim XMLstr As String
        Dim sqlparams(0) As WovenServ.SqlParameter
        Dim sqlparam As New WovenServ.SqlParameter

        Dim strcond As String



        ' The procedure's only parameter is a condition fragment. With TxtTemplate.Tag = 7 it
        ' becomes " and UOM_ID = 7"; with an empty or zero tag it is an empty string.
        If Val(TxtTemplate.Tag) <> 0 Then
            strcond = " and UOM_ID = " & Val(TxtTemplate.Tag)
        Else
            strcond = ""
        End If


        With sqlparam
            .ParameterName = "@STRCOND"
            .DbType = WovenServ.DbType.String
            .Value = strcond
        End With
        sqlparams(0) = sqlparam
        ' The service result is passed as XML text to GetDataSet, which rebuilds it as a DataSet.
        XMLstr = objWoven.FillDatasetFromProcedure("USP_UOM_MASTER_RDLCPRINT", sqlparams).OuterXml
        DS = GetDataSet(XMLstr, "")

        If DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Function
        End If

        Dim CompanyName As String
        Dim CompanyAddress As String

        CompanyName = gblCompDet.Company
        ' The address lines are joined with commas even when some are empty, so lines "A", "" and
        ' "C" give "A,,C".
        CompanyAddress = gblCompDet.Addr1 + "," + gblCompDet.Addr2 + "," + gblCompDet.Addr3

        Dim ReportParameter1 As New Microsoft.Reporting.WinForms.ReportParameter
        ReportParameter1.Name = "CompanyName"
        ReportParameter1.Values.Add(CompanyName)

        Dim ReportParameter2 As New Microsoft.Reporting.WinForms.ReportParameter
        ReportParameter2.Name = "CompanyAddress"
        ReportParameter2.Values.Add(CompanyAddress)


        Dim DataFrom = New frmRDLCReportViewer
        Dim rptpath As String
        rptpath = Application.StartupPath + "\" + "RDLC\" + "UOMMasterPrint.rdlc"

        DataFrom.ReportViewer1.LocalReport.ReportPath = rptpath

        Dim ParamList As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

        ParamList.Add(ReportParameter1)
        ParamList.Add(ReportParameter2)


        ' The data source name has to match the dataset name defined inside UOMMasterPrint.rdlc,
        ' or the report binds no data.
        DataFrom.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("UOMMasterPrint_USP_UOM_MASTER_RDLCPRINT", DS.Tables(0)))


        DataFrom.ReportViewer1.LocalReport.SetParameters(ParamList)


        DataFrom.ShowInTaskbar = True
        DataFrom.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        DataFrom.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        DataFrom.ReportViewer1.ZoomPercent = 100
        DataFrom.ReportViewer1.RefreshReport()
        DataFrom.Show()

    End Function

    Private Sub FormUOMMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Init()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and the close still goes through FormClosing. When Alt is not held,
    ''' the method exits here and none of the shortcut checks run.
    ''' </summary>
    Private Sub FormUOMMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.Alt = True Then
            Talt = 1
        Else
            Talt = 0
            Exit Sub
        End If
        ' Each Alt+letter shortcut builds a click event for a fixed toolbar button index and fires
        ' it only if that button is visible. A shortcut therefore follows whatever the toolbar
        ' state helpers have hidden. The mapping depends on button order: N→0, E→1, D→2, S→4, C→5,
        ' X→7, H→8, P→9.
        If Talt = 1 And e.KeyCode = Keys.N Then
            Dim objtoolbarclick As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, objtoolbarclick)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.E Then
            Dim objtoolbarclick As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, objtoolbarclick)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.C Then
            Dim objtoolbarclick As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, objtoolbarclick)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.D Then
            Dim objtoolbarclick As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, objtoolbarclick)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.P Then
            Dim objtoolbarclick As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then
                tbrGeneral_ButtonClick(sender, objtoolbarclick)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.X Then
            Dim objtoolbarclick As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, objtoolbarclick)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.S Then
            Dim objtoolbarclick As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, objtoolbarclick)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.H Then
            Dim objtoolbarclick As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                tbrGeneral_ButtonClick(sender, objtoolbarclick)
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' F2 or Enter in the name box opens the template search, using the typed text as the starting
    ''' filter.
    ''' </summary>
    Private Sub TextBoxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemplate.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call UOM_Help()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the name also drops the loaded id, so a later save is treated as TemplateId 0. An
    ''' edit keeps the loaded id (Edit refuses a search, so no other template can be loaded), so
    ''' retyping the name still saves to that template.
    ''' </summary>
    Private Sub TextBoxDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTemplate.KeyUp
        If Trim(TxtTemplate.Text) = "" Then
            TxtTemplate.Text = ""
            If OpType <> "Edit" Then TxtTemplate.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label simulates an F2 press, so it takes the same search path as the name box.
    ''' </summary>
    Private Sub LabelDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTemplate.Click
        Dim objkeyeventargs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextBoxDescription_KeyDown(sender, objkeyeventargs)
    End Sub

    ''' <summary>
    ''' Returns True only when the name is not blank after trimming. On failure it exits with the
    ''' Boolean default False, which tells Save to stop.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TxtTemplate.Text) = "" Then
            MsgBox("Please Enter the Template Name ", MsgBoxStyle.Information, Me.Text)
            If TxtTemplate.Enabled = True Then
                TxtTemplate.Focus()
            End If
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sends one row to TemplateSave for an add, edit or delete. TemplateId comes from
    ''' TxtTemplate.Tag, so an empty tag gives 0. CRLF line breaks in the content are stored as "~",
    ''' and UOM_Help turns them back into line breaks when loading.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim DS As DataSet
        Dim DT As DataTable
        Dim Dr As DataRow
        DS = New DataSet("TblTemplateMst")
        ' Each branch below that ends the method sets the cursor back to Default.
        Me.Cursor = Cursors.AppStarting
        DT = New DataTable("TblTemplateMst")
        With DT
            .Columns.Add("TemplateId", Type.GetType("System.Int64"))
            .Columns.Add("CompanyId", Type.GetType("System.Int64"))
            .Columns.Add("TemplateName", Type.GetType("System.String"))
            .Columns.Add("Content", Type.GetType("System.String"))
            .Columns.Add("ZeroSales", Type.GetType("System.Int32"))
            .Columns.Add("Createdby", Type.GetType("System.Int64"))
            .Columns.Add("CreatedDate", Type.GetType("System.String"))
            .Columns.Add("Modifyby", Type.GetType("System.Int64"))
            .Columns.Add("ModifyDate", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dr = DT.NewRow
        Dr("TemplateId") = Val(TxtTemplate.Tag)
        Dr("CompanyId") = Val(TextboxCompany.Tag)
        Dr("TemplateName") = Trim(TxtTemplate.Text)
        Dr("Content") = Trim(RichTemplate.Text.Replace(vbCrLf, "~"))

        If ChkZeroSales.Checked = True Then
            Dr("ZeroSales") = Val(1)
        Else
            Dr("ZeroSales") = Val(0)
        End If
        Dr("Createdby") = gblUserId
        ' Created and modified fields get the same user and today's date on every operation. The
        ' date goes through DtToYMD as text to fit the String columns.
        Dr("CreatedDate") = DtToYMD(Today)
        Dr("Modifyby") = gblUserId
        Dr("ModifyDate") = DtToYMD(Today)
        Dr("OpType") = OpType
        DT.Rows.Add(Dr)
        DS.Tables.Add(DT)

        Dim obj As New WovenServ.WovenService
        Dim Ret As String

        Try
            ' A blank reply is treated as 1, which counts as saved or deleted in the checks below.
            Ret = obj.TemplateSave(GetXMLDoc(DS))
            If Trim(Ret) = "" Then
                Ret = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
        ' For New or Edit, any nonzero numeric reply means success, a reply containing "50001"
        ' means the name already exists, and anything else is shown as an error. For Delete, a
        ' reply above zero means deleted. For example, Ret = "12" reports Record Saved, while an
        ' error text that does not start with digits gives Val = 0 and falls through to the
        ' message branches.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(Ret) <> 0 Then
                If OpType = "New" Then
                    TextboxCompany.Tag = Val(Ret)
                End If
                Me.Cursor = Cursors.Default
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Call Init()
            ElseIf InStr(Ret, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Description Already Exists", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Function
            Else
                MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
        ElseIf Val(Ret) > 0 Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Me.Cursor = Cursors.Default
            Call Init()
            Exit Function
        Else
            MsgBox(Ret, MsgBoxStyle.Information, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End If
        OpType = ""
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Looks up UOM_Code for the id in TxtTemplate.Tag and shows it in TextboxCompany. Any
    ''' exception, including one from reading Tables(0) on a result with no tables, is swallowed and
    ''' leaves the box unchanged.
    ''' </summary>
    Private Sub RetriveCode()
        Dim QString As String
        Dim XMLstr As String
        Dim objWoven As New WovenServ.WovenService
        Dim DS As New DataSet
        Try
            QString = "Select UOM_Code from ELMEVEX_UOM_MST where UOM_Id=" & Val(TxtTemplate.Tag)
            XMLstr = objWoven.ExecuteQuery(Trim(QString)).OuterXml
            DS = GetDataSet(XMLstr, "")
            If DS Is Nothing Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub
            If DS.Tables.Count > 0 Then
                TextboxCompany.Text = Trim(DS.Tables(0).Rows(0).Item("UOM_Code"))
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Opens the shared template search, filtered to the global company id and pre-filled with the
    ''' typed name. Searching is blocked during New or Edit, so a lookup cannot replace the id being
    ''' edited. When the user picks a template, it fills every field, switches the toolbar to its
    ''' edit/delete state and locks the controls until Edit is pressed.
    ''' </summary>
    Private Sub UOM_Help()
        If OpType = "New" Or OpType = "Edit" Then
            Exit Sub
        End If
        Dim Condstr As String = ""
        Dim objHelp As New clsGblSearch
        Dim RetData As New clsGblSearch.ELMEVEX_TemplateType

        Try
            Condstr = " and CompanyId=" & gblCompId
            RetData = objHelp.ELMEVEX_TemplateHelp(Trim(TxtTemplate.Text), Condstr)
            If (RetData.Ret = True) Then
                TxtTemplate.Tag = Val(RetData.TemplateId)
                TxtTemplate.Text = Trim(RetData.TemplateName)
                RichTemplate.Text = Trim(RetData.Content.ToString.Replace("~", vbCrLf))
                ' Only a loaded value of -1 ticks the box; 0 or any other value leaves it clear.
                If Val(RetData.ZeroSales) = -1 Then
                    ChkZeroSales.Checked = True
                Else
                    ChkZeroSales.Checked = False
                End If
                ' OpType is cleared after loading, so the toolbar's Edit or Delete must be pressed
                ' before Save acts on this template.
                ToolbarWhenEditOrDelete(tbrGeneral)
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

    Private Sub ChkZeroSales_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkZeroSales.CheckedChanged

    End Sub

    ''' <summary>
    ''' Asks for confirmation before closing; FormClosing still runs afterwards.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Every close, whether from Escape, the Exit button or Button3, passes through Esc_FormClosing
    ''' together with the event args.
    ''' </summary>
    Private Sub FormTemplateMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Switches to a tool-window border while minimised and back to a sizable border when restored.
    ''' A maximised window keeps whatever border it already had.
    ''' </summary>
    Private Sub FormTemplateMaster_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub

End Class
End Namespace
