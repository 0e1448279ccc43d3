' Links one chosen user to a list of customers kept in a spread grid, and sends that list to a web
' service. A user search (UserHelp) fills the user boxes and calls retriveData, which loads that
' user's saved customers into the grid. The toolbar then sets OpType to "New", "Edit" or "Delete".
' While OpType is New or Edit, Enter or F2 in the grid opens a customer search that leaves out
' customers already in the grid and customers linked to active users. Save turns every grid row
' with a nonzero id into a DataTable row, sends it as XML to the save or delete service method
' chosen by OpType, and resets the form through init.
Namespace ELMEVEX
Public Class FormCustomerLog


    ''' <summary>
    ''' Mode of the form: "" after init, which blocks grid row changes and the grid search; "New" or
    ''' "Edit" from the toolbar; "Delete" only while Save runs for a delete.
    ''' </summary>
    Dim OpType As String
    Dim UserDs As New DataSet, gblDs As New DataSet

    ''' <summary>
    ''' Used only as the column argument of Delete_Row; customer ids and names are read from the
    ''' name column.
    ''' </summary>
    Private Const COLCOMPANYCODE As Integer = 1
    ''' <summary>
    ''' The name column carries the customer id in CellTag and the name in Text, and every id read
    ''' in this form comes from this column.
    ''' </summary>
    Private Const COLCOMPANYNAME As Integer = 2

