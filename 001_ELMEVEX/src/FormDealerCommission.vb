' Keeps one commission setting per dealer and year: a percentage or a fixed amount, plus sales
' targets split by quarter, half-year or whole year. The record is saved or deleted through the
' WovenService web service. The toolbar and its function keys set OpType ("New", "Edit", "Delete",
' or "" while browsing), and most methods read it to decide what to enable, clear or check. Two
' tags carry the ids between steps: txtSalesMan.Tag holds the chosen dealer and lblSalesMan.Tag
' the loaded commission record, which is 0 when none is loaded. Dealer_Help loads a saved record,
' common() switches the target boxes when the period changes, Validation() checks for a duplicate
' dealer and year, and Save sends one row as XML.
Namespace ELMEVEX
Partial Public Class FormDealerCommission
    ''' <summary>
    ''' Current mode of the form. Save writes it into the row it sends and uses it to choose between
    ''' save and delete messages, and common() and Validation() read it to decide whether they act.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' Resets the form to browsing. It runs on load, and on Mode after the user confirms.
    ''' </summary>
    Private Sub Init()
        ClearText()
        OpType = ""
        txtCode.Enabled = True
        lblSalesMan.Enabled = True
        ' ClearText has just disabled the dealer box, so it is turned back on here. This lets a
        ' name be typed and looked up while no record is open.
        txtSalesMan.Enabled = True
        txtCode.Enabled = False
        txtSalesMan.Focus()
        Me.BackColor = Color.LightBlue
        Me.PanelHeader.BackColor = Color.LightBlue
        panelFooter.BackColor = Color.LightBlue
    End Sub
    ''' <summary>
    ''' Empties every input, resets both id tags, clears the mode and locks the inputs. Clearing a
    ''' tag to "" makes Val() read 0, so later checks treat the form as having no dealer and no
    ''' saved commission. Add runs this first, and so does any save or delete that succeeds.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        txtCode.Text = ""
        txtSalesMan.Text = ""
        txtSalesMan.Tag = ""
        lblSalesMan.Tag = ""
        ' Changing the index raises SelectedIndexChanged, but Validation() returns at once because
        ' OpType was cleared above.
        Yearly.SelectedIndex = 0
        ' Unchecking the period buttons raises their CheckedChanged handlers. With OpType empty,
        ' common() only disables the target boxes.
        RadiobuttonQuarterly.Checked = False
        RadioButtonHalfYearly.Checked = False
        RadioButtonYearly.Checked = False
        CommPercent.Text = ""
        CommPercent.Tag = ""
        CommAmt.Text = ""
        CommAmt.Tag = ""
        QuartFirst.Text = ""
        QuartSecond.Text = ""
        QuartThird.Text = ""
        QuartFourth.Text = ""
        HalfYearlyFirst.Text = ""
        HalfYearlySecond.Text = ""
        YearlyTarget.Text = ""
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)

    End Sub
    ''' <summary>
    ''' Turns all the entry controls on or off together. txtCode and lblSalesMan are not included,
    ''' so callers set those themselves.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        txtSalesMan.Enabled = Enable
        Yearly.Enabled = Enable
        RadiobuttonQuarterly.Enabled = Enable
        RadioButtonHalfYearly.Enabled = Enable
        RadioButtonYearly.Enabled = Enable
        CommPercent.Enabled = Enable
        CommAmt.Enabled = Enable
        QuartFirst.Enabled = Enable
        QuartSecond.Enabled = Enable
        QuartThird.Enabled = Enable
        QuartFourth.Enabled = Enable
        HalfYearlyFirst.Enabled = Enable
        HalfYearlySecond.Enabled = Enable
        YearlyTarget.Enabled = Enable
    End Sub
    ''' <summary>
    ''' Looks up a user from the typed text, limited to active users flagged as salesman. On a hit
    ''' it fills the name and code and puts the user id into both tags.
    ''' </summary>
    Private Sub User_help()
        Dim strSQLString As String = ""
        Dim objELMEVEXHelp As New clsGblSearch
        Dim objRow As New clsGblSearch.ELMEVEX_UserType
        Try
            strSQLString = "and SalesMan = 'Y' and  User_Active='Y'"
            objRow = objELMEVEXHelp.ELMEVEX_UserHelp(Trim(txtSalesMan.Text), strSQLString)
            With objRow
                If .Ret = True Then
                    txtSalesMan.Text = Trim(.User_Name)
                    lblSalesMan.Tag = Val(.User_Id)
                    txtSalesMan.Tag = Val(.User_Id)
                    txtCode.Text = Trim(.User_Code)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Dealer lookup opened by F2 or Enter in the dealer box, or by clicking its label. It searches
    ''' with the typed text as the starting value. It stores only the dealer id, so any commission
    ''' id already in lblSalesMan.Tag is kept.
    ''' </summary>
    Private Sub Customer_Help()

        Dim strSQLString As String = ""
        Dim objELMEVEXHelp As New clsGblSearch
        Dim objRow As New clsGblSearch.ELMEVEX_CustomerType
        ' Limits the search to customers whose type is Dealer.
        strSQLString += " and tc.Type = 'Dealer' "
        Try
            objRow = objELMEVEXHelp.ELMEVEX_CustomerHelp(Trim(txtSalesMan.Text), strSQLString, "")
            With objRow
                If .Ret = True Then
                    txtSalesMan.Text = Trim(.Customer_Name)
                    txtSalesMan.Tag = Val(.Customer_Id)
                    ' Picked outside New and Edit, it leaves the fields locked and the toolbar in
                    ' edit/delete state; while adding or editing the fields stay open.
                    If OpType = "" Then ToolbarWhenEditOrDelete(tbrGeneral) : Enable_Disable_Controls(False)
                End If
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a saved dealer commission chosen from a lookup into the form. It runs only while
    ''' browsing, so it cannot overwrite entries being added or edited. The commission id goes into
    ''' lblSalesMan.Tag, so a later Edit or Delete acts on that record. The nonzero id also makes
    ''' Validation() skip its duplicate check.
    ''' </summary>
    Private Sub Dealer_Help()
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim strSQLString As String = ""
        Dim objELMEVEXHelp As New clsGblSearch
        Dim objRow As New clsGblSearch.ELMEVEX_SalesManComm
        Try
            strSQLString = ""
            objRow = objELMEVEXHelp.ELMEVEX_DealerHelp(Trim(txtSalesMan.Text), strSQLString)
            With objRow
                If .Ret = True Then
                    txtSalesMan.Text = Trim(.Customer_Name)
                    txtSalesMan.Tag = Val(.Customer_Id)
                    lblSalesMan.Tag = Val(.COMMISSION_ID)
                    ' Selecting the year raises SelectedIndexChanged. Validation() returns at once
                    ' because OpType is empty while browsing.
                    Yearly.SelectedItem = Trim(.YEAR)
                    If Trim(.COMMISSION_BY) = "Monthly" Then
                    End If
                    If Trim(.COMMISSION_BY) = "Quarterly" Then
                        ' Checking a period button runs common() first. That clears the text of
                        ' the other periods' boxes and enables this period's boxes, and then the
                        ' saved targets are written in.
                        RadiobuttonQuarterly.Checked = True
                        QuartFirst.Text = Val(.QUARTERLY_TARGET_ONE)
                        QuartSecond.Text = Val(.QUARTERLY_TARGET_TWO)
                        QuartThird.Text = Val(.QUARTERLY_TARGET_THREE)
                        QuartFourth.Text = Val(.QUARTERLY_TARGET_FOUR)
                    End If
                    If Trim(.COMMISSION_BY) = "HalfYearly" Then
                        RadioButtonHalfYearly.Checked = True
                        HalfYearlyFirst.Text = Val(.HALF_TARGET_ONE)
                        HalfYearlySecond.Text = Val(.HALF_TARGET_TWO)
                    End If
                    If Trim(.COMMISSION_BY) = "Yearly" Then
                        RadioButtonYearly.Checked = True
                        YearlyTarget.Text = Val(.YEARLY_TARGET)
                    End If
                    ' A stored zero is shown as blank. For example, percentage 5 with amount 0
                    ' shows "5" and an empty amount box, so only the value actually used appears
                    ' filled.
                    CommPercent.Text = Val(.COMMISSION_PERCENTAGE)
                    If Val(.COMMISSION_PERCENTAGE) = 0 Then
                        CommPercent.Text = ""
                    End If
                    CommAmt.Text = Val(.COMMISSION_AMOUNT)
                    If Val(.COMMISSION_AMOUNT) = 0 Then
                        CommAmt.Text = ""
                    End If
                    txtCode.Text = Trim(.User_Code)
                    ' Runs after the period buttons are set, so it locks again the target boxes
                    ' that common() enabled in response to the check.
                    ToolbarWhenEditOrDelete(tbrGeneral)
                    Enable_Disable_Controls(False)
                End If
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handles both saving and deleting. It validates the fields, rechecks for a duplicate, builds
    ''' a one-row DataSet and sends it as XML to DealerSaveCom, then reads the reply. A reply with a
    ''' Val above 0 counts as success. Delete also passes through Validate_ToSave, so a loaded
    ''' record must meet the same checks.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        ' Validation puts the year back to Select when the dealer has a record for it.
        Validation()
        ' Validate_ToSave has already required a real year, so index 0 here can only come from the
        ' duplicate check in Validation().
        If Yearly.SelectedIndex = 0 Then Exit Function
        ' The table and column names below are the schema that the service reads from the XML.
        Dim ds As New DataSet("ELMEVEX_SalesManComm_MST")
        Cursor = Cursors.AppStarting
        Dim dt As New DataTable("ELMEVEX_SalesManComm_MST")
        With dt
            With .Columns
                .Add("COMMISSION_ID", Type.GetType("System.Int64"))
                .Add("SALES_MAN_ID", Type.GetType("System.Int64"))
                .Add("YEAR", Type.GetType("System.String"))
                .Add("COMMISSION_BY", Type.GetType("System.String"))
                .Add("COMMISSION_PERCENTAGE", Type.GetType("System.Double"))
                .Add("COMMISSION_AMOUNT", Type.GetType("System.Double"))
                .Add("QUARTERLY_TARGET_ONE", Type.GetType("System.Int64"))
                .Add("QUARTERLY_TARGET_TWO", Type.GetType("System.Int64"))
                .Add("QUARTERLY_TARGET_THREE", Type.GetType("System.Int64"))
                .Add("QUARTERLY_TARGET_FOUR", Type.GetType("System.Int64"))
                .Add("HALF_TARGET_ONE", Type.GetType("System.Int64"))
                .Add("HALF_TARGET_TWO", Type.GetType("System.Int64"))
                .Add("YEARLY_TARGET", Type.GetType("System.Int64"))
                .Add("OpType", Type.GetType("System.String"))
            End With

            Dim dr As DataRow = .NewRow
            ' This is 0 for a new record, because ClearText left the tag empty. For Edit or Delete
            ' it is the id loaded by Dealer_Help.
            dr("COMMISSION_ID") = Val(lblSalesMan.Tag)
            dr("SALES_MAN_ID") = Val(txtSalesMan.Tag)
            dr("YEAR") = Trim(Yearly.SelectedItem)
            ' Validation guarantees that a period button is checked, so exactly one of these three
            ' sets COMMISSION_BY.
            If RadiobuttonQuarterly.Checked Then dr("COMMISSION_BY") = "Quarterly"
            If RadioButtonHalfYearly.Checked Then dr("COMMISSION_BY") = "HalfYearly"
            If RadioButtonYearly.Checked Then dr("COMMISSION_BY") = "Yearly"
            dr("COMMISSION_PERCENTAGE") = Val(CommPercent.Text)
            dr("COMMISSION_AMOUNT") = Val(CommAmt.Text)
            ' All seven targets are sent whatever the period. common() blanked the boxes that are
            ' not used, and Val("") gives 0, so those go as zero.
            dr("QUARTERLY_TARGET_ONE") = Val(QuartFirst.Text)
            dr("QUARTERLY_TARGET_TWO") = Val(QuartSecond.Text)
            dr("QUARTERLY_TARGET_THREE") = Val(QuartThird.Text)
            dr("QUARTERLY_TARGET_FOUR") = Val(QuartFourth.Text)
            dr("HALF_TARGET_ONE") = Val(HalfYearlyFirst.Text)
            dr("HALF_TARGET_TWO") = Val(HalfYearlySecond.Text)
            dr("YEARLY_TARGET") = Val(YearlyTarget.Text)
            ' The service receives the mode inside the row, which is how it tells an insert, an
            ' update and a delete apart.
            dr("OpType") = OpType
            .Rows.Add(dr)
            ds.Tables.Add(dt)
        End With

        Dim myWS As New WovenServ.WovenService
        Dim retVal As String
        Try
            retVal = myWS.DealerSaveCom(GetXMLDoc(ds))
            ' A blank reply is turned into "1", so it passes the success test below.
            If Trim(retVal) = "" Then retVal = 1
        Catch myexp As Exception
            ' On a service error the form keeps its mode and entries, so the user can try again.
            MsgBox(myexp.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try

        ' New and Edit report the result as a save. Any other mode, which here is Delete, reports
        ' it as a delete.
        If OpType = "New" Or OpType = "Edit" Then
            If Val(retVal) > 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Cursor = Cursors.Default
                ClearText()
            Else
                If InStr(retVal, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same  Name Already Exists", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox(retVal, MsgBoxStyle.Critical, Me.Text)
                End If
                Cursor = Cursors.Default
                If txtSalesMan.Enabled Then txtSalesMan.Focus()
                ' The mode and entries are kept so the user can correct them and save again.
                Exit Function
            End If
        Else
            If Val(retVal) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Cursor = Cursors.Default
                ClearText()
            Else
                ' On failure the loaded record stays on the form.
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Critical, Me.Text)
                Cursor = Cursors.Default
            End If
        End If
    End Function

    Private Sub RetriveCode()
        Dim strRetXMLDoc As String
        Dim strSQLString As String
        Dim myWS As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService
        Dim dsCode As DataSet = New DataSet
        Try
            strRetXMLDoc = myWS.ExecuteQuery(Trim(strSQLString)).OuterXml
            dsCode = GetDataSet(strRetXMLDoc, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when all four checks pass, in this order: dealer, year, commission basis,
    ''' then percentage or amount. The first failure shows its message and leaves the function,
    ''' which then returns False by default.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean

        ' The dealer is checked by the id in the tag, not by the text. A name typed without using
        ' the lookup therefore counts as no dealer.
        If Val(txtSalesMan.Tag) = 0 Then
            MsgBox("Please Select Dealer ", MsgBoxStyle.Information, Me.Text)
            If txtSalesMan.Enabled Then txtSalesMan.Focus()
            Exit Function
        End If
        If Yearly.SelectedIndex = 0 Then
            MsgBox("Please Select Year ", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        If RadiobuttonQuarterly.Checked = False And RadioButtonHalfYearly.Checked = False And RadioButtonYearly.Checked = False Then
            MsgBox("Please Select Commission By ", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' Only one of the two needs a value. A blank one is saved as 0.
        If Trim(CommPercent.Text) = "" And Trim(CommAmt.Text) = "" Then
            MsgBox("Please Enter Commission Percentage or Commission Amount", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        Return True

    End Function

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Carries out the toolbar command named by the button's Tag string. The function-key handler
    ''' below also calls it with a simulated click.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        Select Case e.Button.Tag
            Case "Add"
                ' ClearText resets OpType, so the mode has to be set after it, not before.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                lblSalesMan.Enabled = True
                txtCode.Enabled = False
                txtSalesMan.Focus()
                ToolbarWhenAdd(tbrGeneral)
            Case "Edit"
                ' Edit does not clear the form. The commission id in lblSalesMan.Tag therefore
                ' stays, and Save updates that record.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                txtCode.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
                ' common() keeps the loaded targets and enables only the boxes of the checked
                ' period.
                common()
            Case "Delete"
                If (MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then Exit Sub
                ' The mode must be "Delete" before Save runs, so the row carries it and the delete
                ' messages are used.
                OpType = "Delete"
                Save()
            Case "Exit"
                CloseButton_Click(sender, e)
            Case "Save"
                Save()
            Case "Mode"
                ' Cancels the current entry after confirmation and returns to browsing through
                ' Init.
                If (MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then Exit Sub
                Init()
            Case "Help"
                ' Clearing OpType first keeps common() and Validation() from emptying boxes or
                ' querying while a found record is loaded. Dealer_Help finds a saved commission.
                OpType = ""
                Dealer_Help()
                txtCode.Enabled = False
            Case "Print"
        End Select
    End Sub

    ''' <summary>
    ''' Maps keys to toolbar buttons by their position in the Buttons collection: F12 to 0, F3 to 1,
    ''' F6 to 2, F9 to 4, F5 to 5, F8 to 7, F2 to 8 and F7 to 9. A key does nothing while its button
    ''' is hidden, so the shortcuts follow the same toolbar state as the mouse. Reordering the
    ''' buttons changes what each key does.
    ''' </summary>
    Private Sub FormCategoryMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()

        If e.KeyCode = Keys.F12 Then
            Dim tbBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, tbBtnClick)
        End If

        If e.KeyCode = Keys.F3 Then
            Dim tbBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, tbBtnClick)
        End If

        If e.KeyCode = Keys.F5 Then
            Dim tbBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, tbBtnClick)
        End If

        If e.KeyCode = Keys.F6 Then
            Dim tbBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, tbBtnClick)
        End If

        If e.KeyCode = Keys.F7 Then
            Dim tbBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, tbBtnClick)
        End If

        If e.KeyCode = Keys.F8 Then
            Dim tbBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, tbBtnClick)
        End If

        If e.KeyCode = Keys.F9 Then
            Dim tbBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, tbBtnClick)
        End If

        If e.KeyCode = Keys.F2 Then
            Dim tbBtnClick As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, tbBtnClick)
        End If
        ' Enter moves focus to the next control, so the fields can be filled in order with the
        ' Enter key.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")


    End Sub


    Private Sub RadiobuttonYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        common()
    End Sub
    ''' <summary>
    ''' Despite its name, this handles the quarterly button. All three period buttons pass their
    ''' changes to common().
    ''' </summary>
    Private Sub RadiobuttonNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobuttonQuarterly.CheckedChanged
        common()
    End Sub
    ''' <summary>
    ''' Init puts the form into browsing mode as soon as it loads.
    ''' </summary>
    Private Sub FormUserMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub LabelDepartment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objKey As New KeyEventArgs(Keys.F2)
        TextBoxDepartment_KeyDown(sender, objKey)
    End Sub
    Private Sub DEPARTMENT_Help()
        If OpType = "New" Or OpType = "Edit" Then
            Dim strSQLString As String = ""
            Dim objELMEVEXHelp As New clsGblSearch
            Dim objRow As New clsGblSearch.ELMEVEX_UOMType
            Try
                If objRow.Ret = True Then
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub
    Private Sub TextBoxDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            DEPARTMENT_Help()
        End If
    End Sub
    Private Sub Designation_Help()
        If OpType = "New" Or OpType = "Edit" Then
            Dim strSQLString As String = ""
            Dim objELMEVEXHelp As New clsGblSearch
            Dim objRow As New clsGblSearch.ELMEVEX_UOMType
            Try

            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub
    Private Sub TextBoxDesignation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Designation_Help()
        End If
    End Sub
    Private Sub LabelDesignation_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objKey As New KeyEventArgs(Keys.F2)
        TextBoxDesignation_KeyDown(sender, objKey)
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub RadioButtonHalfYearly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonHalfYearly.CheckedChanged
        common()
    End Sub
    Private Sub RadioButtonYearly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonYearly.CheckedChanged
        common()
    End Sub
    ''' <summary>
    ''' Clicking one commission box empties and locks the other one, so only a percentage or only an
    ''' amount is entered.
    ''' </summary>
    Private Sub CommPercent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommPercent.Click
        CommAmt.Text = ""
        CommAmt.Enabled = False
    End Sub
    Private Sub CommAmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommAmt.Click
        CommPercent.Text = ""
        CommPercent.Enabled = False
    End Sub
    ''' <summary>
    ''' Opens the dealer lookup as if F2 were pressed, then checks that the chosen dealer has no
    ''' record for the selected year.
    ''' </summary>
    Private Sub lblSalesMan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSalesMan.Click
        Dim objKey As New KeyEventArgs(Keys.F2)
        txtSalesMan_KeyDown(sender, objKey)
        Validation()
    End Sub
    ''' <summary>
    ''' Each change of year repeats the duplicate check for the chosen dealer.
    ''' </summary>
    Private Sub Yearly_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Yearly.SelectedIndexChanged
        Validation()
    End Sub
    ''' <summary>
    ''' Duplicate check for a dealer and year, used while adding. A match is assumed whenever the
    ''' returned DataSet holds at least one table. Resetting the year to index 0 raises
    ''' SelectedIndexChanged again, but that second pass stops at the year test.
    ''' </summary>
    Private Sub Validation()
        If OpType = "" Then Exit Sub
        If OpType = "Delete" Then Exit Sub
        Dim strQuery, strXmlDoc As String
        Dim myws As New ELMEVEX.WovenServ.WovenService
        ' Nothing is queried until a dealer (txtSalesMan.Tag) and a real year are chosen; a record
        ' already saved (its id in lblSalesMan.Tag) is not checked against itself. Index 0 is the
        ' Select placeholder.
        If Val(lblSalesMan.Tag) <> 0 Or Val(txtSalesMan.Tag) = 0 Or Yearly.SelectedIndex = 0 Then Exit Sub
        strQuery = "Select SALES_MAN_ID From ELMEVEX_Dealer_COMMISSION Where SALES_MAN_ID =" & Val(txtSalesMan.Tag).ToString & " And [Year] ='" & Yearly.SelectedItem & "'"
        strXmlDoc = myws.ExecuteQuery(strQuery).OuterXml
        Dim TempDs As DataSet = GetDataSet(strXmlDoc, "")
        If TempDs.Tables.Count >= 1 Then
            MsgBox("Record is found for the salesman for the year", MsgBoxStyle.Information, Me.Text)
            Yearly.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Sets up the target boxes for the checked period. It runs on every period change and on Edit.
    ''' In New mode it first blanks all targets, so switching period throws away what was typed. It
    ''' then enables the checked period's boxes and blanks the others. When no button is checked, as
    ''' after ClearText, every target box ends up disabled.
    ''' </summary>
    Private Sub common()
        ' Outside New the target boxes are only disabled, so values shown from a loaded record
        ' stay visible, and stay to be saved when Edit opens them.
        If OpType <> "New" Then
            QuartFirst.Enabled = False
            QuartSecond.Enabled = False
            QuartThird.Enabled = False
            QuartFourth.Enabled = False
            HalfYearlyFirst.Enabled = False
            HalfYearlySecond.Enabled = False
            YearlyTarget.Enabled = False

        Else
            QuartFirst.Enabled = False
            QuartSecond.Enabled = False
            QuartThird.Enabled = False
            QuartFourth.Enabled = False
            HalfYearlyFirst.Enabled = False
            HalfYearlySecond.Enabled = False
            YearlyTarget.Enabled = False
            QuartFirst.Text = ""
            QuartSecond.Text = ""
            QuartThird.Text = ""
            QuartFourth.Text = ""
            HalfYearlyFirst.Text = ""
            HalfYearlySecond.Text = ""
            YearlyTarget.Text = ""

        End If
        ' Unchecking a button raises its own CheckedChanged as well, so common() can run twice for
        ' one switch. The second run gives the same result.
        If RadioButtonHalfYearly.Checked = True Then

            HalfYearlyFirst.Enabled = True
            HalfYearlySecond.Enabled = True
            YearlyTarget.Enabled = False
            QuartFirst.Enabled = False
            QuartSecond.Enabled = False
            QuartThird.Enabled = False
            QuartFourth.Enabled = False
            QuartFirst.Text = ""
            QuartSecond.Text = ""
            QuartThird.Text = ""
            QuartFourth.Text = ""
            YearlyTarget.Text = ""
        End If
        If RadiobuttonQuarterly.Checked = True Then
            QuartFirst.Enabled = True
            QuartSecond.Enabled = True
            QuartThird.Enabled = True
            QuartFourth.Enabled = True
            HalfYearlyFirst.Enabled = False
            HalfYearlySecond.Enabled = False
            YearlyTarget.Enabled = False
            HalfYearlyFirst.Text = ""
            HalfYearlySecond.Text = ""
            YearlyTarget.Text = ""
        End If

        If RadioButtonYearly.Checked = True Then
            YearlyTarget.Enabled = True
            HalfYearlyFirst.Enabled = False
            HalfYearlySecond.Enabled = False
            QuartFirst.Enabled = False
            QuartSecond.Enabled = False
            QuartThird.Enabled = False
            QuartFourth.Enabled = False
            QuartFirst.Text = ""
            QuartSecond.Text = ""
            QuartThird.Text = ""
            QuartFourth.Text = ""
            HalfYearlyFirst.Text = ""
            HalfYearlySecond.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Once the percentage box is emptied, the amount box is enabled again. For example, typing "5"
    ''' locks the amount box, and deleting the "5" unlocks it.
    ''' </summary>
    Private Sub CommPercent_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommPercent.KeyUp
        If CommPercent.Text = "" Then
            CommAmt.Enabled = True
        Else
            CommAmt.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Does the same as the percentage handler, with the two boxes swapped.
    ''' </summary>
    Private Sub CommAmt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommAmt.KeyUp
        If CommAmt.Text = "" Then
            CommPercent.Enabled = True
        Else
            CommPercent.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Every numeric box sends each keystroke to CheckNumber with its current text and 2. When the
    ''' result is True, the key is marked as handled and is not inserted.
    ''' </summary>
    Private Sub QuartFirst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QuartFirst.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(QuartFirst.Text, 2, e)
    End Sub
    Private Sub QuartSecond_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QuartSecond.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(QuartSecond.Text, 2, e)
    End Sub
    Private Sub QuartThird_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QuartThird.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(QuartThird.Text, 2, e)
    End Sub
    Private Sub QuartFourth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QuartFourth.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(QuartFourth.Text, 2, e)
    End Sub
    Private Sub HalfYearlyFirst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HalfYearlyFirst.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(HalfYearlyFirst.Text, 2, e)
    End Sub
    Private Sub HalfYearlySecond_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HalfYearlySecond.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(HalfYearlySecond.Text, 2, e)
    End Sub
    Private Sub YearlyTarget_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles YearlyTarget.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(YearlyTarget.Text, 2, e)
    End Sub
    Private Sub CommPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CommPercent.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(CommPercent.Text, 2, e)
    End Sub
    Private Sub CommAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CommAmt.KeyPress
        Dim objCheckGblSrch As New clsGblSearch
        e.Handled = objCheckGblSrch.CheckNumber(CommAmt.Text, 2, e)
    End Sub
    ''' <summary>
    ''' F2 or Enter in the dealer box opens the dealer lookup.
    ''' </summary>
    Private Sub txtSalesMan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesMan.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
        End If
    End Sub
    ''' <summary>
    ''' When the box is emptied or holds only spaces, the dealer id and code are cleared too. Val of
    ''' the tag then reads 0, and saving asks for a dealer again. lblSalesMan.Tag is not reset here.
    ''' </summary>
    Private Sub txtSalesMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesMan.KeyUp
        If Trim(txtSalesMan.Text) = "" Then
            txtSalesMan.Text = ""
            txtSalesMan.Tag = ""
            If txtSalesMan.Text = "" Then txtCode.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Closes the form only after the user confirms.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub FormDealerCommission_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
    ''' <summary>
    ''' A minimized form gets a tool-window border, and a restored form gets a sizable one. A
    ''' maximized form keeps the border it already has.
    ''' </summary>
    Private Sub FormDealerCommission_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If

    End Sub
End Class
End Namespace
