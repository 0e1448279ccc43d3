' Runs a unit-of-measure master screen whose toolbar, or its Alt-key shortcuts, drives an add,
' edit, delete, save, lookup and print workflow against a remote service. The shared OpType field
' records the pending operation: the Add and Edit buttons set it, Save reads it to choose between
' save and delete handling, and UOM_Help refuses to run while it is "New" or "Edit". A loaded
' record's UOM_Id is kept in TextBoxSymbol.Tag and its code in TextboxCode.Text, so Save,
' RetriveCode and print all read the identity from there. Records reach the fields only through
' the UOM_Help lookup, and Init clears them after every completed operation.
Namespace ELMEVEX
Public Class FormUOMMaster
    Dim OpType As String 'New, Edit, Delete
    ''' <summary>
    ''' Set to 1 by FormUOMMaster_KeyDown while Alt is held and 0 otherwise; every shortcut test
    ''' requires it to be 1.
    ''' </summary>
    Private Talt As Integer
    ''Initializes Controls to be enabled
    Private Sub Init()
        ' ClearText disables the symbol box, so Init turns it back on afterwards to keep it usable
        ' for F2/Enter lookups.
        ClearText()
        OpType = ""
        TextBoxSymbol.Enabled = True
        TextBoxSymbol.Focus()
    End Sub

    Private Sub ClearText()
        OpType = ""
        TextBoxSymbol.Text = "" : TextBoxSymbol.Tag = ""
        TextboxCode.Text = "" : TextboxCode.Tag = ""
        TextBoxFormalName.Text = "" : TextBoxFormalName.Tag = ""
        ' Index 0 is the slot Validate_ToSave treats as "no UQC chosen", so a cleared form cannot
        ' be saved without a real pick.
        ComboBoxUQC.SelectedIndex = 0
        ToolbarWhenLoad(tbrGeneral)
        CheckBoxActive.Checked = True
        ' Button 9 is the Print button, as the Alt+P shortcut shows.
        tbrGeneral.Buttons(9).Visible = True
        Enable_Disable_Controls(False)
        If TextboxCode.Enabled Then TextboxCode.Focus()
    End Sub
    ''' <summary>
    ''' TextboxCode is deliberately left out; its value comes only from the lookup or from
    ''' RetriveCode after a save.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxSymbol.Enabled = Enable
        TextBoxFormalName.Enabled = Enable
        ComboBoxUQC.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim Button As ToolBarButton = e.Button
        ' The button's Tag string, not its index, selects the action.
        Select Case Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxSymbol.Focus()
            ' Edit keeps whatever UOM_Help loaded, including the Tag id, and only unlocks the
            ' fields for change.
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxSymbol.Focus()
            Case "Delete"
                ' Delete goes through Save, so the loaded fields must still pass Validate_ToSave
                ' before the delete request is sent.
                If MsgBox(Global_StrDeleteMessage, vbYesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                CloseButton_Click(sender, e)
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, vbYesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                ' OpType is cleared first because UOM_Help exits at once while it is "New" or
                ' "Edit".
                OpType = "" : UOM_Help()
            Case "Print"
                print()
        End Select
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then fetches print data through a stored procedure and shows it in an
    ''' RDLC viewer together with company name and address parameters.
    ''' </summary>
    Private Function print()
        If MsgBox(Global_StrPrintMessage, vbYesNo, Me.Text) = vbNo Then Exit Function

        Dim strDS As String
        Dim Doc As New Xml.XmlDocument
        Dim Obj As New WovenServ.WovenService
        Dim prmAray As WovenServ.SqlParameter()
        Dim prmT As New WovenServ.SqlParameter
        Dim PrintDs As New DataSet
        Dim CName As String
        Dim CAddress As String
        Dim strCond As String

        ' With a record loaded, e.g. Tag 25, the condition becomes " and UOM_ID = 25"; with
        ' nothing loaded the Tag is "" so Val gives 0 and an empty condition is sent.
        If Val(TextBoxSymbol.Tag) <> 0 Then
            strCond = " and UOM_ID = " & Val(TextBoxSymbol.Tag)
        Else
            strCond = ""
        End If

        prmT.ParameterName = "@STRCOND"
        prmT.DbType = WovenServ.DbType.String
        prmT.Value = strCond
        prmAray = New WovenServ.SqlParameter() {prmT}
        strDS = Obj.FillDatasetFromProcedure("USP_UOM_MASTER_RDLCPRINT", prmAray).OuterXml
        DS = GetDataSet(strDS, "")
        ' A result set with no tables ends the print with a message; the report binds only to
        ' Tables(0).
        If DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Function
        End If

        CName = gblCompDet.Company
        CAddress = gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3
        Dim rptcname As New Microsoft.Reporting.WinForms.ReportParameter
        rptcname.Name = "CompanyName"
        rptcname.Values.Add(CName)

        Dim rptcaddress As New Microsoft.Reporting.WinForms.ReportParameter
        rptcaddress.Name = "CompanyAddress"
        rptcaddress.Values.Add(CAddress)

        Dim frm As New frmRDLCReportViewer
        Dim RptPath = System.Windows.Forms.Application.StartupPath & "\RDLC\UOMMasterPrint.rdlc"
        frm.ReportViewer1.LocalReport.ReportPath = RptPath
        Dim listParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        listParam.Add(rptcname)
        listParam.Add(rptcaddress)
        ' The data source name must match the dataset name inside UOMMasterPrint.rdlc, which is
        ' read from the RDLC folder under the startup path.
        frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("UOMMasterPrint_USP_UOM_MASTER_RDLCPRINT", DS.Tables(0)))
        frm.ReportViewer1.LocalReport.SetParameters(listParam)
        frm.ShowInTaskbar = True
        frm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        frm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        frm.ReportViewer1.ZoomPercent = 100
        frm.ReportViewer1.RefreshReport()
        frm.Show()
    End Function

    Private Sub FormUOMMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init() 'Initializing Controls
    End Sub

    ''' <summary>
    ''' Escape closes the form; Alt plus a letter fires the toolbar button at a fixed index, but
    ''' only when that button is visible, so shortcuts follow the same enabled state as the toolbar.
    ''' </summary>
    Private Sub FormUOMMaster_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.Alt Then
            Talt = 1
        Else
            Talt = 0
            ' Any key pressed without Alt leaves here, so the Enter-to-Tab line at the end is
            ' reached only while Alt is held.
            Exit Sub
        End If
        Dim STB As ToolBarButtonClickEventArgs
        If Talt = 1 And e.KeyCode = Keys.N Then ' New
            STB = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, STB)
        End If
        If Talt = 1 And e.KeyCode = Keys.E Then ' Edit
            STB = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, STB)
        End If
        If Talt = 1 And e.KeyCode = Keys.C Then ' Cancel
            STB = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, STB)
        End If
        If Talt = 1 And e.KeyCode = Keys.D Then ' Delete
            STB = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, STB)
        End If
        If Talt = 1 And e.KeyCode = Keys.P Then ' Print
            STB = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(sender, STB)
        End If
        If Talt = 1 And e.KeyCode = Keys.X Then ' Exit
            STB = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, STB)
        End If
        If Talt = 1 And e.KeyCode = Keys.S Then ' Save
            STB = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, STB)
        End If
        If Talt = 1 And e.KeyCode = Keys.H Then ' Find Help
            STB = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, STB)
        End If
        If e.KeyCode = Keys.Enter Then System.Windows.Forms.SendKeys.Send("{TAB}")

    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' F2 or Enter in the symbol box opens the lookup; the handler's name does not match the
    ''' control it handles.
    ''' </summary>
    Private Sub TextBoxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSymbol.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            UOM_Help()
        End If
    End Sub

    ''' <summary>
    ''' Blanking the symbol also blanks the code text, but the Tag id stays as it was.
    ''' </summary>
    Private Sub TextBoxDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSymbol.KeyUp
        If Trim(TextBoxSymbol.Text) = "" Then
            TextBoxSymbol.Text = "" : TextboxCode.Text = ""
        End If
    End Sub
    Private Sub LabelDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDescription.Click
        ' A fake F2 key event reuses the symbol box handler so clicking the label opens the same
        ' lookup.
        Dim e1 As New KeyEventArgs(Keys.F2)
        TextBoxDescription_KeyDown(sender, e1)
    End Sub
    ''' <summary>
    ''' Checks symbol, then UQC, then formal name, focusing the first one that fails; a failing path
    ''' falls through without Return, so the function gives False.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean

        If Trim(TextBoxSymbol.Text) = "" Then
            MsgBox("Please Enter the UOM Description ", MsgBoxStyle.Information, Me.Text)
            If TextBoxSymbol.Enabled Then TextBoxSymbol.Focus()
        ElseIf Val(ComboBoxUQC.SelectedIndex) = 0 Then
            MsgBox("Please Enter the UQC", MsgBoxStyle.Information, Me.Text)
            If ComboBoxUQC.Enabled Then ComboBoxUQC.Focus()
        ElseIf Trim(TextBoxFormalName.Text) = "" Then
            MsgBox("Please Enter the FormalName ", MsgBoxStyle.Information, Me.Text)
            If TextBoxFormalName.Enabled Then TextBoxFormalName.Focus()
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Packs the form into a one-row table named ELMEVEX_UOM_MST, sends it as XML to UOMSave, and
    ''' reads the returned string as a result code whose meaning depends on OpType.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim PsDs As New DataSet("ELMEVEX_UOM_MST")
        Me.Cursor = Cursors.AppStarting
        Dim Dt As New DataTable("ELMEVEX_UOM_MST")
        With Dt
            .Columns.Add("UOM_Id", Type.GetType("System.Int64"))
            .Columns.Add("UOM_Code", Type.GetType("System.Int64"))
            .Columns.Add("UOM_Description", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("formalName", Type.GetType("System.String"))
            .Columns.Add("UQC", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))

        End With
        Dim NewRow As DataRow
        NewRow = Dt.NewRow
        ' A new entry has an empty Tag, so Val makes the id 0; an edit or delete sends the id
        ' loaded by UOM_Help.
        NewRow("UOM_Id") = Val(TextBoxSymbol.Tag)
        NewRow("UOM_Code") = Val(TextboxCode.Text)
        NewRow("UOM_Description") = Trim(TextBoxSymbol.Text)
        ' Creator and modifier fields are both filled with the current user and today's date on
        ' every call, whatever the operation.
        NewRow("Created_By") = gblUserId
        NewRow("Created_Date") = DtToYMD(Today)
        NewRow("Modify_By") = gblUserId
        NewRow("Modify_Date") = DtToYMD(Today)
        NewRow("formalName") = Trim(TextBoxFormalName.Text)
        NewRow("UQC") = Trim(ComboBoxUQC.Text)
        NewRow("Active") = Trim(IIf(CheckBoxActive.Checked, "Y", "N"))
        ' OpType travels in the row so the service can tell new, edit and delete apart.
        NewRow("OpType") = OpType

        Dt.Rows.Add(NewRow)
        PsDs.Tables.Add(Dt)
        Dim Upd As New WovenServ.WovenService
        Dim StrMessage As String

        Try
            StrMessage = Upd.UOMSave(GetXMLDoc(PsDs))
            ' An empty reply is turned into 1 so it counts as success in the checks below.
            If Trim(StrMessage) = "" Then StrMessage = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
        If OpType = "New" Or OpType = "Edit" Then
            ' Val reads a leading number, so a reply of "25" gives 25 and succeeds, while a text
            ' reply such as "Error 50001" gives 0 and falls to the error branch.
            If Val(StrMessage) <> 0 Then
                ' Only a new record takes its id from the reply; RetriveCode then uses that Tag to
                ' fetch the code the server assigned.
                If OpType = "New" Then TextBoxSymbol.Tag = Val(StrMessage)
                Me.Cursor = Cursors.Default
                RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                ' A reply containing 50001 is reported as a duplicate description; any other
                ' non-numeric reply is shown as it stands.
                If InStr(StrMessage, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Description Already Exists", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox(StrMessage, MsgBoxStyle.Critical, Me.Text)
                End If

                Me.Cursor = Cursors.Default
                Exit Function
            End If
        Else
            ' Any OpType other than "New" or "Edit" is handled as a delete, where only a positive
            ' number counts as success.
            If Val(StrMessage) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)

                Me.Cursor = Cursors.Default
                Init()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
        End If
        ' Only the successful New or Edit path gets this far; every other branch leaves earlier.
        Upd.Dispose()
        OpType = ""
        Me.Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Reads UOM_Code for the id in TextBoxSymbol.Tag and shows it in TextboxCode; a missing
    ''' result, an empty table or any exception simply leaves the code box as it was.
    ''' </summary>
    Private Sub RetriveCode()
        Dim Str As String
        Dim strSQL As String
        Dim Obj As New WovenServ.WovenService
        Dim PsDs As New DataSet
        Try
            strSQL = "Select UOM_Code from ELMEVEX_UOM_MST where UOM_Id=" & Val(TextBoxSymbol.Tag)
            Str = Obj.ExecuteQuery(Trim(strSQL)).OuterXml
            PsDs = GetDataSet(Str, "")
            If PsDs Is Nothing Then Exit Sub
            If PsDs.Tables(0).Rows.Count = 0 Then Exit Sub

            If PsDs.Tables.Count > 0 Then
                TextboxCode.Text = Trim(PsDs.Tables(0).Rows(0)("UOM_Code"))
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub UOM_Help()
        ' Blocking the lookup during New or Edit keeps a search from overwriting unsaved entry.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim strCondition As String = ""
        Dim T As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_UOMType = New clsGblSearch.ELMEVEX_UOMType
        Try
            ' The Active checkbox decides whether active or inactive records are searched.
            If CheckBoxActive.Checked = True Then
                strCondition = " And Active ='Y'"
            Else
                strCondition = " And Active ='N'"
            End If
            Ret = T.ELMEVEX_UOMHelp(Trim(TextBoxSymbol.Text), strCondition)
            ' On a pick the form fills from the result, including Tag with the record id, then
            ' locks the fields and shows the edit/delete toolbar.
            If Ret.Ret = True Then
                TextboxCode.Text = Val(Ret.UOM_Code)
                TextBoxSymbol.Tag = Val(Ret.UOM_Id)
                TextBoxSymbol.Text = Trim(Ret.UOM_Description)
                TextBoxFormalName.Text = Trim(Ret.formalName)
                CheckBoxActive.Checked = Trim(IIf(Ret.Active = "Y", True, False))
                ComboBoxUQC.Text = Trim(Ret.UQC)
                ToolbarWhenEditOrDelete(tbrGeneral)
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub LabelCaption_Click(sender As Object, e As EventArgs) Handles LabelCaption.Click

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Closes only after the user confirms with Yes.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub FormUOMMaster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormUOMMaster_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' A minimized form switches to a tool-window border, and going back to Normal restores the
        ' sizable border.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub

    Private Sub ComboBoxUQC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxUQC.SelectedIndexChanged

    End Sub
    Private Sub TextBoxSymbol_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSymbol.TextChanged

        ' Setting CharacterCasing to Upper makes the box turn typed letters into capitals.
        TextBoxSymbol.CharacterCasing = CharacterCasing.Upper

    End Sub

    Private Sub TextBoxFormalName_TextChanged(sender As Object, e As EventArgs) Handles TextBoxFormalName.TextChanged
        TextBoxFormalName.CharacterCasing = CharacterCasing.Upper
    End Sub
End Class
End Namespace
