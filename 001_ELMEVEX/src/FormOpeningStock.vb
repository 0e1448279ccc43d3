' Maintains the list of terms and conditions for a company: one header row tied to a company, plus
' numbered text lines held in a spreadsheet grid. The toolbar buttons and function keys set the
' Optype mode field. Save, the terms lookup and row editing all read Optype to decide what they
' may do. Save checks the company and the selected grid rows, then builds a header table and a
' detail table in one DataSet. It sends that DataSet as XML to the web service and reads the
' returned string as either a new id or an error message. A terms lookup fills the company and
' terms ids into the Tag properties of the company box and label, then reloads the grid rows for
' that company.
Namespace ELMEVEX
Public Class FormOpeningStock
    ''' <summary>
    ''' Current mode. An empty string means browsing, and "New", "Edit" or "Delete" are set by the
    ''' toolbar. Empty or browse mode blocks row insert and delete, while "New" or "Edit" blocks the
    ''' terms lookup. The value is also written into the OpType column of every saved row.
    ''' </summary>
    Dim Optype As String
    Public CryXmlPath As String = "C:\xmldata"
    'Grid Const
    Const COLSel As Integer = 1
    Const COLTc As Integer = 2

#Region "UserDefinedFunction"

    ''' <summary>
    ''' Returns the form to browse mode. It runs on load, after a successful save, and when Mode is
    ''' confirmed. It enables the company box, unlike Add, which leaves it disabled.
    ''' </summary>
    Private Sub Init()
        ClearText()
        TextboxCompanyName.Enabled = True
        Optype = ""
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    ''' <summary>
    ''' Setting MaxRows to 0 and then to 12 discards every cell, leaving 12 blank rows. The terms id
    ''' in LabelCompanyName.Tag is not reset here; the company box KeyUp handler clears it when the
    ''' box is emptied.
    ''' </summary>
    Private Sub ClearText()
        Optype = ""
        TextboxCompanyName.Text = ""
        TextboxCompanyName.Tag = ""
        GridDetails.MaxRows = 0

        GridDetails.MaxRows = 12
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

        TextboxCompanyName.Enabled = Enable
        GridDetails.Enabled = Enable
    End Sub

    ''' <summary>
    ''' Both checks must pass before anything is built, so a failed check returns without calling
    ''' the service. The header id comes from LabelCompanyName.Tag, and the company id comes from
    ''' TextboxCompanyName.Tag. Both go through Val, so an empty tag is sent as 0.
    ''' </summary>
    Private Function Save()
        ' Validates the text box values and calls class save using datasets.
        If Validate_ToSave() = False Then
            Exit Function
        End If

        If GridValidation() = False Then
            Exit Function
        End If
        'Declaration
        Dim MainDataset As New DataSet           'To Save the control and Grid value
        Dim doc As New System.Xml.XmlDocument    'Creating the XML file
        Dim WovenServe As New ELMEVEX.WovenServ.WovenService
        Dim DsString As String
        Dim Dt As DataTable 'DataTable Created to Hold the Header value
        Dim Row As DataRow   'Create New Rows 
        Dim RowIndex As Long  'Current Row Of the Grid
        Dim Ival As Long

        Me.Cursor = Cursors.WaitCursor

        ' The header table always holds exactly one row, stamped with the current user and today's
        ' date for both the created and modified columns.
        Dt = New DataTable("ELMEVEX_TermsAndCondition_Header_MST")
        'Declaration
        With Dt
            .Columns.Add("TermsAndCondition_Id", Type.GetType("System.Int32"))
            .Columns.Add("Company_Id", Type.GetType("System.Int32"))
            .Columns.Add("Created_by", Type.GetType("System.Int32"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_by", Type.GetType("System.Int32"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        Row = Dt.NewRow
        Row("TermsAndCondition_Id") = Val(LabelCompanyName.Tag)
        Row("Company_Id") = Val(TextboxCompanyName.Tag)
        Row("Created_By") = gblUserId
        Row("Created_Date") = DtToYMD(Today)
        Row("Modify_by") = gblUserId
        Row("Modify_Date") = DtToYMD(Today)
        Row("OpType") = Trim(Optype)
        Dt.Rows.Add(Row)
        MainDataset.Tables.Add(Dt)


        Dt = New DataTable("ELMEVEX_TermsAndCondition_Detail_MST")
        'Declaration
        With Dt
            .Columns.Add("TermsAndCondition_Id", Type.GetType("System.Int32"))
            .Columns.Add("Slno", Type.GetType("System.Int32"))
            .Columns.Add("TermsAndConditions", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        ' Only rows whose COLSel value is non-zero become detail rows. Slno is the grid row
        ' number, not a running count, so selecting rows 2 and 5 saves Slno 2 and 5.
        With GridDetails
            For RowIndex = 1 To GridDetails.MaxRows
                .Row = RowIndex
                .Col = COLSel
                If Val(.Value) = 0 Then GoTo NxtRow
                Row = Dt.NewRow
                Ival = Ival + 1
                .Row = RowIndex
                Row("TermsAndCondition_Id") = Val(LabelCompanyName.Tag)
                Row("Slno") = RowIndex
                .Col = COLTc
                Row("TermsAndConditions") = Trim(.Text)
                Row("OpType") = Trim(Optype)
                Dt.Rows.Add(Row)
NxtRow:
            Next
        End With
        MainDataset.Tables.Add(Dt)

        WovenServe = New ELMEVEX.WovenServ.WovenService
        Try
            ' The service returns a string. A non-zero Val means success, and in New mode that
            ' number becomes the terms id; for example, "57" sets LabelCompanyName.Tag to 57. Any
            ' text whose Val is 0 is shown as an error, and the form stays in its mode.
            DsString = WovenServe.TermsandConditionSave(GetXMLDoc(MainDataset))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        Me.Cursor = Cursors.Default

        'Check whether the Save is successful or not

        If Val(DsString) <> 0 Then
            If Optype = "New" Then
                LabelCompanyName.Tag = Val(DsString)
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()

        Else
            MsgBox(DsString, MsgBoxStyle.Critical, Me.Text)
        End If

    End Function

    ''' <summary>
    ''' Asks for confirmation, then sends the terms id taken from LabelCompanyName.Tag. An empty
    ''' return string counts as success and clears the form; any other return is shown as an error.
    ''' </summary>
    Private Sub Delete()
        Dim RetVal As String
        'Asking for confirmation
        If MsgBox("Are You sure to Delete (Y/N)?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.AppStarting
        Dim WovenServe As New ELMEVEX.WovenServ.WovenService
        Try
            RetVal = WovenServe.TermsAndConditionDelete(Val(LabelCompanyName.Tag))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        If RetVal = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            ClearText()
        Else
            MsgBox(RetVal, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns False, the default for an unassigned Boolean function result, when the company name
    ''' is blank. Focus is only moved when the box is enabled, and Add and Edit both disable it.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        'Check whether the coloum is empty along with the focus. 
        If Trim(TextboxCompanyName.Text) = "" Then
            MsgBox("Please Enter the Company Name ", MsgBoxStyle.Critical, Me.Text)
            If TextboxCompanyName.Enabled = True Then TextboxCompanyName.Focus()
        Else
            Validate_ToSave = True
        End If

    End Function

    ''' <summary>
    ''' Reads the COLSel flag through .Text, while Save reads it through .Value. Each selected row
    ''' must have non-blank terms text. The first blank one stops the check and makes that cell
    ''' active. The result is True only if at least one selected row was found.
    ''' </summary>
    Private Function GridValidation() As Boolean
        Dim Row As Integer  'To Locate the Current Row of the Grid
        Dim Chk As Boolean = False

        If GridDetails.MaxRows = 0 Then
            MsgBox("Please Select Atleast One Row", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If

        With GridDetails

            For Row = 1 To .MaxRows
                .Row = Row
                .Col = COLSel
                If Val(.Text) = 0 Then GoTo NxtRow
                Chk = True

                .Col = COLTc
                If Trim(.Text) = "" Then
                    MsgBox("Enter Terms & Conditions", MsgBoxStyle.Critical, Me.Text)
                    GridDetails.SetActiveCell(COLTc, Row)
                    GridDetails.Focus()
                    Exit Function
                End If
NxtRow:
            Next
        End With

        If Chk = False Then
            MsgBox("Please Select Atleast One Row", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If

        GridValidation = Chk

    End Function

    ''' <summary>
    ''' Runs only in browse mode, so it is ignored during New and Edit. The trimmed company text is
    ''' passed as the search key. On a hit, it stores the company and terms ids in the two tags and
    ''' loads the grid by company id. It then switches the toolbar to its edit/delete state and
    ''' locks the controls until Edit is pressed.
    ''' </summary>
    Private Sub TermsAndCondition_Help()
        If Optype = "New" Or Optype = "Edit" Then Exit Sub
        Dim SearchStr As String = ""
        Dim clsGblSearch As New clsGblSearch
        Dim Data As New clsGblSearch.ELMEVEX_TermsAndConditionType

        'Filters the Data Based on the Condition
        Try
            'Gets data from the gbl class object type
            Data = clsGblSearch.ELMEVEX_TermsAndConditionHelp((Trim(TextboxCompanyName.Text)), SearchStr, "")

            'Checks whether the class object is empty or not
            If Data.Ret = True Then

                'Assign The datas to the Respective fields
                TextboxCompanyName.Tag = Val(Data.Company_Id)
                TextboxCompanyName.Text = Trim(Data.company_Name)
                LabelCompanyName.Tag = Val(Data.TermsAndCondition_Id)


                'Based on the company id we retrieve the records from the table
                If Val(TextboxCompanyName.Tag) <> 0 Then
                    GridDs_Retrieve(Val(TextboxCompanyName.Tag))
                End If
                ToolbarWhenEditOrDelete(tbrGeneral)
                Enable_Disable_Controls(False)
                Optype = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Looks up a company from the typed text and fills in its name and id. It is reached by Enter
    ''' or F2 in the company box, and by a label click in New mode.
    ''' </summary>
    Private Sub Company_Help()

        Dim SearchStr As String = ""
        Dim clsGblSearch As New clsGblSearch
        Dim Data As New clsGblSearch.ELMEVEX_CompanyType

        Try
            Data = clsGblSearch.ELMEVEX_CompanyHelp(Trim(TextboxCompanyName.Text), SearchStr)
            If Data.Ret = True Then
                TextboxCompanyName.Text = Trim(Data.Company_Name)
                TextboxCompanyName.Tag = Val(Data.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Queries the header by the id held in TextboxCompanyName.Tag and writes that id into the
    ''' company box. Any exception is caught and discarded without a message.
    ''' </summary>
    Private Sub DispPO()
        Dim sqlstr, rstring As String
        Dim WovenServe As New ELMEVEX.WovenServ.WovenService
        Dim Ds As New Data.DataSet

        Try
            sqlstr = "Select TermsAndCondition_Id from ELMEVEX_TermsAndCondition_Header_MST where TermsAndCondition_Id=" & Val(TextboxCompanyName.Tag)
            rstring = WovenServe.ExecuteQuery(Trim(sqlstr)).OuterXml
            Ds = GetDataSet(rstring, "")
            If Ds.Tables.Count > 0 Then TextboxCompanyName.Text = Trim(Ds.Tables(0).Rows(0).Item("TermsAndCondition_Id"))

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Joins the header and detail tables on the terms id and filters them by company. When no rows
    ''' come back, it jumps to EXEC_END, so the grid keeps whatever it already shows.
    ''' </summary>
    Private Function GridDs_Retrieve(ByVal Company_Id As Long)
        Dim SqlStr As String
        Dim rString As String
        Dim RDS As DataSet
        Dim WovenServ As New ELMEVEX.WovenServ.WovenService

        SqlStr = " SELECT TCD.TERMSANDCONDITIONS FROM ELMEVEX_TERMSANDCONDITION_HEADER_MST AS TCH,ELMEVEX_TERMSANDCONDITION_DETAIL_MST AS TCD WHERE TCH.TERMSANDCONDITION_ID = TCD.TERMSANDCONDITION_ID and Company_Id = " & Company_Id
        Try
            rString = WovenServ.ExecuteQuery(SqlStr).OuterXml
            RDS = GetDataSet(rString, "")
            If RDS.Tables(0).Rows.Count = 0 Then GoTo EXEC_END
            GridRetrieve(RDS)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
EXEC_END:
    End Function

    ''' <summary>
    ''' Sizes the grid to exactly the number of returned rows and marks each one with COLSel = 1.
    ''' This means a later Edit and Save sends all loaded lines unless the user clears some of them.
    ''' Tables(COLSel - 1) evaluates to Tables(0).
    ''' </summary>
    Private Sub GridRetrieve(ByVal TermsAndConditionDs As DataSet)

        GridDetails.MaxRows = 0
        Try

            GridDetails.MaxRows = TermsAndConditionDs.Tables(0).Rows.Count
            If TermsAndConditionDs.Tables(0).Rows.Count < 1 Then
                MsgBox("Record Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If


            For I As Integer = 0 To TermsAndConditionDs.Tables(0).Rows.Count - 1
                With GridDetails
                    .MaxRows = TermsAndConditionDs.Tables(0).Rows.Count
                    .Row = I + 1
                    .Col = COLSel
                    .Text = 1
                    .Row = I + 1
                    .Col = COLTc
                    .Text = Trim(TermsAndConditionDs.Tables(COLSel - 1).Rows(I).Item("TERMSANDCONDITIONS"))
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the company name and id from a company id. If no row matches, the fields are left
    ''' unchanged.
    ''' </summary>
    Private Sub Company_Retrieve(ByVal Company_Id As Integer)
        Dim SqlStr As String
        Dim rString As String
        Dim RDS As DataSet
        Dim WovenServ As New ELMEVEX.WovenServ.WovenService

        SqlStr = " select Company_Id,Company_Name  from ELMEVEX_COMPANY_MST where 1=1 and Company_Id = " & Company_Id

        Try
            rString = WovenServ.ExecuteQuery(SqlStr).OuterXml
            RDS = GetDataSet(rString, "")

            If RDS.Tables(0).Rows.Count <> 0 Then
                TextboxCompanyName.Tag = Val(RDS.Tables(0).Rows(0).Item("Company_Id"))
                TextboxCompanyName.Text = Trim(RDS.Tables(0).Rows(0).Item("Company_Name"))

            Else
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


#End Region

#Region "Event"

    ''' <summary>
    ''' Dispatches on the Tag of the clicked button. Add clears the form, sets New and disables the
    ''' company box, so a company is then chosen through the label click. Edit keeps the loaded data
    ''' and only unlocks the controls. Delete sets the mode before calling Delete. Exit clears the
    ''' form and then closes it. Mode discards the current work only after a Yes answer.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        'Action based upon the toolbar button
        With e.Button
            Select Case .Tag
                Case "Add"
                    ClearText()
                    Enable_Disable_Controls(True)
                    TextboxCompanyName.Focus()
                    Optype = "New"
                    TextboxCompanyName.Enabled = False
                    ToolbarWhenAdd(tbrGeneral)
                Case "Edit"
                    Optype = "Edit"
                    Enable_Disable_Controls(True)
                    TextboxCompanyName.Enabled = False
                    ToolbarWhenAdd(tbrGeneral)
                Case "Delete"
                    Optype = "Delete"
                    Delete()
                Case "Exit"
                    ClearText()
                    CloseButton_Click(sender, e)

                Case "Save"
                    Save()
                Case "Mode"
                    If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                    Init()
                Case "Help"
                    Optype = ""
                    TermsAndCondition_Help()
            End Select

        End With

    End Sub
    ''' <summary>
    ''' Maps function keys to toolbar button indexes: F2 to 0, F3 to 1, F5 to 5, F6 to 2, F7 to 9,
    ''' F8 to 7, F9 to 4 and F12 to 8. A key fires only when its button is visible. F7 also requires
    ''' more than 9 buttons to exist, so a shorter toolbar cannot index past its end. Enter is
    ''' turned into Tab to move between fields.
    ''' </summary>
    Private Sub FormTermsAndConditionMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim T As New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(0))
            If Me.tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, T)

        End If
        If e.KeyCode = Keys.F3 Then
            Dim T As New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(1))
            If Me.tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, T)

        End If
        If e.KeyCode = Keys.F5 Then
            Dim T As New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(5))
            If Me.tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, T)

        End If
        If e.KeyCode = Keys.F6 Then
            Dim T As New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(2))
            If Me.tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, T)

        End If
        If e.KeyCode = Keys.F7 AndAlso Me.tbrGeneral.Buttons.Count > 9 Then
            Dim T As New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(9))
            If Me.tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(sender, T)

        End If
        If e.KeyCode = Keys.F8 Then
            Dim T As New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(7))
            If Me.tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, T)

        End If
        If e.KeyCode = Keys.F9 Then
            Dim T As New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(4))
            If Me.tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, T)

        End If
        If e.KeyCode = Keys.F12 Then
            Dim T As New ToolBarButtonClickEventArgs(Me.tbrGeneral.Buttons(8))
            If Me.tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, T)
        End If
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")

        End If
    End Sub
    ''' <summary>
    ''' When the box is emptied, both ids are cleared, so a later save or delete sends 0 instead of
    ''' the previously loaded ids.
    ''' </summary>
    Private Sub TextboxCompanyName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxCompanyName.KeyUp
        If Trim(TextboxCompanyName.Text) = "" Then
            TextboxCompanyName.Text = ""
            TextboxCompanyName.Tag = ""
            LabelCompanyName.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Enter or F2 opens the company lookup.
    ''' </summary>
    Private Sub TextboxCompanyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxCompanyName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then

            Company_Help()

        End If
    End Sub
    ''' <summary>
    ''' Forwards toolbar key presses to the form handler, so the function keys still work while the
    ''' toolbar has focus.
    ''' </summary>
    Private Sub tbrGeneral_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbrGeneral.KeyDown
        FormTermsAndConditionMaster_KeyDown(sender, e)
    End Sub
    ''' <summary>
    ''' In New mode, simulates F2 on the company box to pick a company. Otherwise it opens the terms
    ''' lookup, which itself does nothing in Edit mode.
    ''' </summary>
    Private Sub LabelCompanyName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCompanyName.Click
        If Optype = "New" Then

            Dim kEnter As New System.Windows.Forms.KeyEventArgs(Keys.F2)
            TextboxCompanyName_KeyDown(sender, kEnter)

        Else

            TermsAndCondition_Help()

        End If
    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub FormTermsAndConditionMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    ''' <summary>
    ''' When the terms cell of the active row is left empty, the row's COLSel flag is reset to 0, so
    ''' Save and GridValidation skip that row.
    ''' </summary>
    Private Sub GridDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyUpEvent) Handles GridDetails.KeyUpEvent
        With GridDetails
            Select Case .ActiveCol
                Case COLTc
                    .Row = .ActiveRow
                    .Col = COLTc
                    If Len(.Text) = 0 Then
                        .Text = ""
                        .CellTag = ""
                        .Col = COLSel
                        .Text = Val(0)
                    End If
                Case Else
            End Select

        End With
    End Sub

    ''' <summary>
    ''' If the terms cell already holds text when a key goes down, the row's COLSel flag is set to
    ''' 1. Together with the KeyUp handler, this keeps the flag in step with whether the row has
    ''' text.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        With GridDetails
            Select Case .ActiveCol
                Case COLTc
                    .Row = .ActiveRow
                    .Col = COLTc
                    If Len(.Text) > 0 Then
                        .Col = COLSel
                        .Text = Val(1)
                    End If
                Case Else
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Inserts a blank row below the active grid row.
    ''' </summary>
    Private Sub ButtonRowAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRowAdd.Click
        RowsManipulate(GridDetails.ActiveRow)
    End Sub

    ''' <summary>
    ''' Does nothing in browse mode. The delete path removes the active row through Delete_Row and
    ''' shrinks MaxRows by one. The add path grows MaxRows by one and inserts a blank row below the
    ''' active row; for example, with row 3 active in 12 rows, the grid ends with 13 rows and the
    ''' new one at row 4.
    ''' </summary>
    Private Sub RowsManipulate(ByVal lngActRow As Long, Optional ByVal blnAdd As Boolean = True)

        If Optype = "" Then Exit Sub


        With GridDetails
            .Row = lngActRow

            If blnAdd = False Then

                Delete_Row(.ActiveRow, GridDetails, COLSel)
                .MaxRows = .MaxRows - 1
                .Row = .ActiveRow
                .Focus()

            Else

                .Row = .ActiveRow
                .Col = COLTc
                .MaxRows = .MaxRows + 1
                .InsertRows(Val(.ActiveRow) + 1, 1)
                .Row = Val(.ActiveRow) + 1
                'Set focus for easy accesible
                .Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Removes the active grid row, going through the same mode check as insert.
    ''' </summary>
    Private Sub ButtonRowDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRowDelete.Click
        RowsManipulate(GridDetails.ActiveRow, False)
    End Sub


#End Region

End Class
End Namespace
