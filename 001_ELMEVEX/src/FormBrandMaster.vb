' Maintains the brand list on a one-field form with an Active flag. A brand is loaded through
' Brand_Help, which stores its id in the description box Tag. The toolbar or Alt shortcuts then
' set OpType, and Save sends one XML row to the BrandSave service and reads the reply as a number.
' Print asks the server for report rows, filtered to the loaded brand when there is one, and shows
' them in a local report viewer.
Namespace ELMEVEX
Public Class FormBrandMaster
    ''' <summary>
    ''' Empty while browsing; Brand_Help searches only while it is not New or Edit.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer

    Private Sub Init()
        ' ClearText disables the box, so it is enabled again afterwards.
        ClearText()
        ' The brand box stays enabled so a search text can be typed before Enter or F2.
        TextBoxDescription.Enabled = True
        TextBoxDescription.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        TextBoxDescription.Text = "" : TextBoxDescription.Tag = ""
        ' A cleared form starts with Active checked, which also makes the next search list only
        ' active brands.
        CheckBoxActive.Checked = True
        ToolbarWhenLoad(tbrGeneral)
        ' By the Alt map below, button 9 is Print; hiding it also stops Alt+P, since only visible
        ' buttons fire.
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' Only the text box is switched; the Active checkbox stays usable in every mode, and its
        ' state filters the searches.
        TextBoxDescription.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDescription.Focus()
            Case "Edit"
                ' Edit keeps the loaded Tag id, so Save sends the existing Brand_Id with OpType
                ' Edit.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDescription.Focus()
            Case "Delete"
                ' Delete reuses Save, so the description must not be empty before the request is
                ' sent.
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
                ' OpType is emptied first because Brand_Help does nothing while it is New or Edit.
                OpType = "" : Brand_Help()
            Case "Print"
                Print()
        End Select
    End Sub

    Private Sub FormBrandMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormBrandMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search, 9 Print.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDescription.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Brand_Help()
    End Sub
    Private Sub LabelDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDescription.Click
        ' Clicking the label runs the same search as pressing F2 in the box.
        TextBoxDescription_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' Exit Function leaves the result False; this check applies to Delete as well as to
        ' saving.
        If Trim(TextBoxDescription.Text) = "" Then
            MsgBox("Please Enter the Brand ", MsgBoxStyle.Information, Me.Text)
            If TextBoxDescription.Enabled Then TextBoxDescription.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_Brand_MST")
        Dim dt As New DataTable("ELMEVEX_Brand_MST")
        Cursor = Cursors.AppStarting
        With dt
            .Columns.Add("Brand_Id", Type.GetType("System.Int64"))
            .Columns.Add("Brand", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim dr As DataRow = dt.NewRow
        ' The id is the search result's, kept in the brand box Tag; a new brand goes out with 0.
        dr("Brand_Id") = Val(TextBoxDescription.Tag)
        dr("Brand") = Trim(TextBoxDescription.Text)
        ' The checkbox becomes the Y or N flag stored with the brand.
        dr("Active") = IIf(CheckBoxActive.Checked, "Y", "N")
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.BrandSave(GetXMLDoc(ds))
            ' A blank reply becomes 1 and so counts as success.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' Reset here because Exit Function skips the reset after the Try.
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        If OpType = "New" Or OpType = "Edit" Then
            ' A reply starting with a nonzero number, such as "5", counts as saved. A text reply
            ' reads as 0 and is checked for 50001 before it is shown as an error.
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Brand Already Exists", MsgBoxStyle.Information, Me.Text)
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

    Private Function Print()
        ' Answering No stops before anything is asked of the server.
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function
        Dim Param As New WovenServ.SqlParameter
        Param.ParameterName = "@STRCOND"
        Param.DbType = WovenServ.DbType.String
        ' With no record loaded the condition is empty and every row is printed.
        Param.Value = IIf(Val(TextBoxDescription.Tag) <> 0, " and Brand_Id = " & Val(TextBoxDescription.Tag), "")
        ' The procedure's result comes back as XML, and GetDataSet turns its OuterXml into a
        ' DataSet.
        Dim DS As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Brand_MASTER_RDLCPRINT", New WovenServ.SqlParameter() {Param}).OuterXml, "")
        ' Only a reply with no table at all stops here; a table with no rows still opens the
        ' report.
        If DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Function
        End If
        Dim CompanyName As New Microsoft.Reporting.WinForms.ReportParameter
        CompanyName.Name = "CompanyName"
        CompanyName.Values.Add(gblCompDet.Company)
        Dim CompanyAddress As New Microsoft.Reporting.WinForms.ReportParameter
        CompanyAddress.Name = "CompanyAddress"
        ' The three address lines are joined with commas whether empty or not, so an empty line
        ' leaves two commas side by side.
        CompanyAddress.Values.Add(gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3)
        Dim Viewer As New frmRDLCReportViewer
        ' The report file is read from the RDLC folder beside the program.
        Viewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\Brandmaster.rdlc"
        ' This data source name has to match the dataset name defined in the report file, or the
        ' report finds no data for it.
        Viewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Brandmaster_USP_Brand_MASTER_RDLCPRINT", DS.Tables(0)))
        Viewer.ReportViewer1.LocalReport.SetParameters(New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {CompanyName, CompanyAddress})
        Viewer.ShowInTaskbar = True
        Viewer.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        Viewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        Viewer.ReportViewer1.ZoomPercent = 100
        Viewer.ReportViewer1.RefreshReport()
        ' Show opens the viewer without waiting, so this form stays usable while the report is
        ' open.
        Viewer.Show()
    End Function
    Private Sub Brand_Help()
        ' While adding or editing, Enter and F2 must not replace the typed text with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_Brand
        Try
            ' The search lists only brands whose Active flag matches the checkbox.
            Ret = clsSearch.ELMEVEX_BrandHelp(Trim(TextBoxDescription.Text), IIf(CheckBoxActive.Checked, " And Active ='Y'", " And Active ='N'"))
            If Ret.Ret = True Then
                TextBoxDescription.Tag = Val(Ret.Brand_Id)
                TextBoxDescription.Text = Trim(Ret.Brand)
                ' The checkbox takes the record's flag, so a later save keeps the same Active
                ' value unless it is changed.
                CheckBoxActive.Checked = (Ret.Active = "Y")
                ' The record is shown read-only with edit and delete offered, and OpType is
                ' emptied so the next search is not blocked.
                ToolbarWhenEditOrDelete(tbrGeneral)
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormBrandMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close passes its event args to Esc_FormClosing along with the form and its title.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
