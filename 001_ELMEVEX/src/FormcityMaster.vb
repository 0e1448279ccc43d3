' Windows form for maintaining city master records: looking a city up, adding, editing, deleting
' and printing, with all data going through WovenService calls. The module-level OpType string
' carries the current mode from the toolbar handler into Save. Save packs the form into a one-row
' DataSet, sends it as XML to CityMasterSave and branches on the returned string. The selected
' record's id lives in TextboxDescription.Tag, which the lookup sets and which Save, the
' customer-reference check and Print read. Init and ClearText reset fields, mode and toolbar
' state. Keyboard shortcuts reach the same toolbar handler, but only through buttons that are
' visible.
Option Strict Off
Option Explicit On
Imports ELMEVEX
Imports ELMEVEX.WovenServ.WovenService
Imports ELMEVEX.WovenServ
Imports Microsoft.Reporting.WinForms
Namespace ELMEVEX
Public Class FormcityMaster
    ''' <summary>
    ''' Current mode: "New", "Edit", "Delete" or empty. Save uses it to choose between its save and
    ''' delete branches and also sends it to the service with the row.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Set to 1 while Alt is held during the form KeyDown and 0 otherwise; it gates the shortcut
    ''' checks there.
    ''' </summary>
    Dim Talt As Integer
    ''' <summary>
    ''' Resets the form, then re-enables the description box that ClearText has just disabled, so
    ''' the order of these two calls decides whether the box is editable and can take focus at the
    ''' end.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        OpType = ""
        Call Enable_Disable_Controls(True)

        TextboxDescription.Focus()
    End Sub
    ''' <summary>
    ''' Clears the fields and the mode and restores the toolbar's initial layout with button 9
    ''' hidden. Active defaults to checked, so a fresh lookup searches active cities.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        TextboxDescription.Text = ""
        TextboxDescription.Tag = ""
        TextBoxCode.Text = ""
        TextBoxCode.Tag = ""
        TextBoxCode.Tag = ""
        ChkSecondaryItem.Checked = False
        Call ToolbarWhenLoad(tbrGeneral)
        CheckBoxActive.Checked = True
        tbrGeneral.Buttons(9).Visible = False
        Call Enable_Disable_Controls(False)
        If TextBoxCode.Enabled = True Then
            TextBoxCode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Only the description box is toggled; the code box is not touched here.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxDescription.Enabled = Enable
    End Sub
    ''' <summary>
    ''' Looks up an existing city by the typed name. It is ignored while adding or editing, so a
    ''' lookup cannot overwrite unsaved input.
    ''' </summary>
    Private Sub Category_Help()
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim STR As String = ""
        Dim clshelp As New clsGblSearch
        Dim ResultArray As New clsGblSearch.ELMEVEX_City
        Try
            ' The Active checkbox chooses which cities are searched: checked adds Active='Y' to
            ' the search condition and unchecked adds Active='N'.
            If CheckBoxActive.Checked = True Then
                STR = " And Active ='Y'"
            Else
                STR = " And Active ='N'"
            End If
            ResultArray = clshelp.ELMEVEX_City_Help(Trim(TextboxDescription.Text), STR)
            ' On a chosen row the form switches to view mode. The id goes to the description Tag,
            ' the toolbar shows its edit/delete layout, the description is locked and OpType is
            ' cleared until Edit or Delete is pressed.
            If ResultArray.Ret = True Then
                TextBoxCode.Text = Val(ResultArray.City_Code)
                TextboxDescription.Tag = Val(ResultArray.City_Id)
                TextboxDescription.Text = Trim(ResultArray.City_Name)
                ' "Y" maps to checked and any other value to unchecked; with Option Strict Off the
                ' trimmed text converts back to Boolean.
                CheckBoxActive.Checked = Trim(IIf(ResultArray.Active = "Y", True, False))
                ChkSecondaryItem.Checked = Trim(IIf(ResultArray.IsSecondary = "Y", True, False))
                Call ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                Call Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the current record to the service and reacts to its reply; it does nothing unless the
    ''' name passes validation.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim DS As New DataSet("ELMEVEX_CITY_MST")
        Me.Cursor = Cursors.AppStarting
        Dim DT As New DataTable("ELMEVEX_CITY_MST")
        With DT
            .Columns.Add("City_Id", Type.GetType("System.Int64"))
            .Columns.Add("City_Code", Type.GetType("System.Int64"))
            .Columns.Add("City_Name", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("IsSecondary", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))

        End With
        Dim DR As DataRow
        DR = DT.NewRow
        ' Val of an empty Tag gives 0, which is the id sent for a new city.
        DR.Item("City_Id") = Val(TextboxDescription.Tag)
        DR.Item("City_Code") = Val(TextBoxCode.Text)
        DR.Item("City_Name") = Trim(TextboxDescription.Text)
        ' The creator and modifier fields are both filled with the current user and today's date
        ' on every call, whatever the mode.
        DR.Item("Created_By") = gblUserId
        DR.Item("Created_Date") = DtToYMD(Today)
        DR.Item("Modify_By") = gblUserId
        DR.Item("Modify_Date") = DtToYMD(Today)
        DR.Item("Active") = Trim(IIf(CheckBoxActive.Checked = True, "Y", "N"))
        DR.Item("IsSecondary") = Trim(IIf(ChkSecondaryItem.Checked = True, "Y", "N"))
        ' OpType travels with the row, so the service receives the mode together with the data.
        DR.Item("OpType") = OpType
        DT.Rows.Add(DR)
        DS.Tables.Add(DT)
        Dim WobjWovenService As New WovenService
        Dim Ret As String
        Try
            Ret = WobjWovenService.CityMasterSave(GetXMLDoc(DS))

            ' A blank reply is taken as success by turning it into 1.
            If Trim(Ret) = "" Then Ret = 1
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Function
        End Try
        Me.Cursor = Cursors.Default
        ' Any OpType other than New or Edit takes the delete branch below. That includes Delete
        ' and also the empty mode left by Init or a lookup.
        If OpType = "New" Or OpType = "Edit" Then
            ' A numeric reply counts as success, and for a new record its value is stored in the
            ' Tag. Text such as "Error 50001 ..." gives Val 0 and falls to the error branch.
            If Val(Ret) <> 0 Then
                If OpType = "New" Then
                    TextboxDescription.Tag = Val(Ret)
                End If
                Me.Cursor = Cursors.Default
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                ' Init clears the form, the id Tag included, ready for the next entry.
                Call Init()
            Else
                ' Replies containing 50001 are shown as a duplicate-name message; any other reply
                ' is shown as it is.
                If InStr(Ret, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Description Already Exists", MsgBoxStyle.Information, Me.Text)
                Else : MsgBox(Ret, MsgBoxStyle.Information, Me.Text)
                End If
                Me.Cursor = Cursors.Default
                If TextboxDescription.Enabled = True Then TextboxDescription.Focus()
                Exit Function
            End If
        Else
            ' Only a positive reply means the row was deleted. Zero or text shows the global
            ' message about existing transactions.
            If Val(Ret) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                ClearText()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
        End If
        ' Reached only after a successful add or edit, because every other branch exits earlier.
        OpType = ""
        Me.Cursor = Cursors.Default
        Exit Function

    End Function

    Private Function ISDelete()

        If ISCityExistsincustomer() = False Then
            MsgBox("City Master is used in Master cannot be deleted ", MsgBoxStyle.Information, Me.Text)
            Exit Function

        End If
    End Function
    ''' <summary>
    ''' The only rule is a non-blank city name; a name of spaces alone fails because of Trim.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        Validate_ToSave = False
        If Trim(TextboxDescription.Text) = "" Then
            MsgBox("Please Enter the City Name ", MsgBoxStyle.Information, Me.Text)
            If TextboxDescription.Enabled = True Then TextboxDescription.Focus()
            Exit Function

        End If
        Validate_ToSave = True
    End Function

    ''' <summary>
    ''' Fills TextBoxCode with the first row's Category_Code for the id in the description Tag. An
    ''' empty result leaves the box unchanged, and errors are shown in a message box.
    ''' </summary>
    Private Sub RetriveCode()
        Dim sSql As String
        Dim sRowMaterial As String
        Dim obj As New WovenService
        Dim ds As New DataSet
        Try
            sSql = "Select Category_Code from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Id=" & Val(TextboxDescription.Tag)
            sRowMaterial = obj.ExecuteQuery(Trim(sSql)).OuterXml
            ds = GetDataSet(sRowMaterial, "")
            If ds Is Nothing Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            If ds.Tables.Count > 0 Then
                TextBoxCode.Text = Trim(ds.Tables(0).Rows(0).Item("Category_Code"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the customer table holds a row whose CityId equals the selected id
    ''' and is non-zero. Empty results and swallowed exceptions fall through to the default False,
    ''' which lets the Delete path go on to Save.
    ''' </summary>
    Private Function ISCityExistsincustomer() As Boolean
        Dim sSql As String
        Dim sCounter As String
        Dim obj As New WovenService
        Dim ds As New DataSet
        Try
            ' An empty Tag becomes 0 through Val, so the query then looks for CityId=0.
            sSql = "Select CityId from ELMEVEX_CUSTOMER_MST where CityId=" & Val(TextboxDescription.Tag)
            sCounter = obj.ExecuteQuery(Trim(sSql)).OuterXml
            ds = GetDataSet(sCounter, "")
            If ds Is Nothing Then Exit Function
            If ds.Tables.Count = 0 Then Exit Function
            If ds.Tables(0).Rows.Count = 0 Then Exit Function
            If ds.Tables.Count > 0 Then
                ' The first row's value is compared with 0; with Option Strict Off the trimmed
                ' text converts to a number.
                If Trim(ds.Tables(0).Rows(0).Item("CityId")) <> 0 Then
                    Return True
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Central dispatcher for toolbar buttons, chosen by each button's Tag. Keyboard shortcuts in
    ''' the form KeyDown also land here.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            ' Add resets the form first and then sets the mode, because Init clears OpType.
            Case "Add"
                Call Init()
                OpType = "New"
                Call Enable_Disable_Controls(True)
                Call ToolbarWhenAdd(tbrGeneral)
                TextboxDescription.Focus()
            ' Edit keeps the loaded id in the Tag, so Save sends that id with the changed fields.
            Case "Edit"
                OpType = "Edit"
                Call ToolbarWhenAdd(tbrGeneral)
                Call Enable_Disable_Controls(True)
                If TextboxDescription.Enabled = True Then TextboxDescription.Focus()
            ' After confirmation the mode is set before the reference check, so Save runs its
            ' delete branch if it is reached. Save still validates the name, which a prior lookup
            ' has filled.
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"

                If ISCityExistsincustomer() = True Then
                    MsgBox("City is used in Customer Master cannot be deleted ", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                Else
                    Call Save()
                End If
            Case "Exit"
                Call CloseButton_Click(sender, e)
            Case "Save"
                Call Save()
            ' Mode asks for confirmation, then discards any input by resetting the form.
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Call Init()
            Case "Help"
                ' The mode is cleared first because Category_Help refuses to run in New or Edit.
                OpType = ""
                Call Category_Help()
            Case "Print"
                Call Print()

        End Select

    End Sub
    ''' <summary>
    ''' Prints through an RDLC report. It asks for confirmation, runs a stored procedure with a
    ''' condition string, then opens the report viewer with the first returned table and the company
    ''' details.
    ''' </summary>
    Private Function Print()
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Function
        Dim xmlDoc As New Xml.XmlDocument
        Dim sSql As String
        Dim SqlTab() As SqlParameter
        Dim SqlPar As New SqlParameter
        Dim Category1 As String
        Dim dsReport As New DataSet
        Dim CompanyName As String
        Dim CompanyAddress As String

        ' With id 5 in the Tag the condition becomes "and Category_Id = 5"; with no id an empty
        ' string is passed.
        If Val(TextboxDescription.Tag) <> 0 Then
            Category1 = "and Category_Id = " & Val(TextboxDescription.Tag)
        Else
            Category1 = ""
        End If


        With SqlPar
            .ParameterName = "@STRCOND"
            .DbType = DbType.String
            .Value = Category1
        End With
        SqlTab = {SqlPar}
        Dim WobjBLReports As New WovenService
        sSql = WobjBLReports.FillDatasetFromProcedure("USP_CATEGORY_MASTER_RDLCPRINT", SqlTab).OuterXml
        DS = GetDataSet(sSql, "")
        ' Only a result with no tables counts as no record; a table with zero rows still opens the
        ' report.
        If DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
        Else
            CompanyName = (gblCompDet.Company)
            ' Address lines are joined with commas, so blank lines leave adjacent commas, as in
            ' "A,,C".
            CompanyAddress = (gblCompDet.Addr1) + "," + (gblCompDet.Addr2) + "," + (gblCompDet.Addr3)
            Dim ReportParameter1 As New ReportParameter
            ReportParameter1.Name = "CompanyName"
            ReportParameter1.Values.Add(CompanyName)
            Dim ReportParameter2 As New ReportParameter
            ReportParameter2.Name = "CompanyAddress"
            ReportParameter2.Values.Add(CompanyAddress)
            Dim newForm As New frmRDLCReportViewer()
            Dim strrptpath As String = System.Windows.Forms.Application.StartupPath + "\RDLC\ProductCategoryMstPrint.rdlc"
            newForm.ReportViewer1.LocalReport.ReportPath = strrptpath
            Dim ReportParam As List(Of ReportParameter) = New List(Of ReportParameter)()
            ReportParam.Add(ReportParameter1)
            ReportParam.Add(ReportParameter2)
            ' The data source name must match the dataset name defined inside the RDLC file, or
            ' the report cannot bind its data.
            newForm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("ProductCategoryMasterPrint_USP_CATEGORY_MASTER_RDLCPRINT", DS.Tables(0)))
            newForm.ReportViewer1.LocalReport.SetParameters(ReportParam)
            newForm.ShowInTaskbar = True
            newForm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            newForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            newForm.ReportViewer1.ZoomPercent = 100
            newForm.ReportViewer1.RefreshReport()
            newForm.Show()
        End If
    End Function

    ''' <summary>
    ''' Pressing F2 or Enter in the description box opens the lookup.
    ''' </summary>
    Private Sub TextboxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxDescription.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Call Category_Help()
    End Sub

    Private Sub TextboxDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxDescription.KeyUp

    End Sub
    ''' <summary>
    ''' Clicking the label mimics F2 in the description box, which opens the same lookup.
    ''' </summary>
    Private Sub LabelDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDescription.Click
        Dim eventArgs As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextboxDescription_KeyDown(sender, eventArgs)
    End Sub
    Private Sub FormCategoryMaster_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    ''' <summary>
    ''' Escape closes the form; the remaining keys are handled only while Alt is held.
    ''' </summary>
    Private Sub FormCategoryMaster_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If eventArgs.KeyCode = Keys.Escape Then Call Me.Close()
        ' In a single-line If the Else part holds both statements. Without Alt, Talt becomes 0 and
        ' the handler exits here, skipping every check below.
        If eventArgs.Alt = True Then Talt = 1 Else Talt = 0 : Exit Sub
        ' Each Alt shortcut maps to a fixed toolbar index (N 0, E 1, C 5, D 2, P 9, X 7, S 4, H 8)
        ' and fires only if that button is visible. The toolbar state set by the ToolbarWhen
        ' helpers therefore also governs the keyboard.
        If Talt = 1 And eventArgs.KeyCode = Keys.N Then
            Dim eventArg1 As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                Call tbrGeneral_ButtonClick(eventSender, eventArg1)
            End If
        End If
        If Talt = 1 And eventArgs.KeyCode = Keys.E Then
            Dim eventArg1 As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                Call tbrGeneral_ButtonClick(eventSender, eventArg1)
            End If
        End If
        If Talt = 1 And eventArgs.KeyCode = Keys.C Then
            Dim eventArg1 As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                Call tbrGeneral_ButtonClick(eventSender, eventArg1)
            End If
        End If
        If Talt = 1 And eventArgs.KeyCode = Keys.D Then
            Dim eventArg1 As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                Call tbrGeneral_ButtonClick(eventSender, eventArg1)
            End If
        End If
        If Talt = 1 And eventArgs.KeyCode = Keys.P Then
            Dim eventArg1 As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then
                Call tbrGeneral_ButtonClick(eventSender, eventArg1)
            End If
        End If
        If Talt = 1 And eventArgs.KeyCode = Keys.X Then
            Dim eventArg1 As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                Call tbrGeneral_ButtonClick(eventSender, eventArg1)
            End If
        End If
        If Talt = 1 And eventArgs.KeyCode = Keys.S Then
            Dim eventArg1 As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                Call tbrGeneral_ButtonClick(eventSender, eventArg1)
            End If
        End If
        If Talt = 1 And eventArgs.KeyCode = Keys.H Then
            Dim eventArg1 As System.Windows.Forms.ToolBarButtonClickEventArgs = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                Call tbrGeneral_ButtonClick(eventSender, eventArg1)
            End If
        End If
        ' Reached only with Alt held, because of the exit above; Enter is then turned into Tab.
        If eventArgs.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub CloseButton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Load

    End Sub

    Private Sub LabelCaption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCaption.Click

    End Sub

    Private Sub tbrGeneral_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrGeneral.Disposed

    End Sub

    Private Sub CloseButton1_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CloseButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Label1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.MouseHover

    End Sub

    ''' <summary>
    ''' Highlights the minimize label in red while hovered; leaving it restores aqua.
    ''' </summary>
    Private Sub lblMinimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.MouseEnter
        lblMinimize.ForeColor = Color.Red
    End Sub

    Private Sub lblMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMinimize.MouseLeave
        lblMinimize.ForeColor = Color.Aqua
    End Sub
    ''' <summary>
    ''' Closing is handed to the shared Esc_FormClosing helper together with the event args and the
    ''' form's caption.
    ''' </summary>
    Private Sub FormCategoryMaster_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)

    End Sub
    ''' <summary>
    ''' Minimized windows get the tool-window border and normal ones the sizable border; a maximized
    ''' window keeps its current border.
    ''' </summary>
    Private Sub FormCategoryMaster_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
