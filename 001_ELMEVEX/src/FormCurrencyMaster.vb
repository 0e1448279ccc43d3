' Maintains currency master records (code, name, symbol, decimals, exchange rate, active and
' base-currency flags) through a Windows Forms screen that talks to a web service. The OpType
' field is the shared mode that ties the form together. Toolbar clicks and Alt-key shortcuts set
' it to New, Edit or Delete, and Save reads it twice: once to tell the service what to do, and
' again to decide how to read the reply. A search through clsGblSearch loads an existing record
' into the boxes and keeps its id in txtcurrency.Tag, which Save sends back as CurrencyId. After a
' successful save Init resets the form, and after a delete ClearText does.
Namespace ELMEVEX
Public Class FormCurrencyMaster
    ''' <summary>
    ''' Mode string, one of "New", "Edit", "Delete" or empty. Empty is browse mode, the only mode in
    ''' which Currency_Help will search. Save sends it in the OpType column and branches on it
    ''' afterwards.
    ''' </summary>
    Dim OpType As String
    Dim Talt As Integer  'KeyDown Event
    ''' <summary>
    ''' Returns the form to its starting state. ClearText disables the editable boxes, so enabling
    ''' them again here must come after it, or the user could not type a name to search for.
    ''' </summary>
    Private Sub Init()
        ClearText()
        OpType = ""
        Enable_Disable_Controls(True)
        txtcurrency.Focus()
    End Sub
    ''' <summary>
    ''' Empties every input and puts the toolbar back in its load state. Active is reset to checked,
    ''' so the next search looks for active records unless the user unticks it.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        txtcurrency.Text = ""
        txtcurrency.Tag = ""
        TextBoxCode.Text = ""
        TextBoxCode.Tag = ""
        TextBoxCode.Tag = ""
        txtSymbol.Text = "" 
        textDecimal.Text = ""
        txtExchange.Text = ""
        CheckBoxBaseCurrency.Checked = False
        ToolbarWhenLoad(tbrGeneral)
        CheckBoxActive.Checked = True
        Enable_Disable_Controls(False)
        If TextBoxCode.Enabled = True Then TextBoxCode.Focus()
    End Sub
    ''' <summary>
    ''' Toggles only the currency name, code and symbol boxes; the decimal and exchange boxes and
    ''' both check boxes are left as they are.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        txtcurrency.Enabled = Enable
        TextBoxCode.Enabled = Enable
        txtSymbol.Enabled = Enable 
    End Sub
    ''' <summary>
    ''' Looks up a currency by the text typed in txtcurrency. When the lookup returns a match, it
    ''' copies every field into the form and switches to the view state, with edit and delete
    ''' offered.
    ''' </summary>
    Private Sub Currency_Help()
        ' Refused while adding or editing, so a search cannot overwrite values the user is
        ' entering; the Help toolbar button clears OpType first to get past this.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim stgCondition As String = ""
        Dim objCurrency As New ELMEVEX.clsGblSearch
        Dim resCurrency As New clsGblSearch.ELMEVEX_CurrencyType
        Try
            ' The Active check box acts as a filter: ticked gives " And Active =1" and unticked
            ' gives " And Active =0", appended to the search condition.
            stgCondition = " And Active =" & Trim(IIf(CheckBoxActive.Checked = True, "1", "0"))
            resCurrency = objCurrency.ELMEVEX_CurrencyHelp(Trim(txtcurrency.Text), stgCondition)

            If resCurrency.Ret = True Then
                TextBoxCode.Text = Trim(resCurrency.CurrencyCode)
                ' The id is kept in the Tag rather than shown. Save reads it back with Val, so an
                ' empty Tag becomes 0.
                txtcurrency.Tag = Val(resCurrency.CurrencyId)
                txtcurrency.Text = Trim(resCurrency.Currency)
                txtSymbol.Text = Trim(resCurrency.Symbol)
                textDecimal.Text = Trim(resCurrency.CURRENCY_DECIMAL)
                txtExchange.Text = Val(resCurrency.EXCHANGE_RATE)
                'Fill Active
                CheckBoxActive.Checked = resCurrency.Active

                'Fill BaseCurrency
                CheckBoxBaseCurrency.Checked = Trim(IIf(resCurrency.BaseCurrency = "Y", True, False))

                ' Leaves the loaded record read-only until Edit or Delete is chosen from the
                ' toolbar.
                ToolbarWhenEditOrDelete(tbrGeneral)
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Validates the input, then packs the form into a one-row table named CurrencyMaster inside a
    ''' dataset and sends it as XML to the service's CurrencySave. The reply is read as a number:
    ''' for New and Edit any non-zero value means saved, and for Delete a positive value means
    ''' deleted.
    ''' </summary>
    Private Function Save()

        ' Runs for Delete too, so a delete still needs a non-empty name and code, which a record
        ' loaded by the search supplies.
        If Not Validate_ToSave() Then
            Exit Function
        End If
        Dim ds As New DataSet("CurrencyMaster")
        Cursor = Cursors.AppStarting
        Dim dt As New DataTable("CurrencyMaster")
        With dt
            .Columns.Add("CurrencyId", Type.GetType("System.Int64"))
            .Columns.Add("CurrencyCode", Type.GetType("System.String"))
            .Columns.Add("Currency", Type.GetType("System.String"))
            .Columns.Add("Symbol", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("BaseCurrency", Type.GetType("System.String"))
            .Columns.Add("CURRENCY_DECIMAL", Type.GetType("System.String"))
            .Columns.Add("EXCHANGE_RATE", Type.GetType("System.Double"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        Dim dr As DataRow
        dr = dt.NewRow()
        ' Val turns an empty Tag into 0, which is what a new record sends; for Edit it is the id
        ' loaded by the search.
        dr("CurrencyId") = Val(txtcurrency.Tag)
        dr("CurrencyCode") = Trim(TextBoxCode.text)
        dr("Currency") = Trim(txtcurrency.Text)
        dr("Symbol") = Trim(txtSymbol.Text)
        dr("BaseCurrency") = Trim(IIf(CheckBoxBaseCurrency.Checked = True, "Y", "N"))
        dr("CURRENCY_DECIMAL") = Trim(textDecimal.Text)
        dr("EXCHANGE_RATE") = Val(txtExchange.Text)

        ' Creator and modifier are both set to the current user and today's date on every save;
        ' which of them is kept for an edit is left to the service.
        dr("Created_By") = gblUserId
        dr("Created_Date") = DtToYMD(Today)
        dr("Modify_By") = gblUserId
        dr("Modify_Date") = DtToYMD(Today)
        ' Stored as the strings "1" and "0", the same values the Currency_Help filter compares
        ' against.
        dr("Active") = Trim(IIf(CheckBoxActive.Checked = True, "1", "0"))
        dr("OpType") = OpType
        dt.Rows.Add(dr)

        ds.Tables.Add(dt)

        Dim objService As New WovenServ.WovenService
        Dim resString As String
        Try
            ' GetXMLDoc converts the dataset for the call, and the string reply drives every
            ' branch below.
            resString = objService.CurrencySave(GetXMLDoc(ds))
            ' An empty reply counts as success by being forced to 1, so the branches below report
            ' it as saved or deleted.
            If Trim(resString) = "" Then
                resString = 1
            End If
        Catch exp As Exception
            ' On a service failure the cursor is restored and OpType is kept, so the user can
            ' retry with the same data.
            objService.Dispose()
            Cursor = Cursors.Default
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        objService.Dispose()
        Cursor = Cursors.Default
        If OpType = "New" Or OpType = "Edit" Then
            ' Val reads leading digits only. A reply of "17" gives 17 and counts as saved, while
            ' an error text such as "Violation 50001 ..." gives 0 and falls to the else branch.
            If Val(resString) <> 0 Then
                If OpType = "New" Then txtcurrency.Tag = Val(resString)
                Cursor = Cursors.Default
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                ' A reply containing 50001 is shown as a duplicate-name message; any other
                ' zero-valued reply is shown as received.
                If InStr(resString, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Description Already Exists", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox(resString, MsgBoxStyle.Critical, Me.Text)
                End If
                Cursor = Cursors.Default
                ' The form stays in its mode with the typed values kept, so the user can correct
                ' them and save again.
                If txtcurrency.Enabled = True Then txtcurrency.Focus()
                Exit Function
            End If
        Else
            ' For Delete, a reply of 0 or plain text is shown as the shared "transactions found"
            ' message, and the form is not cleared.
            If Val(resString) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Cursor = Cursors.Default
                ClearText()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
                Cursor = Cursors.Default
                Exit Function
            End If
        End If
        objService.Dispose()
        OpType = ""
        Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Returns True only when both the currency name and its code are non-blank after trimming,
    ''' checking the name first. On failure it shows a message and moves focus to the offending box.
    ''' Exit Function returns the Boolean default, False.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(txtcurrency.Text) = "" Then
            MsgBox("Please Enter the Currency ", MsgBoxStyle.Information, Me.Text)
            If txtcurrency.Enabled = True Then txtcurrency.Focus()
            Exit Function
        End If
        If Trim(TextBoxCode.text) = "" Then
            MsgBox("Please Enter the Currency Code", MsgBoxStyle.Information, Me.Text)
            If TextBoxCode.Enabled = True Then TextBoxCode.Focus()
            Exit Function
        End If

        Return True

    End Function
    Private Sub RetriveCode()
        Dim xmlResultDoc As String
        Dim objService As New WovenServ.WovenService
        Dim stgSql As String
        Dim ds As New DataSet
        Try
            stgSql = "Select Category_Code from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Id=" & Val(txtcurrency.Tag)
            xmlResultDoc = objService.ExecuteQuery(Trim(stgSql)).OuterXml
            ds = GetDataSet(xmlResultDoc, "")
            If ds Is Nothing Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            If ds.Tables.Count > 0 Then
                TextBoxCode.Text = Trim(ds.Tables(0).Rows(0).Item("Category_Code"))
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Dispatches on the clicked button's Tag. The Alt shortcuts in the form's KeyDown handler
    ''' build a click event for a button and come through here as well.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        With e.Button
            Select Case .Tag
                Case Is = "Add"
                    ' Init ends by clearing OpType, so New has to be set after it, not before.
                    Init()
                    OpType = "New"
                    Enable_Disable_Controls(True)
                    ToolbarWhenAdd(tbrGeneral)
                    txtcurrency.Focus()
                Case Is = "Edit"
                    ' Tag keeps the loaded id, so the save that follows updates that record; with
                    ' nothing loaded the id sent is 0.
                    OpType = "Edit"
                    ToolbarWhenAdd(tbrGeneral)
                    Enable_Disable_Controls(True)
                    If txtcurrency.Enabled = True Then txtcurrency.Focus()
                Case Is = "Delete"
                    ' Answering No leaves the mode unchanged and sends nothing.
                    If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                    OpType = "Delete"
                    Save()

                Case Is = "Exit"
                    CloseButton_Click(sender, e)

                Case Is = "Save"
                    Save()

                Case "Mode"
                    ' Confirming discards whatever is typed and returns to browse mode.
                    If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                    Init()
                Case Is = "Help"
                    ' Clearing the mode first lets the search run even from New or Edit,
                    ' abandoning that mode.
                    OpType = ""
                    Currency_Help()
                Case "Print"
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then fetches report rows from a stored procedure filtered by the
    ''' loaded id. It shows them in an RDLC viewer, with the company name and address passed as
    ''' report parameters.
    ''' </summary>
    Private Function Print()
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function

        Dim resString As String
        Dim xmlDocument As New Xml.XmlDocument()
        Dim objWovenService As New WovenServ.WovenService
        Dim sqlparam() As WovenServ.SqlParameter
        Dim stgSearch As New WovenServ.SqlParameter
        Dim dsReport As New DataSet

        Dim CompanyName As String
        Dim CompanyAddress As String
        Dim stgCond As String

        ' With no record loaded the filter is empty, so the procedure is asked for every row.
        If Not Val(txtcurrency.Tag) = 0 Then
            stgCond = "and Category_Id = " & Val(txtcurrency.Tag)
        Else
            stgCond = ""
        End If


        stgSearch.ParameterName = "@STRCOND"
        stgSearch.DbType = WovenServ.DbType.String
        stgSearch.Value = stgCond
        'Filling the parameter array
        sqlparam = New WovenServ.SqlParameter() {stgSearch}

        resString = objWovenService.FillDatasetFromProcedure("USP_CATEGORY_MASTER_RDLCPRINT", sqlparam).OuterXml
        ModMain.DS = GetDataSet(resString, "")
        ' The check counts tables, not rows, so a table with no rows still opens the viewer.
        If ModMain.DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Function
        End If
        CompanyName = gblCompDet.Company
        ' The three address lines are joined with commas whatever they hold, so lines "A", "B" and
        ' "" give "A,B,".
        CompanyAddress = gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3


        '''Report Parameters
        Dim CompanyNamePara As New Microsoft.Reporting.WinForms.ReportParameter
        CompanyNamePara.Name = "CompanyName"
        CompanyNamePara.Values.Add(CompanyName)
        Dim CompanyAddressPara As New Microsoft.Reporting.WinForms.ReportParameter
        CompanyAddressPara.Name = "CompanyAddress"
        CompanyAddressPara.Values.Add(CompanyAddress)

        Dim obj As New frmRDLCReportViewer
        ' The report file is resolved relative to the application's startup folder.
        Dim ReportPath As String = Application.StartupPath & "\RDLC\ProductCategoryMstPrint.rdlc"
        obj.ReportViewer1.LocalReport.ReportPath = ReportPath
        Dim reportparm As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

        reportparm.Add(CompanyNamePara)
        reportparm.Add(CompanyAddressPara)

        obj.ReportViewer1.LocalReport.DataSources.Add( _
        New Microsoft.Reporting.WinForms.ReportDataSource("ProductCategoryMasterPrint_USP_CATEGORY_MASTER_RDLCPRINT", _
                                                          ModMain.DS.Tables(0)))
        obj.ReportViewer1.LocalReport.SetParameters(reportparm)
        obj.ShowInTaskbar = True
        obj.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        obj.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        obj.ReportViewer1.ZoomPercent = 100
        obj.ReportViewer1.RefreshReport()
        obj.Show()
    End Function
    Private Sub TextboxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcurrency.KeyDown
        ' Both Enter and F2 in the name box start a search, which is why the form-level
        ' Enter-to-Tab handling skips this box.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Currency_Help()
        End If
    End Sub
    ''' <summary>
    ''' Emptying the box also clears the id, so a later save does not carry the previous record's
    ''' id. An edit keeps the loaded id (Edit refuses a search, so no other record can be loaded),
    ''' so retyping the name still saves to that record.
    ''' </summary>
    Private Sub TextboxDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcurrency.KeyUp
        If Trim(txtcurrency.Text) = "" Then
            If OpType <> "Edit" Then txtcurrency.Tag = ""
        End If
    End Sub
    Private Sub LabelDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrency.Click
        ' Clicking the caption label behaves like pressing F2 in the name box.
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextboxDescription_KeyDown(sender, e1)
    End Sub
    Private Sub FormCategoryMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormCategoryMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.Alt = True Then
            Talt = 1
        Else
            Talt = 0
            Exit Sub
        End If
        ' Handles Alt+N
        If Talt = 1 And e.KeyCode = Keys.N Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+E
        If Talt = 1 And e.KeyCode = Keys.E Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        'Handles Alt+C
        If Talt = 1 And e.KeyCode = Keys.C Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+D
        If Talt = 1 And e.KeyCode = Keys.D Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+P
        If Talt = 1 And e.KeyCode = Keys.P Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+X
        If Talt = 1 And e.KeyCode = Keys.X Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+S
        If Talt = 1 And e.KeyCode = Keys.S Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        'Handles Alt+H
        If Talt = 1 And e.KeyCode = Keys.H Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub CloseButton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LabelCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCaption.Click

    End Sub

    Private Sub tbrGeneral_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrGeneral.Disposed

    End Sub

    Private Sub txtSymbol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSymbol.TextChanged

    End Sub
    ''' <summary>
    ''' Each key is passed, with the current text, to CheckNumber; a True result suppresses the key,
    ''' so only keys it accepts reach the exchange-rate box.
    ''' </summary>
    Private Sub txtExchange_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExchange.KeyPress
        Dim obj As New clsGblSearch
        e.Handled = obj.CheckNumber(txtExchange.Text, 3, e)
    End Sub
    Private Sub textDecimal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim obj As New clsGblSearch
        e.Handled = obj.CheckNumber(textDecimal.Text, 2, e)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Every close, including Escape and the close buttons, passes its closing arguments to the
    ''' shared Esc_FormClosing helper.
    ''' </summary>
    Private Sub FormCurrencyMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Common Msg After Press Escape Button (Esc)
        Esc_FormClosing(e, Me, Me.Text)

    End Sub
    ''' <summary>
    ''' Form-level shortcuts. Escape closes the form and Enter moves focus with Tab. Alt plus a
    ''' letter clicks the toolbar button at a fixed index, only if that button is visible: N 0, E 1,
    ''' D 2, S 4, C 5, X 7, H 8, P 9.
    ''' </summary>
    Private Sub FormCurrencyMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()

        If e.Alt = True Then
            Talt = 1
        Else
            Talt = 0
            ' Without Alt the handler stops here, so the Alt branches below run only while Alt is
            ' held. Enter in the name box is left alone so that box's own KeyDown can start a
            ' search.
            If e.KeyCode = Keys.Enter And Not txtcurrency.Focused Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        ' Handles Alt+N
        If Talt = 1 And e.KeyCode = Keys.N Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+E
        If Talt = 1 And e.KeyCode = Keys.E Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If
        'Handles Alt+C
        If Talt = 1 And e.KeyCode = Keys.C Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+D
        If Talt = 1 And e.KeyCode = Keys.D Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+P
        If Talt = 1 And e.KeyCode = Keys.P And tbrGeneral.Buttons.Count > 9 Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Handles Alt+X
        If Talt = 1 And e.KeyCode = Keys.X Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If


        ' Handles Alt+S
        If Talt = 1 And e.KeyCode = Keys.S Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        'Handles Alt+H
        If Talt = 1 And e.KeyCode = Keys.H Then
            Dim tempEventArgs As ToolBarButtonClickEventArgs
            tempEventArgs = New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, tempEventArgs)
        End If

        ' Reached only with Alt held, since the path without Alt exits above.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

    End Sub
    ''' <summary>
    ''' Minimizing switches to a tool-window border, and returning to Normal switches back; a
    ''' maximized window keeps whatever border it had.
    ''' </summary>
    Private Sub FormCurrencyMaster_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