#Region " Initialaize "
    ''' <summary>
    ''' Brings the form back to its idle state and is called again after every save, delete or
    ''' discard. OpType is reset here, so callers that need a mode must set it after calling init.
    ''' </summary>
    Private Sub init()
        OpType = ""
        Call ToolbarWhenLoad(tbrGeneral)
        With tbrGeneral
            ' Hides toolbar buttons 0 to 2 when they carry a tag, so those commands come back only
            ' when a toolbar helper shows them again.
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
        End With
        txtUserName.Focus()
        Clear()
        Me.BackColor = Color.LightBlue

        PanelFooter.BackColor = Color.LightBlue
    End Sub
    ''' <summary>
    ''' Setting MaxRows to 0 and then 1 drops every row together with its cell tags and leaves a
    ''' single blank row to enter into.
    ''' </summary>
    Private Sub Clear()
        txtUserName.Text = ""
        txtUserName.Tag = ""
        txtusercode.Text = ""
        txtusercode.Tag = ""
        AxfpSpreadCompany.MaxRows = 0
        AxfpSpreadCompany.MaxRows = 1
    End Sub
    ''' <summary>
    ''' Dispatches on the button's Tag string; the function keys in frmBuyerlog_KeyDown also arrive
    ''' here with a synthetic click.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' init clears OpType, so "New" must be assigned after it.
                init()
                OpType = "New"
                Call ToolbarWhenAdd(tbrGeneral)
                txtUserName.Focus()
            Case "Edit"
                ' Edit keeps the loaded user and grid, so Save resends the current list as it
                ' stands.
                OpType = "Edit"
                Call ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Answering No returns before OpType changes, so the form stays in its previous
                ' mode.
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                OpType = "Delete"
                Call Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Call Save()
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Text) = MsgBoxResult.No Then Exit Sub
                init()
            Case "Help"
                UserHelp()
            Case "Print"
                Dim frmReportsObj As New frmReports
                ' Shows Report.html from the common application data folder; nothing in this form
                ' writes that file.
                frmReportsObj.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
                frmReportsObj.Show()
        End Select
    End Sub
#End Region

#Region " Save Routine "
    ''' <summary>
    ''' Checks only that a user was picked. Clear leaves the tag empty and Val of it is 0, so a save
    ''' before any user search stops here; grid rows are not checked.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Valid_ToSave = False
        Dim strmsg As String
        If Val(txtUserName.Tag) = 0 Then
            MsgBox("Please Select the User ", MsgBoxStyle.Critical, Me.Text)
            strmsg = "Please Select the User "
            Call ShowError(txtUserName, strmsg)
            txtUserName.Focus()
            Exit Function
        End If

        Valid_ToSave = True
    End Function
    ''' <summary>
    ''' Returns no value; the outcome reaches the user through message boxes, and the form is reset
    ''' on success.
    ''' </summary>
    Private Function Save()
        If Not Valid_ToSave() Then Exit Function
        Dim m_Ds As New DataSet, m_Tbl As DataTable, m_Row As DataRow
        Dim m_Cnt As Long, k As Long
        k = 0
        Dim Apxml As New Xml.XmlDocument, StrMsg As String
        Dim ObjCust As New WovenServ.WovenService
        Cursor = Cursors.WaitCursor 'on wait cursor 

        ' The table and column names go into the XML exactly as written, so changing them changes
        ' what the service receives.
        m_Tbl = New DataTable("tbl_CustomerLog_dtl")
        With m_Tbl
            .Columns.Add("userID", Type.GetType("System.Int32"))
            .Columns.Add("Customer_Id", Type.GetType("System.Int32"))
            .Columns.Add("Cutomer_Name", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        ' A delete row carries only the user id, the customer id and OpType; Cutomer_Name stays
        ' empty.
        If OpType = "Delete" Then
            With AxfpSpreadCompany
                Dim n As Long = .MaxRows
                For m_Cnt = 1 To n
                    .Row = m_Cnt
                    .Col = COLCOMPANYNAME

                    ' Skips rows whose tag is empty or 0, such as the trailing blank row. For
                    ' example, tags "12", "" and "7" give two data rows.
                    If Val(.CellTag) = 0 Then
                    Else
                        .Row = m_Cnt
                        m_Row = m_Tbl.NewRow
                        ' The delete path reads txtUserName.Tag and the save path reads
                        ' txtusercode.Tag; UserHelp sets both to the same User_Id.
                        m_Row("userID") = Val(txtUserName.Tag)
                        m_Row("Customer_Id") = Val(.CellTag)
                        m_Row("OpType") = Trim(OpType)
                        m_Tbl.Rows.Add(m_Row)
                    End If
                Next
            End With
        Else
            With AxfpSpreadCompany
                Dim n As Long = .MaxRows
                For m_Cnt = 1 To n
                    .Row = m_Cnt
                    .Col = COLCOMPANYNAME

                    If Val(.CellTag) = 0 Then
                    Else
                        m_Row = m_Tbl.NewRow
                        k = k + 1
                        .Row = m_Cnt
                        m_Row("userID") = Val(txtusercode.Tag)
                        .Col = COLCOMPANYNAME
                        m_Row("Customer_Id") = Val(.CellTag)
                        m_Row("Cutomer_Name") = Trim(.Text)
                        m_Row("OpType") = Trim(OpType)
                        m_Tbl.Rows.Add(m_Row)
                    End If
                Next
            End With
        End If
        m_Ds.Tables.Add(m_Tbl)

        ' Any exception from building the XML or from the service call is shown, and the function
        ' exits with the cursor restored and the form untouched, so the user can retry.
        ObjCust = New WovenServ.WovenService
        Try
            If OpType = "Delete" Then
                StrMsg = ObjCust.BranchLogDelete(GetXMLDoc(m_Ds))
            Else
                StrMsg = ObjCust.CustomerLogsave(GetXMLDoc(m_Ds))
            End If
        Catch SoapEx As Exception
            Cursor = Cursors.Default
            MsgBox(SoapEx.Message, MsgBoxStyle.Critical, Text)
            Exit Function
        End Try

        Cursor = Cursors.Default 'turn off wait cursor 
        ' On success init clears the user and grid and sets OpType back to "".
        If OpType = "Delete" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Text)
            init()
            Exit Function
        Else
            ' For a new record the service's reply string is read as a number into the user code
            ' tag.
            If OpType = "New" Then txtusercode.Tag = Val(StrMsg)
            Cursor = Cursors.Default 'turn off wait cursor 
            MsgBox("Record Saved", MsgBoxStyle.Information, Text)
            init()
        End If

    End Function
#End Region

#Region " Grid Validation "
    Private Function GridValidation() As Boolean

    End Function
#End Region

