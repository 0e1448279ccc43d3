' Maintains supplier master records in a Windows form. A search fills the fields from an existing
' supplier, the toolbar or Alt shortcuts switch between browsing, adding, editing and deleting,
' and Save packs the fields into a one-row dataset sent to WovenServ.WovenService. The OpType
' field carries the current mode between handlers: empty while browsing, "New" or "Edit" while
' fields are open, and "Delete" just before a delete is saved. TextBoxCode.Tag holds the loaded
' Supplier_Id and TextBoxCode.Text holds its Supplier_Code; a blank Tag reads as 0 through Val and
' marks an unsaved record. Print runs a report procedure filtered by the loaded supplier and the
' company, then shows the result in an RDLC viewer.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Xml

Namespace ELMEVEX
Public Class FormSupplierMaster
    ''' <summary>
    ''' Current mode, read by Save and Supplier_Help; ClearText, Init, the toolbar handler and a
    ''' successful save or search set or reset it.
    ''' </summary>
    Private OpType As String
    ''' <summary>
    ''' Set to 1 while Alt is held during a key press, so the shortcut checks further down only fire
    ''' with Alt.
    ''' </summary>
    Private Talt As Integer

    ''' <summary>
    ''' Resets the form to its search state: ClearText disables every field, then only the name box
    ''' is re-enabled so a name can be typed and looked up.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        OpType = ""
        TextboxName.Enabled = True
        TextboxName.Focus()
    End Sub

    ''' <summary>
    ''' Empties each field's Text and Tag, restores the toolbar's load state, locks the fields and
    ''' ticks Active. Clearing TextBoxCode.Tag makes the next Save send Supplier_Id 0.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        TextboxName.Text = ""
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
        TextBoxTINNO.Text = ""
        TextBoxTINNO.Tag = ""
        TextBoxState.Text = ""
        TextBoxState.Tag = ""
        TextBoxCountry.Text = ""
        TextBoxCountry.Tag = ""
        TextBoxZipCode.Text = ""
        TextBoxZipCode.Tag = ""
        TextBoxPhone.Text = ""
        TextBoxPhone.Tag = ""
        TextBoxFax.Text = ""
        TextBoxFax.Tag = ""
        TextBoxEmailId.Text = ""
        TextBoxEmailId.Tag = ""

        Call ToolbarWhenLoad(tbrGeneral)
        Call Enable_Disable_Controls(False)
        ' Button 9 is the one the Alt+P shortcut presses, so it stays reachable after the toolbar
        ' reset.
        tbrGeneral.Buttons(9).Visible = True

        ' With Active ticked by default, the next search also looks among active suppliers.
        CheckBoxActive.Checked = True

        ' The lock above disables the name box, so focus only moves here when a caller has already
        ' re-enabled it.
        If (TextboxName.Enabled = True) Then
            TextboxName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Locks or unlocks the editable fields together; TextBoxCode is never touched, so the supplier
    ''' code is not typed by hand here.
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
        TextBoxZipCode.Enabled = Enable
        TextBoxPhone.Enabled = Enable
        TextBoxFax.Enabled = Enable
        TextBoxEmailId.Enabled = Enable

    End Sub
    ''' <summary>
    ''' Dispatches on the clicked button's Tag string, and the keyboard shortcuts reach the same
    ''' actions by passing a toolbar button through here.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' Add clears first, so the Tag id is blank and Save sends Supplier_Id 0.
                Call ClearText()
                Call Enable_Disable_Controls(True)
                OpType = "New"
                Call ToolbarWhenAdd(tbrGeneral)
                TextboxName.Focus()
            Case "Edit"
                ' Edit keeps the loaded values and TextBoxCode.Tag, so Save sends the existing
                ' Supplier_Id.
                OpType = "Edit"
                Call Enable_Disable_Controls(True)
                Call ToolbarWhenAdd(tbrGeneral)
                If (TextboxName.Enabled = True) Then
                    TextboxName.Focus()
                End If

            Case "Delete"
                ' A No answer leaves OpType unchanged and nothing is sent.
                If (MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then
                    Exit Sub
                End If
                OpType = "Delete"
                ' Save still runs its name check, so a delete needs a supplier name on screen.
                Call Save()

            Case "Exit"
                Call CloseButton_Click(sender, e)

            Case "Save"
                Call Save()

            Case "Mode"
                ' Cancel asks first, then Init drops any unsaved input and returns to search.
                If (MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then
                    Exit Sub
                End If
                Call Init()

            Case "Help"
                ' OpType is cleared first because Supplier_Help refuses to search while it is New
                ' or Edit.
                OpType = ""
                Call Supplier_Help()

            Case "Print"
                Me.print()
        End Select
    End Sub

    ''' <summary>
    ''' Builds a filter string for the report procedure and runs it through the web service. It then
    ''' binds the first returned table to the RDLC viewer, passing the company name and address as
    ''' parameters.
    ''' </summary>
    Private Function print()
        If (MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then Exit Function
        Dim objSelect As XmlDocument = New XmlDocument
        Dim objBase As WovenServ.WovenService = New WovenServ.WovenService
        Dim objParamc() As WovenServ.SqlParameter
        Dim sqlParam As New WovenServ.SqlParameter
        Dim sqlParam2 As New WovenServ.SqlParameter
        Dim DsReport As New DataSet
        Dim strCond As String
        Dim CompanyName As String
        Dim CompanyAddress As String
        ' With a supplier loaded, the filter narrows the report to that Supplier_Id; with none
        ' loaded, Val of the blank Tag is 0 and only the company filter applies.
        If Val(TextBoxCode.Tag) <> 0 Then
            strCond = " and Supplier_Id = " & Val(TextBoxCode.Tag)
        Else
            strCond = ""
        End If
        strCond = strCond & "And Company_Id = " & gblCompId

        sqlParam.ParameterName = "@STRCOND"
        sqlParam.DbType = WovenServ.DbType.String
        sqlParam.Value = strCond
        objParamc = New WovenServ.SqlParameter() {sqlParam}
        ' The procedure's XML result is turned back into a dataset; zero tables means there is
        ' nothing to print.
        Dim strHead As String = objBase.FillDatasetFromProcedure("USP_SUPPLIER_MASTER_RDLCPRINT", objParamc).OuterXml
        DS = GetDataSet(strHead, "")

        If DS.Tables.Count = 0 Then
            MsgBox("No Record Found")
            Exit Function
        End If
        CompanyName = gblCompDet.Company
        ' Address lines are joined with commas even when some are blank, e.g. "A", "" and "C" give
        ' "A,,C".
        CompanyAddress = gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3

        Dim rparamComp As New Microsoft.Reporting.WinForms.ReportParameter()
        rparamComp.Name = "CompanyName"
        rparamComp.Values.Add(CompanyName)
        Dim rparamadd As New Microsoft.Reporting.WinForms.ReportParameter()
        rparamadd.Name = "CompanyAddress"
        rparamadd.Values.Add(CompanyAddress)

        Dim ViewerRDLC As New frmRDLCReportViewer

        Dim RDLCPath As String = Application.StartupPath & "\RDLC\SupplierMasterPrint.rdlc"
        ViewerRDLC.ReportViewer1.LocalReport.ReportPath = RDLCPath

        Dim MasterPrint As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
        MasterPrint.Add(rparamComp)
        MasterPrint.Add(rparamadd)

        ' The data source name has to match the dataset name defined inside
        ' SupplierMasterPrint.rdlc, or the report finds no data.
        ViewerRDLC.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("SupplierMasterPrint_USP_SUPPLIER_MASTER_RDLCPRINT", DS.Tables(0)))
        ' Parameters are set before RefreshReport so the first render already has them.
        ViewerRDLC.ReportViewer1.LocalReport.SetParameters(MasterPrint)
        ViewerRDLC.ShowInTaskbar = True
        ViewerRDLC.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ViewerRDLC.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        ViewerRDLC.ReportViewer1.ZoomPercent = 100
        ViewerRDLC.ReportViewer1.RefreshReport()
        ViewerRDLC.Show()
    End Function

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Closing needs a Yes to the confirmation message; No leaves the form open.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub FormSupplierMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Running Init on load puts the form straight into its search state.
        Me.Init()
    End Sub
    Private Sub FormSupplierMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Without Alt, Enter moves to the next control like Tab, except in the name box, where
        ' Enter opens the supplier search instead. The handler then stops, so no shortcut below
        ' can fire.
        If (e.Alt = True) Then
            Talt = 1
        Else
            Talt = 0
            If (e.KeyCode = Keys.Enter) And Not TextboxName.Focused Then
                SendKeys.Send("{TAB}")
            End If
            Exit Sub
        End If

        'N - NEW
        If Talt = 1 And e.KeyCode = Keys.N Then
            ' Each shortcut wraps a fixed toolbar button index in click arguments and sends it to
            ' the toolbar handler, which acts on that button's Tag. A hidden button is skipped, so
            ' a shortcut cannot perform an action the current toolbar state hides.
            Dim blank = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, blank)
            End If
        End If

        'E - Edit
        If Talt = 1 And e.KeyCode = Keys.E Then
            Dim blank = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, blank)
            End If
        End If

        'C - CANCEL
        If Talt = 1 And e.KeyCode = Keys.C Then
            Dim blank = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, blank)
            End If
        End If

        'D - DELETE
        If Talt = 1 And e.KeyCode = Keys.D Then
            Dim blank = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, blank)
            End If
        End If

        'P - PRINT
        If Talt = 1 And e.KeyCode = Keys.P Then
            Dim blank = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, blank)
            End If
        End If

        'X - Exit
        If Talt = 1 And e.KeyCode = Keys.X Then
            Dim blank = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, blank)
            End If
        End If

        'S - Save
        If Talt = 1 And e.KeyCode = Keys.S Then
            Dim blank = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, blank)
            End If
        End If

        'H - Search
        If Talt = 1 And e.KeyCode = Keys.H Then
            Dim blank = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then
                Call tbrGeneral_ButtonClick(sender, blank)
            End If
        End If
        ' This line is reached only with Alt held, so Alt+Enter also advances focus.
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' F2 or Enter in the name box opens the supplier search, seeded with the typed text.
    ''' </summary>
    Private Sub TextboxName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Supplier_Help()
        End If
    End Sub
    Private Sub TextboxName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyUp

        ' Whitespace-only input is emptied, and the box's Tag is cleared with it.
        If Trim(TextboxName.Text) = "" Then
            TextboxName.Text = ""
            TextboxName.Tag = ""
        End If

    End Sub

    Private Sub LabelName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelName.Click
        ' Clicking the label fakes an F2 key press, so it opens the same search.
        Dim k As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextboxName_KeyDown(sender, k)
    End Sub

    ''' <summary>
    ''' Only the supplier name is required; on failure the function ends without a return value,
    ''' which reads as False.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextboxName.Text) = "" Then
            MsgBox("Please Enter the Supplier Name ", MsgBoxStyle.Critical, Me.Text)
            If TextboxName.Enabled = True Then TextboxName.Focus()
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Packs the form into a one-row ELMEVEX_SUPPLIER_MST table with an OpType column and sends it
    ''' as XML to SupplierSave. It then reads the returned string: for New or Edit, a nonzero value
    ''' is the saved Supplier_Id; for any other OpType, a positive value means the record was
    ''' deleted.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function

        Dim Ds As New DataSet("ELMEVEX_SUPPLIER_MST")

        ' The AppStarting cursor marks the call as in progress; each exit path below restores
        ' Default.
        Me.Cursor = Cursors.AppStarting
        Dim Dt As DataTable = New DataTable("ELMEVEX_SUPPLIER_MST")
        With Dt
            .Columns.Add("Supplier_Id", Type.GetType("System.Int64"))
            .Columns.Add("Supplier_Name", Type.GetType("System.String"))
            .Columns.Add("Supplier_Code", Type.GetType("System.Int64"))
            .Columns.Add("Contact_Person", Type.GetType("System.String"))
            .Columns.Add("Address1", Type.GetType("System.String"))
            .Columns.Add("Address2", Type.GetType("System.String"))
            .Columns.Add("Area_Code", Type.GetType("System.String"))
            .Columns.Add("City", Type.GetType("System.String"))
            .Columns.Add("Zip_Code", Type.GetType("System.String"))
            .Columns.Add("State", Type.GetType("System.String"))
            .Columns.Add("Country", Type.GetType("System.String"))
            .Columns.Add("Phone", Type.GetType("System.String"))
            .Columns.Add("Fax", Type.GetType("System.String"))
            .Columns.Add("EmailId", Type.GetType("System.String"))
            .Columns.Add("TIN_No", Type.GetType("System.String"))

            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("Company_Id", Type.GetType("System.Int64"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim dRow As DataRow
        dRow = Dt.NewRow
        ' A blank Tag gives 0, e.g. a new record sends Supplier_Id 0 and Supplier_Code 0 from the
        ' empty code box.
        dRow("Supplier_Id") = Val((TextBoxCode.Tag))
        dRow("Supplier_Name") = Trim(TextboxName.Text)
        dRow("Supplier_Code") = Val(TextBoxCode.Text)
        dRow("Contact_Person") = Trim(TextBoxContactPerson.Text)
        dRow("Address1") = Trim(TextBoxAddress1.Text)
        dRow("Address2") = Trim(TextBoxAddress2.Text)
        dRow("Area_Code") = Trim(TextBoxAreaCode.Text)
        dRow("City") = Trim(TextBoxCity.Text)
        dRow("Zip_Code") = Trim(TextBoxZipCode.Text)
        dRow("State") = Trim(TextBoxState.Text)
        dRow("Country") = Trim(TextBoxCountry.Text)
        dRow("Phone") = Trim(TextBoxPhone.Text)
        dRow("Fax") = Trim(TextBoxFax.Text)
        dRow("EmailId") = Trim(TextBoxEmailId.Text)
        dRow("TIN_No") = Trim(TextBoxTINNO.Text)

        ' The creator and modifier columns both carry the current user and today's date on every
        ' save.
        dRow("Created_By") = gblUserId
        dRow("Created_Date") = DtToYMD(Today)
        dRow("Modify_By") = gblUserId
        dRow("Modify_Date") = DtToYMD(Today)
        dRow("Active") = Trim(IIf(CheckBoxActive.Checked = True, "Y", "N"))
        dRow("Company_Id") = gblCompId
        ' The same SupplierSave call serves every mode; OpType in the row is the only thing
        ' telling them apart.
        dRow("OpType") = OpType
        Dt.Rows.Add(dRow)

        Ds.Tables.Add(Dt)

        Dim ObjWoven As New WovenServ.WovenService
        Dim Ret As String
        Try
            Ret = ObjWoven.SupplierSave(GetXMLDoc(Ds))
            ' A blank reply is treated as 1, which counts as success in both result branches
            ' below.
            If Trim(Ret) = "" Then
                Ret = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        End Try

        ' Any OpType other than New or Edit, including an empty one, takes the delete-result
        ' branch.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(Ret) <> 0 Then
                If OpType = "New" Then
                    ' Only a new record takes the returned id into the Tag, because RetriveCode
                    ' looks the code up by Tag.
                    TextBoxCode.Tag = Val(Ret)
                End If
                Me.Cursor = Cursors.Default
                ' The code is fetched before the message, so it is visible while Record Saved is
                ' open; Init then clears the whole form.
                Call RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Call Init()
            Else
                ' A reply whose Val is 0 and that contains 50001 is shown as a duplicate name; any
                ' other such text is shown as the error itself.
                If InStr(Ret, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Name Already Exists", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
                End If
                Me.Cursor = Cursors.Default
                If TextboxName.Enabled = True Then
                    TextboxName.Focus()
                End If
                Exit Function
            End If
        Else
            If Val(Ret) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Call ClearText()
                Exit Function
            Else
                ' A zero or non-numeric reply is reported with the shared transaction-found
                ' message.
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
        End If

        ' Reached only after a successful New or Edit, since every other path exits above.
        ObjWoven.Dispose()
        OpType = ""
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Reads Supplier_Code for the Supplier_Id in TextBoxCode.Tag and puts it in the code box. No
    ''' row, no table or any error leaves the box as it was, because exceptions are swallowed.
    ''' </summary>
    Private Sub RetriveCode()
        'To retrive Supplier Code Created for New Record
        Dim StrQRY As String
        Dim Ret As String
        Dim ObjBase As New WovenServ.WovenService
        Dim GetDs As New DataSet
        Try
            ' The id goes through Val, so the query always gets a number.
            StrQRY = "Select Supplier_Code from ELMEVEX_SUPPLIER_MST where Supplier_Id=" & Val(TextBoxCode.Tag)
            Ret = ObjBase.ExecuteQuery(Trim(StrQRY)).OuterXml
            GetDs = GetDataSet(Ret, "")
            If GetDs Is Nothing Then Exit Sub
            If GetDs.Tables(0).Rows.Count = 0 Then Exit Sub

            If GetDs.Tables.Count > 0 Then
                TextBoxCode.Text = Trim(GetDs.Tables(0).Rows(0).Item("Supplier_Code"))
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the shared supplier search, filtered by the Active box and the current company and
    ''' seeded with the name text. When a supplier is picked, it loads every field, locks them and
    ''' sets the toolbar for edit or delete.
    ''' </summary>
    Private Sub Supplier_Help()

        ' During New or Edit, Enter in the name box must not replace unsaved input with a search
        ' result.
        If OpType = "New" Or OpType = "Edit" Then
            Exit Sub
        End If
        Dim strSearch As String = ""
        Dim gblSearch As New clsGblSearch
        Dim ClsSupplier As New clsGblSearch.ELMEVEX_SupplierType
        Try
            ' A ticked Active box searches active suppliers; an unticked one searches only
            ' inactive ones.
            strSearch = " And Active =" & Trim(IIf(CheckBoxActive.Checked = True, "'Y'", "'N'"))
            strSearch = strSearch & "And Company_Id = " & gblCompId
            ClsSupplier = gblSearch.ELMEVEX_SupplierHelp(Trim(TextboxName.Text), strSearch)
            If ClsSupplier.Ret = True Then
                TextboxName.Text = Trim(ClsSupplier.Supplier_Name)
                TextBoxCode.Tag = Val(ClsSupplier.Supplier_Id)
                TextBoxCode.Text = Trim(ClsSupplier.Supplier_Code)

                TextBoxContactPerson.Text = Trim(ClsSupplier.Contact_Person)
                TextBoxAddress1.Text = Trim(ClsSupplier.Address1)
                TextBoxAddress2.Text = Trim(ClsSupplier.Address2)
                TextBoxAreaCode.Text = Trim(ClsSupplier.Area_Code)
                TextBoxZipCode.Text = Trim(ClsSupplier.Zip_Code)
                TextBoxCity.Text = Trim(ClsSupplier.City)
                TextBoxState.Text = Trim(ClsSupplier.State)
                TextBoxCountry.Text = Trim(ClsSupplier.Country)
                TextBoxPhone.Text = Trim(ClsSupplier.Phone)
                TextBoxFax.Text = Trim(ClsSupplier.Fax)
                TextBoxEmailId.Text = Trim(ClsSupplier.EmailId)
                TextBoxTINNO.Text = Trim(ClsSupplier.TIN_No)

                ' Trim turns the Boolean into text and Option Strict Off converts it back, so the
                ' box ticks exactly when Active is Y.
                CheckBoxActive.Checked = Trim(IIf(ClsSupplier.Active = "Y", True, False))

                Call ToolbarWhenEditOrDelete(tbrGeneral)
                Call Enable_Disable_Controls(False)
                ' Returns to browse mode, so Edit or Delete can be chosen next.
                OpType = ""
            End If
        Catch ex As Exception
            ' Search errors are shown as a warning and the search ends there.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
    End Sub

End Class
End Namespace
