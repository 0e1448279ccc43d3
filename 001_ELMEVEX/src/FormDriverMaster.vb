' Maintains driver master records. Toolbar buttons, Alt-key shortcuts and the name box's F2/Enter
' lookup all drive one form-level mode string, OpType. Save and Delete both go through Save, which
' packs the form into a one-row DataSet, posts it as XML to the WovenService DriverSave call, and
' interprets the returned string. Driver_Help loads an existing driver into the fields and locks
' them, so Edit or Delete must follow a lookup. Init and ClearText return the form to its idle
' state after each successful save, after each delete reply and after a confirmed Mode cancel.
Namespace ELMEVEX
Public Class FormDriverMaster

    ''' <summary>
    ''' Current mode: "" when idle or after a lookup, "New" after Add, "Edit" after Edit, and
    ''' "Delete" just before Save is called from Delete. Save sends it to the server in the OpType
    ''' column and uses it to decide which reply messages apply.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Set to 1 when the last KeyDown carried the Alt modifier and 0 otherwise; the shortcut checks
    ''' in the KeyDown handler test it.
    ''' </summary>
    Dim Talt As Integer
    ''' <summary>
    ''' Runs ClearText first, which re-enables every field, and then disables the code box so that
    ''' the idle form never takes a typed driver code.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        OpType = ""
        TextBoxDriverCode.Enabled = False
        TextboxDriverName.Focus()
    End Sub
    ''' <summary>
    ''' Empties every input, clears the name box's Tag, which holds the selected Driver_ID, and
    ''' ticks Active by default. It puts the toolbar in its load state, hides button 9, and
    ''' re-enables the inputs.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        TextboxDriverName.Text = "" : TextboxDriverName.Tag = ""
        TextBoxContactNumber.Text = ""
        TextBoxGstIN.Text = ""
        TextBoxDriverCode.Text = ""
        CheckBoxActive.Checked = True
        Call ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Call Enable_Disable_Controls(True)
        TextboxDriverName.Focus()
    End Sub
    ''' <summary>
    ''' Locks or unlocks the three text inputs and the code box together. CheckBoxActive is not
    ''' included here, so it stays editable in both states.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxDriverName.Enabled = Enable
        TextBoxContactNumber.Enabled = Enable
        TextBoxGstIN.Enabled = Enable
        TextBoxDriverCode.Enabled = Enable


    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag string, not its position. The KeyDown shortcuts reach this
    ''' method by wrapping a specific button index in new event args.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"

                Call ClearText()
                Call Enable_Disable_Controls(True)
                OpType = "New"

                Call ToolbarWhenAdd(tbrGeneral)

                ' The code box stays disabled in New mode because Save sends Val of its text,
                ' which is 0 when it is empty, and the form then asks for the real code after the
                ' save.
                TextBoxDriverCode.Enabled = False
                CheckBoxActive.Checked = True
                TextboxDriverName.Focus()

            ' Edit only unlocks the fields that Driver_Help filled and locked. The Tag still holds
            ' the loaded Driver_ID, and Save sends it so the server can find the row.
            Case "Edit"

                OpType = "Edit"
                Call Enable_Disable_Controls(True)
                Call ToolbarWhenAdd(tbrGeneral)

                TextboxDriverName.Focus()

            ' Declining the confirmation leaves OpType unchanged. Accepting it sets "Delete", and
            ' Save then sends the currently loaded ID.
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                    Exit Sub
                End If

                OpType = "Delete"
                Call Save()

            Case "Exit"
                Call CloseButton_Click(sender, e)
            Case "Save"
                Call Save()
            ' Mode works as a cancel: after confirmation, Init discards any unsaved input and the
            ' mode.
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Call Init()
                End If

            ' OpType is cleared first because Driver_Help does nothing while the mode is New or
            ' Edit.
            Case "Help"
                OpType = ""
                Call Driver_Help()
            Case "Print"
                Call print()
        End Select
    End Sub

    ''' <summary>
    ''' Asks for confirmation, fetches the report rows through a stored procedure, and opens a
    ''' non-modal report viewer at 100% print layout. The viewer gets the company name and address
    ''' as parameters, with the three address lines joined by commas.
    ''' </summary>
    Private Function print()
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
            Exit Function
        End If
        Dim StrXml As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim oWovenService As New WovenServ.WovenService()
        Dim Params(0) As WovenServ.SqlParameter
        Dim param1 As New WovenServ.SqlParameter
        Dim StrCond As String

        Dim CompanyName As String
        Dim CompanyAddress As String

        If Val(TextBoxContactNumber.Tag) <> 0 Then
            StrCond = " and UOM_ID = " & Val(TextBoxContactNumber.Tag) & ""
        Else
            StrCond = ""
        End If
        param1.ParameterName = "@STRCOND"
        param1.DbType = WovenServ.DbType.String
        param1.Value = StrCond
        Params(0) = param1
        StrXml = oWovenService.FillDatasetFromProcedure("USP_UOM_MASTER_RDLCPRINT", Params).OuterXml
        DS = GetDataSet(StrXml, "")
        ' When the returned DataSet has no tables, the user is told there are no records and no
        ' viewer is created.
        If DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
        Else
            CompanyName = gblCompDet.Company
            CompanyAddress = gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3

            Dim companyname_name As New Microsoft.Reporting.WinForms.ReportParameter
            companyname_name.Name = "CompanyName"
            companyname_name.Values.Add(CompanyName)
            Dim companyaddre_name As New Microsoft.Reporting.WinForms.ReportParameter
            companyaddre_name.Name = "CompanyAddress"
            companyaddre_name.Values.Add(CompanyAddress)

            Dim rptViewer As New frmRDLCReportViewer
            ' The report definition is loaded from an RDLC subfolder next to the running
            ' executable.
            Dim ReportPath As String = System.Windows.Forms.Application.StartupPath & "\RDLC\UOMMasterPrint.rdlc"
            rptViewer.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim ReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ReportParameters.Add(companyname_name)
            ReportParameters.Add(companyaddre_name)
            rptViewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("UOMMasterPrint_USP_UOM_MASTER_RDLCPRINT", DS.Tables(0)))

            rptViewer.ReportViewer1.LocalReport.SetParameters(ReportParameters)
            rptViewer.ShowInTaskbar = True
            rptViewer.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptViewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rptViewer.ReportViewer1.ZoomPercent = 100
            rptViewer.ReportViewer1.RefreshReport()
            rptViewer.Show()
        End If
    End Function

    ''' <summary>
    ''' The form opens in the idle state set by Init.
    ''' </summary>
    Private Sub FormTransporterMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()

    End Sub

    ''' <summary>
    ''' Escape closes the form and then carries on through the handler. A key without Alt turns
    ''' Enter into Tab, except in the name box, and returns. A key with Alt is matched against the
    ''' letter shortcuts below.
    ''' </summary>
    Private Sub FormTransporterMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If


        If e.Alt = True Then
            Talt = 1
        Else
            Talt = 0
            ' The name box is excluded because its own KeyDown handler treats Enter as a lookup
            ' request.
            If e.KeyCode = Keys.Enter And Not TextboxDriverName.Focused Then System.Windows.Forms.SendKeys.Send("{TAB}")
            Exit Sub
        End If


        ' Alt shortcuts map letters to fixed toolbar indexes: N to 0, E to 1, D to 2, S to 4, C to
        ' 5, X to 7, H to 8 and P to 9. Each shortcut fires only while that button is visible, so
        ' a shortcut cannot reach an action that the current toolbar state hides.
        If Talt = 1 And e.KeyCode = Keys.N Then
            Dim ObjToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If Me.tbrGeneral.Buttons(0).Visible = True Then Call tbrGeneral_ButtonClick(sender, ObjToolbarButtonClickEventArgs)
        End If

        If Talt = 1 And e.KeyCode = Keys.E Then
            Dim ObjToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If Me.tbrGeneral.Buttons(1).Visible = True Then Call tbrGeneral_ButtonClick(sender, ObjToolbarButtonClickEventArgs)
        End If

        If Talt = 1 And e.KeyCode = Keys.C Then
            Dim ObjToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If Me.tbrGeneral.Buttons(5).Visible = True Then Call tbrGeneral_ButtonClick(sender, ObjToolbarButtonClickEventArgs)
        End If


        If Talt = 1 And e.KeyCode = Keys.D Then
            Dim ObjToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If Me.tbrGeneral.Buttons(2).Visible = True Then Call tbrGeneral_ButtonClick(sender, ObjToolbarButtonClickEventArgs)
        End If

        If Talt = 1 And e.KeyCode = Keys.P Then
            Dim ObjToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If Me.tbrGeneral.Buttons(9).Visible = True Then Call tbrGeneral_ButtonClick(sender, ObjToolbarButtonClickEventArgs)
        End If

        If Talt = 1 And e.KeyCode = Keys.X Then
            Dim ObjToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If Me.tbrGeneral.Buttons(7).Visible = True Then Call tbrGeneral_ButtonClick(sender, ObjToolbarButtonClickEventArgs)
        End If

        If Talt = 1 And e.KeyCode = Keys.S Then
            Dim ObjToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If Me.tbrGeneral.Buttons(4).Visible = True Then Call tbrGeneral_ButtonClick(sender, ObjToolbarButtonClickEventArgs)
        End If

        If Talt = 1 And e.KeyCode = Keys.H Then
            Dim ObjToolbarButtonClickEventArgs As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If Me.tbrGeneral.Buttons(8).Visible = True Then Call tbrGeneral_ButtonClick(sender, ObjToolbarButtonClickEventArgs)
        End If

        ' This line can only run when Alt is held, because the non-Alt branch above has already
        ' returned.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If


    End Sub


    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub LabelDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim pkeyevent As KeyEventArgs
        pkeyevent = New KeyEventArgs(Keys.F2)

    End Sub
    ''' <summary>
    ''' Requires a non-blank name and contact number, with whitespace trimmed. On the first failure
    ''' it exits without setting the result, so the Boolean function returns its default of False.
    ''' Delete also passes through here, which works because a lookup has already filled both
    ''' fields.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextboxDriverName.Text) = "" Then
            MsgBox("Please Enter the Driver Name ", MsgBoxStyle.Information, Text)
            If TextboxDriverName.Enabled = True Then TextboxDriverName.Focus()
            Exit Function
        End If


        If Trim(TextBoxContactNumber.Text) = "" Then
            MsgBox("Please Enter the Contact Number", MsgBoxStyle.Information, Text)
            If TextBoxContactNumber.Enabled = True Then TextBoxContactNumber.Focus()
            Exit Function
        End If

        ' The function returns True only when both checks pass.
        Validate_ToSave = True
    End Function

    Private Function ValidateGSTNo(ByVal GstNo As String) As Boolean
        Dim Code As String = ""
        If GstNo.Length <> 15 Then
            MessageBox.Show("GSTIN should be 15 digits", Text, MessageBoxButtons.OK)
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Builds one row from the form, sends it to DriverSave, and branches on the reply. Every exit
    ''' path resets the cursor, and the service object is disposed on every path except the
    ''' successful New or Edit save.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then
            Exit Function
        End If
        ' The DataSet and the DataTable are named after the driver table, and that name is carried
        ' into the XML produced by GetXMLDoc.
        Dim DS As New DataSet("ELMEVEX_Driver_Mst")

        Me.Cursor = Cursors.AppStarting
        Dim DtMst As New DataTable("ELMEVEX_Driver_Mst")
        With DtMst
            .Columns.Add("Driver_ID", Type.GetType("System.Int64"))
            .Columns.Add("Driver_code", Type.GetType("System.Int64"))
            .Columns.Add("Driver_Name", Type.GetType("System.String"))
            .Columns.Add("Driver_Contact_Number", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        Dim DRow As DataRow
        DRow = DtMst.NewRow

        ' Val of an empty Tag is 0, so a new driver goes out with ID 0, and the server reply
        ' supplies the real ID.
        DRow("Driver_ID") = Val(TextboxDriverName.Tag)
        DRow("Driver_code") = Val(TextBoxDriverCode.Text)
        DRow("Driver_Name") = Trim(TextboxDriverName.Text)
        ' The checkbox is stored as "Y" or "N", the same values Driver_Help filters on.
        DRow("Active") = Trim(IIf(CheckBoxActive.Checked = True, "Y", "N"))
        DRow("Driver_Contact_Number") = Trim(TextBoxContactNumber.Text)
        DRow("OpType") = OpType

        DtMst.Rows.Add(DRow)

        DS.Tables.Add(DtMst)

        Dim oWovenServices As New WovenServ.WovenService()
        Dim ReturnCode As String

        Try
            ' Any exception from the call is shown and the save is abandoned, and the form keeps
            ' its data and mode.
            ReturnCode = oWovenServices.DriverSave(GetXMLDoc(DS))

            ' A blank reply counts as success: it becomes 1, so Val gives 1, which passes both the
            ' New/Edit and the Delete success tests.
            If Trim(ReturnCode) = "" Then
                ReturnCode = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Me.Cursor = Cursors.Default
            oWovenServices.Dispose()

            Exit Function
        End Try

        ' For New or Edit, any reply whose Val is not zero counts as success. For example, a reply
        ' of "17" stores 17 in the Tag for a new driver, and RetriveCode then reads that driver's
        ' code before Init resets the form.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(ReturnCode) <> 0 Then
                If OpType = "New" Then
                    TextboxDriverName.Tag = Val(ReturnCode)

                End If
                Me.Cursor = Cursors.Default
                Call RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information, Text)
                Call Init()


            Else

                ' A reply with a non-numeric start has a Val of 0. If it contains "50001", for
                ' example "Error 50001: duplicate", it is reported as a duplicate driver. Any
                ' other such reply is shown as it stands.
                If InStr(ReturnCode, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Driver Already Exists", MsgBoxStyle.Information, Text)
                Else
                    MsgBox(ReturnCode, MsgBoxStyle.Critical, Text)
                End If
                Me.Cursor = Cursors.Default
                oWovenServices.Dispose()
                Exit Function


            End If
        Else
            ' For Delete, only a positive Val counts as removed. Any other reply, including one of
            ' zero, is reported as blocked by existing transactions, and the loaded record stays
            ' on screen.
            If Val(ReturnCode) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Text)
                Me.Cursor = Cursors.Default

                Call Init()
                oWovenServices.Dispose()
                Exit Function
            Else
                MsgBox("Transaction Found Can't Delete This Record", MsgBoxStyle.Information, Text)
                Me.Cursor = Cursors.Default
                oWovenServices.Dispose()

                Exit Function
            End If

        End If
        oWovenServices.Dispose()
        OpType = ""
        Me.Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Reads Driver_code for the ID held in the name box's Tag and shows it in the code box. The ID
    ''' goes into the query as the numeric result of Val. An empty result returns early, and any
    ''' exception is ignored, leaving the code box unchanged.
    ''' </summary>
    Private Sub RetriveCode()

        Dim XMLDoc As String
        Dim SqlQuery As String
        Dim ds As New DataSet
        Dim oWovenService As New WovenServ.WovenService()

        Try

            SqlQuery = "select Driver_code from ELMEVEX_Driver_Mst where Driver_ID =" & Val(TextboxDriverName.Tag) & ""

            XMLDoc = oWovenService.ExecuteQuery(Trim(SqlQuery)).OuterXml
            ds = GetDataSet(XMLDoc, "")

            ' The routine stops when nothing was parsed or when the first table has no rows.
            If ds Is Nothing Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub

            If ds.Tables.Count > 0 Then

                TextBoxDriverCode.Text = Trim(ds.Tables(0).Rows(0).Item("Driver_code"))

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the shared search using the typed name as the starting text, limited to active or
    ''' inactive drivers by the checkbox. A confirmed pick fills the fields, switches the toolbar to
    ''' edit/delete mode with button 9 hidden, and locks the inputs.
    ''' </summary>
    Private Sub Driver_Help()

        ' The lookup is skipped during New or Edit so that it cannot overwrite input that has not
        ' been saved.
        If OpType <> "New" And OpType <> "Edit" Then

            Dim SqlQuery As String = ""
            Dim objGblSearch As New clsGblSearch()
            Dim Str As New clsGblSearch.ELMEVEX_DriverType
            ' A ticked checkbox searches active drivers ("Y"), and an unticked one searches
            ' inactive drivers ("N").
            If CheckBoxActive.Checked Then
                SqlQuery = " And Active ='Y'"
            Else
                SqlQuery = " And Active ='N'"
            End If
            Try

                Str = objGblSearch.ELMEVEX_DriverHelp(Trim(TextboxDriverName.Text), SqlQuery)

                If Str.Ret = True Then

                    TextboxDriverName.Text = Trim(Str.Driver_Name)
                    TextboxDriverName.Tag = Val(Str.Driver_ID)
                    TextBoxDriverCode.Text = Val(Str.Driver_code)
                    TextBoxContactNumber.Text = Trim(Str.Driver_Contact_Number)
                    CheckBoxActive.Checked = Trim(IIf(Str.Active = "Y", True, False))

                    ' OpType returns to "" after a pick, so the user has to choose Edit or Delete
                    ' before Save does anything meaningful.
                    Call ToolbarWhenEditOrDelete(tbrGeneral)
                    tbrGeneral.Buttons(9).Visible = False
                    Call Enable_Disable_Controls(False)
                    OpType = ""
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If


    End Sub

    Private Sub LabelCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCaption.Click

    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub GroupBoxCategory_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxCategory.Enter

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' The window closes only when the user answers Yes to the shared close prompt.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub FormDepartmentMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' A minimized form gets a tool-window border and a restored form gets a normal sizable border.
    ''' Maximizing leaves the border unchanged.
    ''' </summary>
    Private Sub FormDepartmentMaster_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

    Private Sub TextboxTransportName_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextboxTransportName_KeyUp(sender As Object, e As KeyEventArgs)

    End Sub

    Private Sub LabelCode_Click(sender As Object, e As EventArgs) Handles LabelCode.Click
        Call Driver_Help()

    End Sub

    ''' <summary>
    ''' Any letters entered in the contact box, for example by pasting, are shown in upper case.
    ''' </summary>
    Private Sub TextBoxVehicleNumber_TextChanged(sender As Object, e As EventArgs) Handles TextBoxContactNumber.TextChanged
        TextBoxContactNumber.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' F2 and Enter in the name box both open the driver lookup, and the lookup uses the current
    ''' text as the search start.
    ''' </summary>
    Private Sub TextboxDriverName_KeyDown(sender As Object, e As KeyEventArgs) Handles TextboxDriverName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Driver_Help()
        End If
    End Sub

    Private Sub TextboxDriverName_KeyUp(sender As Object, e As KeyEventArgs) Handles TextboxDriverName.KeyUp

    End Sub

    ''' <summary>
    ''' Typed ASCII letters are dropped from the contact number. Digits, spaces, symbols such as "+"
    ''' or "-", and control keys still get through.
    ''' </summary>
    Private Sub TextBoxContactNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxContactNumber.KeyPress
        If InStr("abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ", e.KeyChar) > 0 Then
            e.KeyChar = ""
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