#Region " Helps "
    ''' <summary>
    ''' Builds a filter that begins with " and", so it can be appended to the search's own
    ''' condition. It always requires Active = 'Y' and excludes ids already in the grid. On a pick
    ''' it stores the id and name in the active row.
    ''' </summary>
    Private Sub Company_Help()
        Dim strsql As String = "", obGblSearch As New clsGblSearch
        Dim arrHelp As clsGblSearch.ELMEVEX_CompanyType
        Try
            strsql = strsql & " and Active = 'Y'"
            ' For grid ids 5 and 9 this appends " and Company_Id Not in (5,9)".
            If Trim(GetCompantId) <> "" Then strsql = strsql & " and Company_Id Not in (" & Trim(GetCompantId) & ")"
            arrHelp = obGblSearch.ELMEVEX_CompanylogHelp(Trim(""), strsql)
            If arrHelp.Ret = True Then
                With AxfpSpreadCompany
                    .Row = .ActiveRow
                    .CellTag = arrHelp.Company_Id
                    .Col = COLCOMPANYNAME
                    .CellTag = arrHelp.Company_Id
                    .Text = arrHelp.Company_Name

                End With

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Limits the customer search to the current company (gblCompId) or common customers that are
    ''' active and in the 'Sundry Debtors' group, and removes customers already in the grid. The
    ''' pick fills only the active row.
    ''' </summary>
    Private Sub Customer_Help()
        Dim strsql As String = "", obGblSearch As New clsGblSearch
        Dim arrHelp As clsGblSearch.ELMEVEX_CustomerType

        strsql = " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
        strsql = strsql & " And tc.Active ='Y' and G.GroupName like 'Sundry Debtors'"
        ' Grid ids become " and Customer_Id Not in (...)", in the same way as in Company_Help.
        If Trim(GetCompantId) <> "" Then strsql = strsql & " and Customer_Id Not in (" & Trim(GetCompantId) & ")"
        ' IdFilter returns "" when there are no rows, and then the list is not narrowed by it. If
        ' it fails, the search is not opened.
        Try
            strsql = strsql & IdFilter()
            arrHelp = obGblSearch.ELMEVEX_CustomerHelp("", strsql, "")
            If arrHelp.Ret = True Then
                If arrHelp.Ret = True Then
                    With AxfpSpreadCompany
                        ' Only the active row is written; new rows come from ButtonRowAdd through
                        ' RowsManipulate.
                        .Row = .ActiveRow
                        .Col = COLCOMPANYNAME
                        .CellTag = arrHelp.Customer_Id
                        .Text = arrHelp.Customer_Name
                    End With
                End If


            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Holds the name from the last successful user search.
    ''' </summary>
    Dim UserName As String = ""
    ''' <summary>
    ''' Lists only users who are salesmen, enabled for customer log and active, starting from the
    ''' typed text. A pick fills both text boxes, stores User_Id in both tags, reloads the grid, and
    ''' switches the toolbar to edit/delete.
    ''' </summary>
    Private Sub UserHelp()
        Dim strsql As String = "", obGblSearch As New clsGblSearch
        Dim arrHelp As clsGblSearch.ELMEVEX_UserType


        strsql += " and SalesMan='Y' and Customer_Log = 'Y' and User_Active = 'Y' "
        Try
            arrHelp = obGblSearch.ELMEVEX_UserHelp(Trim(txtUserName.Text), strsql)
            If arrHelp.Ret = True Then
                UserName = arrHelp.User_Name
                txtUserName.Text = arrHelp.User_Name
                txtUserName.Tag = arrHelp.User_Id
                txtusercode.Text = arrHelp.User_Code
                txtusercode.Tag = arrHelp.User_Id
                retriveData(Val(txtUserName.Tag))
                Call ToolbarWhenEditOrDelete(tbrGeneral)
                ToolBarButton10.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Sub retriveData(ByVal UID As Integer)
        Dim StrMsg As String
        Dim Apxml As New Xml.XmlDocument
        Dim ObjExp As New WovenServ.WovenService

        Dim AP(0) As WovenServ.SqlParameter
        AP(0) = New WovenServ.SqlParameter
        AP(0).ParameterName = "@userID"
        AP(0).DbType = WovenServ.DbType.Int64
        AP(0).Value = Val(txtusercode.Tag)
        ' Clears the grid first, so rows from a previously selected user do not remain.
        AxfpSpreadCompany.MaxRows = 0
        AxfpSpreadCompany.MaxRows = 1
        StrMsg = ObjExp.FillDatasetFromProcedure("Usp_CustomerLog_Dtl_Retrive", AP).OuterXml
        DS = GetDataSet(StrMsg, "")
        ' With no saved rows the grid stays as one blank row, and the toolbar is left to the
        ' caller.
        If DS.Tables.Count > 0 Then
            If DS.Tables(0).Rows.Count > 0 Then
                With AxfpSpreadCompany
                    For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                        ' Spread rows start at 1, so data row i goes to grid row i + 1. MaxRows
                        ' grows after each row, so two customers leave rows 1 and 2 filled and row
                        ' 3 blank, with MaxRows = 3.
                        .Row = i + 1
                        .Col = COLCOMPANYNAME
                        .CellTag = DS.Tables(0).Rows(i).Item("Customer_Id").ToString
                        .Text = DS.Tables(0).Rows(i).Item("Cutomer_Name").ToString
                        AxfpSpreadCompany.MaxRows = .MaxRows + 1
                    Next
                End With
                Call ToolbarWhenEditOrDelete(tbrGeneral)
                ToolBarButton10.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns " and Customer_Id Not in (...)" listing customers already linked to any active user,
    ''' so the search offers each such customer to no one else. For example, ids 5 and 9 give " and
    ''' Customer_Id Not in (5,9)". It returns "" when there are no ids; errors go to the caller.
    ''' </summary>
    Private Function IdFilter() As String
        Dim strFilter As String = "", sqlstr As String, StrMsg As String
        Dim ObjExp As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim j As Integer
        Try
            ' The Where on U.User_Active keeps only links whose user row exists and is active,
            ' which cancels the left join for unmatched users.
            sqlstr = "select ct.Customer_Id from tbl_CustomerLog_dtl as ct Left outer join ELMEVEX_CUSTOMER_MST as cm on(ct.Customer_Id = cm.Customer_Id )" & _
                    " Left outer join ELMEVEX_USER_MST as U on (U.[User_Id]=ct.userID) Where U.User_Active ='Y'"


            StrMsg = ObjExp.ExecuteQuery(Trim(sqlstr)).OuterXml()
            DS = GetDataSet(StrMsg, "")
            ' Leaves the result as Nothing; the caller's & concatenation treats that as an empty
            ' string.
            If DS.Tables.Count = 0 Then Exit Function

            If DS.Tables.Count <> 0 Then

                For j = 0 To DS.Tables(0).Rows.Count - 1
                    strFilter = strFilter & (DS.Tables(0).Rows(j).Item("Customer_Id")) & ","
                Next
                If strFilter <> "" Then
                    ' Drops the trailing comma, so "5,9," becomes "5,9".
                    strFilter = Microsoft.VisualBasic.Left(strFilter, strFilter.Length - 1)
                    strFilter = " and Customer_Id Not in (" & strFilter & ")"
                End If
            End If

        Catch ex As Exception
            ' Rethrows the original exception; Customer_Help catches it and shows the message.
            Throw
        End Try
        IdFilter = strFilter
    End Function
#End Region

#Region " Events "
    ''' <summary>
    ''' ToolbarWhenEditOrExit runs after UserHelp's own toolbar change, so its state is the one that
    ''' remains.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        UserHelp()
        Call ToolbarWhenEditOrExit(tbrGeneral)
    End Sub
    Private Sub txtUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserName.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            UserHelp()
        End If
    End Sub
    Private Sub txtUserName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.GotFocus
        ' Marks the focused box with a pale colour; LostFocus restores white.
        txtUserName.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub
    Private Sub txtUserName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.LostFocus
        txtUserName.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    ''' <summary>
    ''' Escape closes the form. F2 to F12 press toolbar buttons by index, but only visible ones, so
    ''' a key cannot run a command the toolbar currently hides. F10 does nothing.
    ''' </summary>
    Private Sub frmBuyerlog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' In a single-line If, both statements after Then belong to the condition, so the args are
        ' built only for the pressed key.
        If e.KeyCode = Keys.F2 Then Dim ee As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0)) : If tbrGeneral.Buttons(0).Visible = True Then tbrGeneral_ButtonClick(sender, ee)
        If e.KeyCode = Keys.F3 Then Dim ee As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1)) : If tbrGeneral.Buttons(1).Visible = True Then tbrGeneral_ButtonClick(sender, ee)
        If e.KeyCode = Keys.F5 Then Dim ee As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5)) : If tbrGeneral.Buttons(5).Visible = True Then tbrGeneral_ButtonClick(sender, ee)
        If e.KeyCode = Keys.F6 Then Dim ee As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2)) : If tbrGeneral.Buttons(2).Visible = True Then tbrGeneral_ButtonClick(sender, ee)
        If e.KeyCode = Keys.F7 Then Dim ee As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9)) : If tbrGeneral.Buttons(9).Visible = True Then tbrGeneral_ButtonClick(sender, ee)
        If e.KeyCode = Keys.F8 Then Dim ee As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7)) : If tbrGeneral.Buttons(7).Visible = True Then tbrGeneral_ButtonClick(sender, ee)
        If e.KeyCode = Keys.F9 Then Dim ee As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4)) : If tbrGeneral.Buttons(4).Visible = True Then tbrGeneral_ButtonClick(sender, ee)
        If e.KeyCode = Keys.F10 Then

        End If
        If e.KeyCode = Keys.F12 Then Dim ee As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8)) : If tbrGeneral.Buttons(8).Visible = True Then tbrGeneral_ButtonClick(sender, ee)
    End Sub
    Private Sub frmCompanyLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
    End Sub
    ''' <summary>
    ''' Opens the company search on Enter or F2, but only in New or Edit mode.
    ''' </summary>
    Private Sub AxfpSpread1_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent)
        If OpType = "New" Or OpType = "Edit" Then
            If e.keyCode = Keys.Enter Or e.keyCode = Keys.F2 Then
                Company_Help()
            End If
        End If
    End Sub
    Private Sub lblUserCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUserCode.Click
        UserHelp()
        Call ToolbarWhenEditOrExit(tbrGeneral)
    End Sub
    Private Sub ButtonAddRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RowsManipulate(AxfpSpreadCompany.ActiveRow, True)
    End Sub

    ''' <summary>
    ''' Does nothing while OpType is "". Delete removes the active row through Delete_Row and
    ''' shrinks MaxRows by one. Add grows MaxRows, inserts a blank row below the active row and
    ''' moves to it; for example, active row 2 of 3 gives MaxRows 4 with a new blank row 3.
    ''' </summary>
    Private Sub RowsManipulate(ByVal lngActRow As Long, Optional ByVal blnAdd As Boolean = True)
        If OpType = "" Then Exit Sub
        With AxfpSpreadCompany
            .Row = lngActRow

            If blnAdd = False Then  'Delete 
                Call Delete_Row(.ActiveRow, AxfpSpreadCompany, COLCOMPANYCODE)
                .MaxRows = .MaxRows - 1
                .Row = .ActiveRow
                .Focus()
            Else     'Add 
                .Row = .ActiveRow
                .Col = COLCOMPANYNAME

                .MaxRows = .MaxRows + 1
                .InsertRows(Val(.ActiveRow) + 1, 1)
                .Row = Val(.ActiveRow) + 1
                .Focus()
            End If
        End With
    End Sub
    Private Sub ButtonRowAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowAdd.Click
        RowsManipulate(AxfpSpreadCompany.ActiveRow, True)
    End Sub
    Private Sub ButtonRowDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowDelete.Click
        RowsManipulate(AxfpSpreadCompany.ActiveRow, False)
    End Sub
    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Joins the nonzero name-column tags into a comma list; tags 5, "" and 9 give "5,9". With no
    ''' ids the result stays Nothing, and callers Trim it before comparing it with "".
    ''' </summary>
    Private Function GetCompantId() As String
        Dim lngRow As Integer, strCompantId As String
        With AxfpSpreadCompany
            For lngRow = 1 To .MaxRows
                .Row = lngRow
                .Col = COLCOMPANYNAME
                If Val(.CellTag) = 0 Then
                Else
                    strCompantId = strCompantId & Val(.CellTag) & ","
                End If
            Next
        End With
        If Trim(strCompantId) <> "" Then
            ' Trim and Left remove the one trailing comma from the joined list.
            GetCompantId = Microsoft.VisualBasic.Left(Trim(strCompantId), Len(strCompantId) - 1)
        End If
        GetCompantId = GetCompantId
    End Function

    ''' <summary>
    ''' The grid's handled key event: Enter or F2 opens the customer search, but only in New or Edit
    ''' mode.
    ''' </summary>
    Private Sub AxfpSpreadCompany_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles AxfpSpreadCompany.KeyDownEvent
        If OpType = "New" Or OpType = "Edit" Then
            If e.keyCode = Keys.Enter Or e.keyCode = Keys.F2 Then
                Customer_Help()
            End If
        End If
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub lblMinimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The user code box opens the same user search as the name box.
    ''' </summary>
    Private Sub txtusercode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtusercode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            UserHelp()
        End If
    End Sub

    ''' <summary>
    ''' Closes only after the user confirms the shared close message.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Passes the closing event args, the form and its title to the shared Esc_FormClosing routine.
    ''' </summary>
    Private Sub FormCustomerLog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' A minimized window takes the tool-window border and a normal one gets the sizable border
    ''' back; a maximized window keeps whatever border it had.
    ''' </summary>
    Private Sub FormCustomerLog_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

#End Region
End Class
End Namespace
