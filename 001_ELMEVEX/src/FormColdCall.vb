' Records cold calls to prospects: contact, address, state, GST registration, status and a call
' note, one record per call id. Load fills the state list from StateMst and the two fixed lists
' before Init runs. OpType carries the mode from the toolbar, or from its Alt keys, to Save, which
' validates, packs one XML row for the service and reads back an id or a message. ColdCall_Help
' reloads a saved call into the fields and puts its id in the customer box Tag, which Save and
' Print both use. The GSTIN box follows both the registration type and the mode.
Namespace ELMEVEX
Public Class FormColdCall
    Dim OpType As String 'New, Edit, Delete
    ''' <summary>
    ''' Holds the states table bound to CmbState for the form's whole life, including the StateCode
    ''' column read when a state is picked.
    ''' </summary>
    Dim StateDS As DataSet

    Private Sub Init()
        ClearText()
        ' The customer box stays enabled so a search text can be typed before Enter or F2.
        TextBoxCustomerName.Enabled = True
        TextBoxCustomerName.Focus()
    End Sub
    Private Sub ClearText()
        ' OpType is emptied first, so the registration-type change fired below sees no operation
        ' and disables the GSTIN box.
        OpType = ""
        For Each Box In New TextBox() {TextBoxCustomerName, TextBoxContactPerson, TextBoxAddress1, TextBoxAddress2, TextBoxCity, TextBoxPinCode, txtStateCode,
                                       TextBoxCountry, TextBoxPhone, TextBoxMobile, TextBoxFax, TextBoxEmailId, TextBoxGSTIN, TextBoxCallDesc}
            Box.Text = ""
        Next
        TextBoxCustomerName.Tag = ""
        ' A new call defaults to India, today's date, the first state, UnRegistered and Active.
        TextBoxCountry.Text = "India"
        DateTimePickerCallDate.Value = Today
        ' The state list is empty when the state query returned nothing, hence the count check.
        If CmbState.Items.Count > 0 Then CmbState.SelectedIndex = 0
        CmbRegType.SelectedIndex = 1
        CmbStatus.SelectedIndex = 0
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' Every control on the body panel except labels follows the flag, so a new input added to
        ' the panel is locked and unlocked with the rest.
        For Each Ctl As Control In PanelBody.Controls
            If Not TypeOf Ctl Is Label Then Ctl.Enabled = Enable
        Next
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxCustomerName.Focus()
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxCustomerName.Focus()
            Case "Delete"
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
                OpType = "" : ColdCall_Help()
            Case "Print"
                Print()
        End Select
    End Sub

    Private Sub FormColdCall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' States are ordered by name; the combo shows StateName and returns StateId as its value.
        StateDS = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select StateId,StateName,StateCode from StateMst order by StateName asc").OuterXml, "")
        If StateDS IsNot Nothing AndAlso StateDS.Tables.Count > 0 Then
            CmbState.DataSource = StateDS.Tables(0) : CmbState.ValueMember = "StateId" : CmbState.DisplayMember = "StateName"
        End If
        ' These items must exist before Init, because ClearText sets SelectedIndex 1 and 0 on
        ' these lists, and an index past the end throws.
        CmbRegType.Items.AddRange(New Object() {"Registered", "UnRegistered"})
        CmbStatus.Items.AddRange(New Object() {"Active", "InActive"})
        Init()
    End Sub
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        ' The type check skips the event when no bound row is selected. Appending "" turns a
        ' DBNull code into an empty string.
        If TypeOf CmbState.SelectedItem Is DataRowView Then txtStateCode.Text = Trim(CType(CmbState.SelectedItem, DataRowView).Item("StateCode") & "")
    End Sub
    Private Sub CmbRegType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbRegType.SelectedIndexChanged
        ' An unregistered party has no GSTIN.
        TextBoxGSTIN.Enabled = (CmbRegType.SelectedIndex = 0 And OpType <> "")
        If CmbRegType.SelectedIndex <> 0 Then TextBoxGSTIN.Text = ""
    End Sub
    Private Sub FormColdCall_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and the FormClosing handler still runs.
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            ' Enter acts as Tab everywhere except in the call description.
            If e.KeyCode = Keys.Enter And Not TextBoxCallDesc.Focused Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search, 9 Print.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        ' A hidden button is never clicked, so a shortcut does only what the toolbar currently
        ' offers.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxCustomerName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomerName.KeyDown
        ' Only F2 searches here, and Enter is left to the form's Tab handling.
        If e.KeyCode = Keys.F2 Then ColdCall_Help()
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' Leaving without Return True gives False, the Boolean default, so any failed check stops
        ' Save.
        If Trim(TextBoxCustomerName.Text) = "" Then
            MsgBox("Please Enter the Customer Name", MsgBoxStyle.Information, Me.Text)
            If TextBoxCustomerName.Enabled Then TextBoxCustomerName.Focus()
            Exit Function
        End If
        ' One number is enough: either the phone or the mobile.
        If Trim(TextBoxMobile.Text) = "" And Trim(TextBoxPhone.Text) = "" Then
            MsgBox("Please Enter the Phone or Mobile No", MsgBoxStyle.Information, Me.Text)
            If TextBoxMobile.Enabled Then TextBoxMobile.Focus()
            Exit Function
        End If
        ' A registered party needs exactly 15 characters of GSTIN, so 14 is refused. A delete
        ' skips this check, but the name and phone checks above still apply to it.
        If CmbRegType.SelectedIndex = 0 And Len(Trim(TextBoxGSTIN.Text)) <> 15 And OpType <> "Delete" Then
            MsgBox("Please Enter the 15 digit GSTIN", MsgBoxStyle.Information, Me.Text)
            If TextBoxGSTIN.Enabled Then TextBoxGSTIN.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_CRM_COLD_CALL")
        Dim dt As New DataTable("ELMEVEX_CRM_COLD_CALL")
        ' The AppStarting cursor shows during the service call; both the error path and the normal
        ' path put it back.
        Cursor = Cursors.AppStarting
        For Each Col In New String() {"CALL_ID", "COMPANY_ID", "BRANCH_ID", "STATE_ID", "Created_By"}
            dt.Columns.Add(Col, Type.GetType("System.Int64"))
        Next
        dt.Columns.Add("CALL_DATE", Type.GetType("System.DateTime"))
        For Each Col In New String() {"CUSTOMER_NAME", "CONTACT_PERSON", "ADDRESS1", "ADDRESS2", "PINCODE", "CITY", "STATE_CODE", "STATE_NAME", "COUNTRY",
                                      "EMAIL_ID", "CUSTOMER_STATUS", "CALL_DESC", "GSTIN", "PHONE", "MOBILE", "FAX", "RegisterType", "OpType"}
            dt.Columns.Add(Col, Type.GetType("System.String"))
        Next
        Dim dr As DataRow = dt.NewRow
        ' The id is the search result's, kept in the customer box Tag; a new call goes out with 0.
        dr("CALL_ID") = Val(TextBoxCustomerName.Tag)
        dr("COMPANY_ID") = gblCompDet.CompanyId
        dr("BRANCH_ID") = gblBranchId
        dr("Created_By") = gblUserId
        ' .Date drops the time part, so the call date goes at midnight.
        dr("CALL_DATE") = DateTimePickerCallDate.Value.Date
        dr("CUSTOMER_NAME") = Trim(TextBoxCustomerName.Text)
        dr("CONTACT_PERSON") = Trim(TextBoxContactPerson.Text)
        dr("ADDRESS1") = Trim(TextBoxAddress1.Text)
        dr("ADDRESS2") = Trim(TextBoxAddress2.Text)
        dr("PINCODE") = Trim(TextBoxPinCode.Text)
        dr("CITY") = Trim(TextBoxCity.Text)
        ' With no state selected, Val gives 0.
        dr("STATE_ID") = Val(CmbState.SelectedValue)
        dr("STATE_CODE") = Trim(txtStateCode.Text)
        ' The state's name is sent as shown in the combo, alongside its id and code.
        dr("STATE_NAME") = Trim(CmbState.Text)
        dr("COUNTRY") = Trim(TextBoxCountry.Text)
        dr("EMAIL_ID") = Trim(TextBoxEmailId.Text)
        ' Status and registration go as their display texts, which ColdCall_Help matches back with
        ' FindStringExact.
        dr("CUSTOMER_STATUS") = CmbStatus.Text
        dr("CALL_DESC") = Trim(TextBoxCallDesc.Text)
        dr("GSTIN") = Trim(TextBoxGSTIN.Text)
        dr("PHONE") = Trim(TextBoxPhone.Text)
        dr("MOBILE") = Trim(TextBoxMobile.Text)
        dr("FAX") = Trim(TextBoxFax.Text)
        dr("RegisterType") = CmbRegType.Text
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.ColdCallSave(GetXMLDoc(ds))
            ' An empty reply is treated as success by setting it to 1.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' For New or Edit, any non-zero leading number is success; Val of a message text is 0, so
        ' it falls to the checks below.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Customer Already Exists", MsgBoxStyle.Information, Me.Text)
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
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Function
        Dim Param As New WovenServ.SqlParameter
        Param.ParameterName = "@STRCOND"
        Param.DbType = WovenServ.DbType.String
        ' With no call loaded the condition is empty and every call of the company is printed.
        Param.Value = IIf(Val(TextBoxCustomerName.Tag) <> 0, " and CALL_ID = " & Val(TextBoxCustomerName.Tag), "")
        ' The company goes as its own parameter, separate from the condition string.
        Dim CompanyId As New WovenServ.SqlParameter
        CompanyId.ParameterName = "@COMPANY_ID"
        CompanyId.DbType = WovenServ.DbType.Int64
        CompanyId.Value = gblCompDet.CompanyId
        Dim DS As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_COLD_CALL_RDLCPRINT", New WovenServ.SqlParameter() {Param, CompanyId}).OuterXml, "")
        If DS Is Nothing OrElse DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Function
        End If
        Dim CompanyName As New Microsoft.Reporting.WinForms.ReportParameter
        CompanyName.Name = "CompanyName"
        CompanyName.Values.Add(gblCompDet.Company)
        Dim Viewer As New frmRDLCReportViewer
        Viewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\ColdCall.rdlc"
        ' The data source name must match the dataset name inside ColdCall.rdlc.
        Viewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ColdCallDS_USP_COLD_CALL_RDLCPRINT", DS.Tables(0)))
        Viewer.ReportViewer1.LocalReport.SetParameters(New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {CompanyName})
        Viewer.ShowInTaskbar = True
        Viewer.ReportViewer1.RefreshReport()
        Viewer.Show()
    End Function
    Private Sub ColdCall_Help()
        ' While adding or editing, F2 must not replace the typed text with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_ColdCallType
        Try
            ' The search lists only calls of the current company.
            Ret = clsSearch.ELMEVEX_COLD_CALL_Help(Trim(TextBoxCustomerName.Text), " And TCC.COMPANY_ID = " & gblCompDet.CompanyId)
            If Ret.Ret = True Then
                TextBoxCustomerName.Tag = Ret.CALL_ID
                TextBoxCustomerName.Text = Ret.CUSTOMER_NAME
                DateTimePickerCallDate.Value = CDate(Ret.CALL_DATE)
                TextBoxContactPerson.Text = Ret.CONTACT_PERSON
                TextBoxAddress1.Text = Ret.ADDRESS1 : TextBoxAddress2.Text = Ret.ADDRESS2
                TextBoxPinCode.Text = Ret.PINCODE : TextBoxCity.Text = Ret.CITY
                ' Setting the state fires CmbState's handler, which fills in the code from the
                ' list; the saved STATE_CODE is then written over it.
                CmbState.SelectedValue = CStr(Ret.STATE_ID) : txtStateCode.Text = Ret.STATE_CODE
                TextBoxCountry.Text = Ret.COUNTRY : TextBoxEmailId.Text = Ret.EMAIL_ID
                ' FindStringExact gives -1 for a text not in the list, and Math.Max turns that
                ' into 0, so an empty RegType loads as Registered and an empty status as Active.
                CmbRegType.SelectedIndex = Math.Max(0, CmbRegType.FindStringExact(Ret.RegType))
                ' GSTIN is set after the registration type, because picking UnRegistered clears
                ' the box in CmbRegType's handler.
                TextBoxGSTIN.Text = Ret.GSTIN
                CmbStatus.SelectedIndex = Math.Max(0, CmbStatus.FindStringExact(Ret.CUSTOMER_STATUS))
                TextBoxCallDesc.Text = Ret.CALL_DESC
                TextBoxPhone.Text = Ret.PHONE : TextBoxMobile.Text = Ret.MOBILE : TextBoxFax.Text = Ret.FAX
                ToolbarWhenEditOrDelete(tbrGeneral)
                ' The loaded call stays locked until Edit is clicked.
                Enable_Disable_Controls(False)
                ' OpType is left empty so that a later F2 may search again.
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormColdCall_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
