' Windows form for maintaining consignee master records, where a user can look one up, add, edit,
' delete and print, all through a web service. The OpType field holds the current mode ("New",
' "Edit", "Delete" or empty). It decides which lookups run, how Save reads the service reply and
' what happens after it. Record identity lives in control Tag properties: the consignee id in
' TextboxName.Tag and the linked customer id in TextBoxCustomerName.Tag. The lookups fill these,
' and Save and print read them. Toolbar clicks and Alt-key shortcuts both go through
' tbrGeneral_ButtonClick, which sets OpType before it calls Save.
Imports System.Xml

Namespace ELMEVEX
Public Class FormConsigneeMaster
    ''' <summary>
    ''' Current mode: "New" after Add, "Edit" after Edit, "Delete" just before a delete save, and
    ''' empty after a lookup or a reset.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' 1 while the Alt key is held during the last KeyDown, otherwise 0; only the form's KeyDown
    ''' handler reads it.
    ''' </summary>
    Dim Talt As Integer
    ''' <summary>
    ''' Resets to browse mode: everything is cleared and locked, then only the name box is
    ''' re-enabled so a consignee can be typed and looked up.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        OpType = ""
        Call Enable_Disable_Controls(False)
        TextboxName.Enabled = True
        TextboxName.Focus()
    End Sub
    ''' <summary>
    ''' Clears every field and its Tag, so stale ids cannot leak into a later save. Tag "" later
    ''' reads as 0 through Val, which marks a new record. It also puts the toolbar back into its
    ''' load state and locks the inputs.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        TextboxName.Text = ""
        CheckBoxActive.Checked = True
        TextboxName.Tag = ""
        TextBoxCode.Text = ""
        TextBoxCode.Tag = ""
        TextBoxContactPerson.Text = ""
        TextBoxContactPerson.Tag = ""
        TextBoxAddress1.Text = ""
        TextBoxAddress1.Tag = ""
        TextBoxAddress2.Text = ""
        TextBoxAddress2.Tag = ""
        TextBoxAreaCode.Text = ""
        TextBoxAreaCode.Tag = ""
        TextBoxCity.Text = ""
        TextBoxCity.Tag = ""
        TextBoxState.Text = ""
        TextBoxState.Tag = ""
        TextBoxCountry.Text = ""
        TextBoxCountry.Tag = ""
        TextBoxZipcode.Text = ""
        TextBoxZipcode.Tag = ""
        TextBoxPhone.Text = ""
        TextBoxPhone.Tag = ""
        TextBoxFax.Text = ""
        TextBoxFax.Tag = ""
        TextBoxEmailid.Text = ""
        TextBoxEmailid.Tag = ""
        TextBoxTINNO.Text = ""
        TextBoxTINNO.Tag = ""
        TextBoxCustomerCode.Text = ""
        TextBoxCustomerCode.Tag = ""
        TextBoxCustomerName.Text = ""
        TextBoxCustomerName.Tag = ""

        ' Button 9 is the one Alt+P triggers below; it is made visible so printing stays available
        ' after a reset.
        Call ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = True
        Call Enable_Disable_Controls(False)
        If TextboxName.Enabled = True Then TextboxName.Focus()
    End Sub
    ''' <summary>
    ''' The code box and the Active checkbox are not in this list, so this routine never enables
    ''' them.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxName.Enabled = Enable
        TextBoxContactPerson.Enabled = Enable
        TextBoxAddress1.Enabled = Enable
        TextBoxAddress2.Enabled = Enable
        TextBoxAreaCode.Enabled = Enable
        TextBoxCity.Enabled = Enable
        TextBoxTINNO.Enabled = Enable
        TextBoxState.Enabled = Enable
        TextBoxCountry.Enabled = Enable
        TextBoxZipcode.Enabled = Enable
        TextBoxPhone.Enabled = Enable
        TextBoxFax.Enabled = Enable
        TextBoxEmailid.Enabled = Enable
        TextBoxCustomerCode.Enabled = Enable
        TextBoxCustomerName.Enabled = Enable
    End Sub
    ''' <summary>
    ''' Customer lookup; it does nothing unless the form is in New or Edit mode.
    ''' </summary>
    Private Sub Customer_Help()
        If OpType = "New" Or OpType = "Edit" Then
            Dim strCondition As String = ""
            Dim clsGblSearch As New clsGblSearch
            Dim GblCustomer As New clsGblSearch.ELMEVEX_CustomerType
            ' The extra SQL filter limits the lookup to customers of the current company or those
            ' flagged Common=1.
            strCondition = " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
            Try
                GblCustomer = clsGblSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCustomerName.Text), strCondition, "")
                If GblCustomer.Ret = True Then
                    TextBoxCustomerName.Text = Trim(GblCustomer.Customer_Name)
                    ' Both customer boxes get the customer id, but Validate_ToSave and Save read
                    ' only TextBoxCustomerName.Tag.
                    TextBoxCustomerName.Tag = Val(GblCustomer.Customer_Id)
                    TextBoxCustomerCode.Tag = Val(GblCustomer.Customer_Id)
                    TextBoxCustomerCode.Text = Val(GblCustomer.Customer_Code)
                    TextBoxContactPerson.Focus()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Consignee lookup. It fills the whole form from the chosen record and switches to the
    ''' edit/delete toolbar with the inputs locked. It is skipped while adding or editing, so typing
    ''' in the name box then does not replace the entry.
    ''' </summary>
    Private Sub Consignee_Help()
        If OpType = "New" Or OpType = "Edit" Then
            Exit Sub
        End If
        Dim strCondition As String = ""
        Dim clsGblSearch As New clsGblSearch
        Dim GblConsignee As New clsGblSearch.ELMEVEX_ConsigneeType
        ' The lookup is restricted to consignees of the current company.
        strCondition = " and (CO.Company_Id =" & Val(gblCompId) & ")"
        Try
            GblConsignee = clsGblSearch.ELMEVEX_ConsigneeHelp(Trim(TextboxName.Text), strCondition)
            If GblConsignee.Ret = True Then
                TextboxName.Text = Trim(GblConsignee.Consignee_Name)
                ' The consignee id stored here is what Save sends as Consignee_Id and what
                ' RetriveCode and print filter on.
                TextboxName.Tag = Trim(GblConsignee.Consignee_Id)
                TextBoxCode.Text = Trim(GblConsignee.Consignee_Code)
                TextBoxCode.Tag = Trim(GblConsignee.Consignee_Id)
                TextBoxCustomerName.Tag = Val(GblConsignee.Customer_Id)
                TextBoxCustomerName.Text = Trim(GblConsignee.Customer_Name)
                TextBoxCustomerCode.Tag = Val(GblConsignee.Customer_Id)
                TextBoxCustomerCode.Text = Val(GblConsignee.Customer_Code)
                TextBoxContactPerson.Text = Trim(GblConsignee.Contact_Person)
                TextBoxAddress1.Text = Trim(GblConsignee.Address1)
                TextBoxAddress2.Text = Trim(GblConsignee.Address2)
                TextBoxAreaCode.Text = Trim(GblConsignee.Area_Code)
                TextBoxZipcode.Text = Trim(GblConsignee.Zip_Code)
                TextBoxCity.Text = Trim(GblConsignee.City)
                TextBoxState.Text = Trim(GblConsignee.State)
                TextBoxCountry.Text = Trim(GblConsignee.Country)
                TextBoxPhone.Text = Trim(GblConsignee.Phone)
                TextBoxFax.Text = Trim(GblConsignee.Fax)
                TextBoxEmailid.Text = Trim(GblConsignee.EmailId)
                TextBoxTINNO.Text = Trim(GblConsignee.TIN_No)
                ' The record stores Active as "Y" or "N"; any value other than "Y" leaves the box
                ' unchecked.
                CheckBoxActive.Checked = Trim(IIf(GblConsignee.Active = "Y", True, False))
                Call ToolbarWhenEditOrDelete(tbrGeneral)
                Call Enable_Disable_Controls(False)
                ' Mode is cleared so the next Edit or Delete click starts from this loaded record.
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a one-row table from the form, sends it to the service as XML and acts on the reply
    ''' according to OpType. Delete also comes through here, so a delete still has to pass
    ''' validation; a record loaded by lookup normally does.
    ''' </summary>
    Private Function Save()

        If Not (Validate_ToSave()) Then Exit Function
        Dim DS As DataSet = New DataSet("TblConsigneeMaster")
        Me.Cursor = Cursors.AppStarting
        Dim Dt As DataTable
        Dt = New DataTable("TblConsigneeMaster")
        With Dt
            .Columns.Add("Consignee_Id", System.Type.GetType("System.Int64"))
            .Columns.Add("Consignee_Name", System.Type.GetType("System.String"))
            .Columns.Add("Consignee_Code", System.Type.GetType("System.Int64"))
            .Columns.Add("Customer_Id", System.Type.GetType("System.Int64"))
            .Columns.Add("Contact_Person", System.Type.GetType("System.String"))
            .Columns.Add("Address1", System.Type.GetType("System.String"))
            .Columns.Add("Address2", System.Type.GetType("System.String"))
            .Columns.Add("Area_Code", System.Type.GetType("System.String"))
            .Columns.Add("City", System.Type.GetType("System.String"))
            .Columns.Add("Zip_Code", System.Type.GetType("System.String"))
            .Columns.Add("State", System.Type.GetType("System.String"))
            .Columns.Add("Country", System.Type.GetType("System.String"))
            .Columns.Add("Phone", System.Type.GetType("System.String"))
            .Columns.Add("Fax", System.Type.GetType("System.String"))
            .Columns.Add("EmailId", System.Type.GetType("System.String"))
            .Columns.Add("TIN_No", System.Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("OpType", System.Type.GetType("System.String"))
            .Columns.Add("Company_Id", System.Type.GetType("System.Int64"))
            .Columns.Add("Active", System.Type.GetType("System.String"))
        End With
        Dim dR As DataRow
        dR = Dt.NewRow()
        ' A new record after Add has Tag "", so Val gives 0 here; an edited or deleted record
        ' sends the id loaded by lookup.
        dR("Consignee_Id") = Val(TextboxName.Tag)
        dR("Consignee_Name") = Trim(TextboxName.Text)
        ' Val of an empty code box is 0, which is what a new record sends.
        dR("Consignee_Code") = Val(TextBoxCode.Text)
        dR("Customer_Id") = Val(TextBoxCustomerName.Tag)
        dR("Contact_Person") = Trim(TextBoxContactPerson.Text)
        dR("Address1") = Trim(TextBoxAddress1.Text)
        dR("Address2") = Trim(TextBoxAddress2.Text)
        dR("Area_Code") = Trim(TextBoxAreaCode.Text)
        dR("City") = Trim(TextBoxCity.Text)
        dR("Zip_Code") = Trim(TextBoxZipcode.Text)
        dR("State") = Trim(TextBoxState.Text)
        dR("Country") = Trim(TextBoxCountry.Text)
        dR("Phone") = Trim(TextBoxPhone.Text)
        dR("Fax") = Trim(TextBoxFax.Text)
        dR("EmailId") = Trim(TextBoxEmailid.Text)
        dR("TIN_No") = Trim(TextBoxTINNO.Text)
        dR("Created_By") = gblUserId
        dR("Created_Date") = DtToYMD(Today)
        dR("Modify_By") = gblUserId
        dR("Modify_Date") = DtToYMD(Today)
        dR("Company_Id") = gblCompId
        dR("OpType") = OpType
        ' The checkbox is stored as "Y" or "N", matching how Consignee_Help reads it back.
        dR("Active") = Trim(IIf(CheckBoxActive.Checked = True, "Y", "N"))
        Dt.Rows.Add(dR)
        DS.Tables.Add(Dt)
        Dim objBS As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService
        Dim res As String
        Try
            ' The reply is a string: a number on success, or message text otherwise.
            res = objBS.ConsigneeSave(GetXMLDoc(DS))
            ' An empty reply becomes 1, so it counts as success in both branches below.
            If Trim(res) = "" Then
                res = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
        If OpType = "New" Or OpType = "Edit" Then
            ' Val reads only leading digits. A reply of "57" gives 57, which is success. A reply
            ' that starts with text gives 0 and falls to the error branch.
            If Val(res) <> 0 Then
                ' For an insert the returned number becomes the consignee id, which RetriveCode
                ' then uses to fetch the generated code.
                If OpType = "New" Then TextboxName.Tag = Val(res)
                Me.Cursor = Cursors.Default
                Call RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information, Text)
                ' After a successful insert or update the form resets, and execution continues to
                ' the dispose and mode reset at the end.
                Call Init()
            Else
                ' A reply containing "50001" is reported as a duplicate name; any other failure
                ' text is shown as is.
                If InStr(res, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Name Already Exists", MsgBoxStyle.Information, Text)
                Else
                    MsgBox(res, MsgBoxStyle.Critical, Text)
                End If
                Me.Cursor = Cursors.Default
                If TextboxName.Enabled = True Then TextboxName.Focus()
                Exit Function
            End If
        Else
            ' Here a positive reply means the delete went through; anything else is reported with
            ' the transaction-found message.
            If Val(res) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Text)
                Me.Cursor = Cursors.Default
                Call ClearText()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Text)
                Me.Cursor = Cursors.Default
                Exit Function
            End If

        End If
        ' Only the successful New/Edit path gets this far, because every other branch exits
        ' earlier.
        objBS.Dispose()
        OpType = ""

        Me.Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Reads the consignee code back from the database for the id in TextboxName.Tag and shows it
    ''' in the code box.
    ''' </summary>
    Private Sub RetriveCode()
        Dim objBS As New ELMEVEX.WovenServ.WovenService
        Dim DS As New DataSet
        Dim strSql As String
        Dim res As String
        Try
            ' The id is passed through Val and concatenated into the query, so an empty Tag
            ' queries id 0.
            strSql = "Select Consignee_Code from TblConsigneeMaster where Consignee_Id=" & Val(TextboxName.Tag)
            res = objBS.ExecuteQuery(Trim(strSql)).OuterXml
            DS = GetDataSet(res, "")
            If DS Is Nothing Then
                Exit Sub
            End If
            ' No matching row leaves the code box unchanged. Any exception in this routine is
            ' swallowed by the empty Catch, with the same result.
            If DS.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
            If DS.Tables.Count > 0 Then
                TextBoxCode.Text = Trim(DS.Tables(0).Rows(0)("Consignee_Code"))
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns True only when all three checks pass. Each early Exit Function leaves the default
    ''' False, after a message and focus on the offending box.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean


        If Trim(TextboxName.Text) = "" Then
            MsgBox("Please Enter the Consignee Name", MsgBoxStyle.Information, Text)
            If TextboxName.Enabled = True Then TextboxName.Focus()
            Exit Function
        ElseIf Val(TextBoxCustomerName.Tag) = 0 Then
            MsgBox("Please Select the Customer Name", MsgBoxStyle.Information, Text)
            If TextBoxCustomerName.Enabled = True Then TextBoxCustomerName.Focus()
            Exit Function
        ElseIf Trim(TextBoxContactPerson.Text) = "" Then
            MsgBox("Please Enter the Contact Person ", MsgBoxStyle.Information, Text)
            If TextBoxContactPerson.Enabled = True Then TextBoxContactPerson.Focus()
            Exit Function
        Else
            Validate_ToSave = True
        End If
    End Function
    ''' <summary>
    ''' All toolbar actions are routed by the button's Tag string; the Alt shortcuts below feed
    ''' synthetic clicks into this same handler.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                Call Init()
                Call Enable_Disable_Controls(True)
                ' OpType is set after Init, because Init clears it.
                OpType = "New"
                Call ToolbarWhenAdd(tbrGeneral)
                TextboxName.Focus()
            Case "Edit"
                ' Edit keeps the record and ids already loaded by lookup and just unlocks the
                ' inputs.
                OpType = "Edit"
                Call Enable_Disable_Controls(True)
                Call ToolbarWhenAdd(tbrGeneral)
                If TextboxName.Enabled = True Then TextboxName.Focus()
            Case "Delete"

                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' Set only after the user confirms, so that Save takes its delete branch.
                OpType = "Delete"

                Call Save()
            Case "Exit"

                CloseButton_Click(sender, e)
            Case "Save"
                Call Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                Call Init()

            ' Mode is cleared first because Consignee_Help does nothing in New or Edit mode.
            Case "Help"
                OpType = ""
                Call Consignee_Help()
            Case "Print"
                Call print()

        End Select
    End Sub
    ''' <summary>
    ''' Prints the loaded consignee, or every consignee of the company when none is loaded, through
    ''' a stored procedure and an RDLC report shown in a viewer form.
    ''' </summary>
    Private Function print()
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then
            Exit Function
        End If
        Dim res1 As String
        Dim doc1 As New XmlDocument
        Dim objBS As New ELMEVEX.WovenServ.WovenService
        Dim param(0) As ELMEVEX.WovenServ.SqlParameter
        Dim p1 As New ELMEVEX.WovenServ.SqlParameter
        Dim dsReport As New DataSet
        Dim strCond, CompName, CompAddress As String

        ' A loaded record (nonzero Tag) narrows the report to that consignee, for example " and
        ' CO.Consignee_Id = 12"; otherwise only the company filter applies.
        If Val(TextboxName.Tag) <> 0 Then
            strCond = " and CO.Consignee_Id = " & Val(TextboxName.Tag)
        Else
            strCond = ""
        End If
        ' The filter is passed to the stored procedure as the single @STRCOND text parameter.
        strCond = strCond & "And CO.Company_Id = " & gblCompId

        p1.ParameterName = "@STRCOND"
        p1.DbType = ELMEVEX.WovenServ.DbType.String
        p1.Value = strCond
        param(0) = p1


        res1 = objBS.FillDatasetFromProcedure("USP_CONSIGNEE_MASTER_RDLCPRINT", param).OuterXml
        DS = GetDataSet(res1, "")

        ' An empty result set with no tables ends printing with a message.
        If DS.Tables.Count = 0 Then
            MsgBox("Records Not Found")
            Exit Function
        End If
        CompName = gblCompDet.Company
        ' The three company address lines are joined with commas, so a blank line still leaves its
        ' comma in place.
        CompAddress = gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3
        Dim ReportParameter1 As New Microsoft.Reporting.WinForms.ReportParameter
        ReportParameter1.Name = "CompanyName"
        ReportParameter1.Values.Add(CompName)

        Dim ReportParameter2 As New Microsoft.Reporting.WinForms.ReportParameter
        ReportParameter2.Name = "CompanyAddress"
        ReportParameter2.Values.Add(CompAddress)

        Dim objRes As New frmRDLCReportViewer
        Dim Path1 As String
        ' The report definition is loaded from an RDLC folder next to the running executable.
        Path1 = System.Windows.Forms.Application.StartupPath & "\RDLC\ConsigneeMasterPrint.rdlc"
        objRes.ReportViewer1.LocalReport.ReportPath = Path1
        Dim ReportParameterArr As New System.Collections.Generic.List(Of Microsoft.Reporting.WinForms.ReportParameter)
        ReportParameterArr.Add(ReportParameter1)
        ReportParameterArr.Add(ReportParameter2)
        ' The data source name must match the dataset name inside the report definition, or the
        ' report viewer cannot bind the table.
        objRes.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ConsigneeMasterDataset_USP_CONSIGNEE_MASTER_RDLCPRINT", DS.Tables(0)))
        objRes.ReportViewer1.LocalReport.SetParameters(ReportParameterArr)
        objRes.ShowInTaskbar = True
        objRes.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        objRes.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        objRes.ReportViewer1.ZoomPercent = 100
        objRes.ReportViewer1.RefreshReport()
        objRes.Show()

    End Function

    ''' <summary>
    ''' F2 or Enter in the name box opens the consignee lookup, which is skipped while in New or
    ''' Edit mode.
    ''' </summary>
    Private Sub TextboxName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then
            Call Consignee_Help()
        End If
    End Sub
    ''' <summary>
    ''' Blanking the name clears the consignee code and its Tag.
    ''' </summary>
    Private Sub TextboxName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyUp
        If Trim(TextboxName.Text) = "" Then
            TextboxName.Text = ""
            TextBoxCode.Text = ""
            TextBoxCode.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label opens the same consignee lookup as F2 does.
    ''' </summary>
    Private Sub LabelName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelName.Click
        Call Consignee_Help()

    End Sub

    ''' <summary>
    ''' Closes the form only after the user confirms.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        If MessageBox.Show(Trim(Global_StrCloseMessage), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' The form opens in browse mode with only the name box enabled.
    ''' </summary>
    Private Sub FormCustomerMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    ''' <summary>
    ''' Alt-key shortcuts fire the matching toolbar button, but only while that button is visible.
    ''' The mapping is N=0, E=1, D=2, S=4, C=5, X=7, H=8 and P=9.
    ''' </summary>
    Private Sub FormCustomerMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt = True Then
            Talt = 1
        Else
            Talt = 0
            ' Any key pressed without Alt ends here, so the shortcuts and the Enter handling below
            ' run only with Alt held.
            Exit Sub
        End If
        If Talt = 1 And e.KeyCode = Keys.N Then
            Dim obj As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, obj)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.E Then
            Dim obj As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, obj)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.C Then
            Dim obj As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, obj)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.D Then
            Dim obj As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, obj)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.P Then
            Dim obj As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, obj)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.X Then
            Dim obj As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, obj)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.S Then
            Dim obj As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, obj)
            End If
        End If
        If Talt = 1 And e.KeyCode = Keys.H Then
            Dim obj As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, obj)
            End If
        End If
        ' Because of the early exit above, this is reached only for Alt+Enter, which moves focus
        ' to the next control.
        If e.KeyCode = Keys.Return Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' A synthetic F2 press reuses the customer name box's key handler to open the customer lookup.
    ''' </summary>
    Private Sub LabelCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCustomer.Click
        Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextBoxCustomerName_KeyDown(sender, e1)
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the customer lookup, which only works in New or Edit mode.
    ''' </summary>
    Private Sub TextBoxCustomerName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomerName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then
            Call Customer_Help()
        End If
    End Sub
    ''' <summary>
    ''' Blanking the customer name clears both customer ids, so validation fails until a customer is
    ''' picked again.
    ''' </summary>
    Private Sub TextBoxCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomerName.KeyUp
        If Trim(TextBoxCustomerName.Text) = "" Then
            TextBoxCustomerName.Text = ""
            TextBoxCustomerName.Tag = ""
            TextBoxCustomerCode.Text = ""
            TextBoxCustomerCode.Tag = ""
        End If
    End Sub
End Class
End Namespace
