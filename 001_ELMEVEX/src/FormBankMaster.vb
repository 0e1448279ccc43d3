' Maintains bank master records in a Windows form: a user looks up a bank by name, then adds,
' edits or deletes it through toolbar buttons or Alt shortcuts. The OpType field carries the
' current action between the toolbar handler, the search and Save, while the bank name box's Tag
' holds the id of the record being worked on. Save packs the fields into a one-row DataSet and
' sends it as XML to the web service's BankSave. It then reads the reply as a new id, a count or
' an error text. After a successful add or edit it fetches the bank code and resets the form to
' its search state.
Imports System.Xml

Namespace ELMEVEX
Public Class FormBankMaster
    ''' <summary>
    ''' Holds "", "New", "Edit" or "Delete". Save sends it in the row and picks its reply handling
    ''' from it, and Bank_Help refuses to run while it is "New" or "Edit".
    ''' </summary>
    Dim OpType As String

    ''' <summary>
    ''' Set on every form KeyDown, to 1 when Alt is held and 0 otherwise, and read only within that
    ''' same handler.
    ''' </summary>
    Dim Talt As Integer

    ''' <summary>
    ''' Puts the form in search state. ClearText disables every field, then only the name box is
    ''' re-enabled so a name can be typed and looked up with Enter or F2.
    ''' </summary>
    Private Sub Init()
        ClearText()
        OpType = ""
        TextboxBankName.Enabled = True
        TextboxBankName.Focus()
    End Sub

    ''' <summary>
    ''' Besides the text, each Tag is blanked. The name box's Tag is the bank id that Save sends, so
    ''' clearing it stops a later save from pointing at the previous record.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        TextboxBankName.Text = "" : TextboxBankName.Tag = ""
        TextboxBankCode.Text = "" : TextboxBankCode.Tag = ""
        TextboxAddress1.Text = "" : TextboxAddress1.Tag = ""
        TextboxAddress2.Text = "" : TextboxAddress2.Tag = ""
        TextBoxOpenningBalance.Text = "" : TextBoxOpenningBalance.Tag = ""
        TextBoxCity.Text = "" : TextBoxCity.Tag = ""
        TextBoxState.Text = "" : TextBoxState.Tag = ""
        TextBoxCountry.Text = "" : TextBoxCountry.Tag = ""
        TextBoxZipcode.Text = "" : TextBoxZipcode.Tag = ""
        TextBoxphone.Text = "" : TextBoxphone.Tag = ""
        TextBoxFax.Text = "" : TextBoxFax.Tag = ""
        TextBoxEmailId.Text = "" : TextBoxEmailId.Tag = ""
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
        If TextboxBankName.Enabled = True Then TextboxBankName.Focus()
    End Sub

    ''' <summary>
    ''' The bank code box is not in this list, so its enabled state is never switched here.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxBankName.Enabled = Enable
        TextboxAddress1.Enabled = Enable
        TextboxAddress2.Enabled = Enable
        TextBoxOpenningBalance.Enabled = Enable
        TextBoxCity.Enabled = Enable
        TextBoxState.Enabled = Enable
        TextBoxCountry.Enabled = Enable
        TextBoxZipcode.Enabled = Enable
        TextBoxphone.Enabled = Enable
        TextBoxFax.Enabled = Enable
        TextBoxEmailId.Enabled = Enable
    End Sub

    Private Sub Bank_Help()
        ' Blocking the search during an add or edit keeps a lookup from overwriting values the
        ' user has typed.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim retcode As String = ""
        Dim objSearch As New clsGblSearch
        Dim gblBankId As clsGblSearch.ELMEVEX_BankType : gblBankId = Nothing
        Try
            ' The trimmed name is the search filter. When Ret is False the form is left untouched.
            gblBankId = objSearch.ELMEVEX_BankHelp(Trim(TextboxBankName.Text), retcode)
            If gblBankId.Ret = True Then
                ' The id goes into Tag for Save and RetriveCode. Val turns a non-numeric id into
                ' 0.
                TextboxBankName.Text = Trim(gblBankId.Bank_Name) : TextboxBankName.Tag = Val(gblBankId.Bank_Id)
                TextboxBankCode.Text = Val(gblBankId.Bank_Code)
                TextBoxOpenningBalance.Text = Trim(gblBankId.Opening_Balance)
                TextboxAddress1.Text = Trim(gblBankId.Address1)
                TextboxAddress2.Text = Trim(gblBankId.Address2)
                TextBoxZipcode.Text = Trim(gblBankId.Zip_Code)
                TextBoxCity.Text = Trim(gblBankId.City)
                TextBoxState.Text = Trim(gblBankId.State)
                TextBoxCountry.Text = Trim(gblBankId.Country)
                TextBoxphone.Text = Trim(gblBankId.Phone)
                TextBoxFax.Text = Trim(gblBankId.Fax)
                TextBoxEmailId.Text = Trim(gblBankId.EmailId)
                ' A loaded record is shown read-only, and the user must press Edit or Delete to
                ' act on it.
                ToolbarWhenEditOrDelete(tbrGeneral)
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Function Save()
        ' Validate_ToSave exits without Return when the name is blank, which yields False. This
        ' applies to Delete as well.
        If Validate_ToSave = False Then Exit Function
        Dim Ds As DataSet : Ds = New DataSet("ELMEVEX_BANK_MST")

        Dim Dr As DataRow
        Dim Xmldoc As XmlDocument
        Dim outStr As String

        Me.Cursor = Cursors.AppStarting

        Dim dtELMEVEX_BANK_MST As New DataTable("ELMEVEX_BANK_MST")
        With dtELMEVEX_BANK_MST
            .Columns.Add("Bank_Id", Type.GetType("System.Int64"))
            .Columns.Add("Bank_Name", Type.GetType("System.String"))
            .Columns.Add("Bank_Code", Type.GetType("System.Int64"))
            .Columns.Add("Opening_Balance", Type.GetType("System.String"))
            .Columns.Add("Address1", Type.GetType("System.String"))
            .Columns.Add("Address2", Type.GetType("System.String"))
            .Columns.Add("City", Type.GetType("System.String"))
            .Columns.Add("Zip_Code", Type.GetType("System.String"))
            .Columns.Add("State", Type.GetType("System.String"))
            .Columns.Add("Country", Type.GetType("System.String"))
            .Columns.Add("Phone", Type.GetType("System.String"))
            .Columns.Add("Fax", Type.GetType("System.String"))
            .Columns.Add("EmailId", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        Dr = dtELMEVEX_BANK_MST.NewRow
        ' After Init the Tag is "", and Val gives 0, so a new record goes out with Bank_Id 0.
        Dr("Bank_Id") = Val(TextboxBankName.Tag)
        Dr("Bank_Name") = Trim(TextboxBankName.Text)
        Dr("Bank_Code") = Val(TextboxBankCode.Text)
        ' The balance is sent as text with two decimals. For example, "12.5" becomes "12.50", and
        ' an empty box becomes "0.00".
        Dr("Opening_Balance") = Format(Val(TextBoxOpenningBalance.Text), "#0.00")
        Dr("Address1") = Trim(TextboxAddress1.Text)
        Dr("Address2") = Trim(TextboxAddress2.Text)
        Dr("City") = Trim(TextBoxCity.Text)
        Dr("Zip_Code") = Trim(TextBoxZipcode.Text)
        Dr("State") = Trim(TextBoxState.Text)
        Dr("Country") = Trim(TextBoxCountry.Text)
        Dr("Phone") = Trim(TextBoxphone.Text)
        Dr("Fax") = Trim(TextBoxFax.Text)
        Dr("EmailId") = Trim(TextBoxEmailId.Text)
        ' Both the created and the modified pair are filled with the current user and today's
        ' date. OpType lets the service tell the actions apart.
        Dr("Created_By") = gblUserId
        Dr("Created_Date") = DtToYMD(Today)
        Dr("Modify_By") = gblUserId
        Dr("Modify_Date") = DtToYMD(Today)
        Dr("OpType") = OpType
        dtELMEVEX_BANK_MST.Rows.Add(Dr)

        Ds.Tables.Add(dtELMEVEX_BANK_MST)

        Dim ServBank As New WovenServ.WovenService

        Try
            outStr = ServBank.BankSave(GetXMLDoc(Ds))
            ' An empty reply is replaced by 1, which every check below reads as success.
            If Trim(outStr) = "" Then
                outStr = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        Finally
            ' The Finally block runs even when the Catch block exits the function.
            ServBank.Dispose()
        End Try

        If OpType = "New" Or OpType = "Edit" Then
            ' For New or Edit, any non-zero numeric reply is success. For New the reply is taken
            ' as the new id: a reply of "57" sets Tag to 57, and RetriveCode then queries
            ' Bank_Id=57.
            If Val(outStr) <> 0 Then
                If OpType = "New" Then
                    TextboxBankName.Tag = Val(outStr)
                End If
                Me.Cursor = Cursors.Default
                RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
                Init()
            Else
                ' A reply that Val reads as 0 is treated as an error. If it contains "50001"
                ' anywhere, ignoring case, it is reported as a duplicate name. Otherwise it is
                ' shown as-is and the form stays editable with OpType kept.
                If InStr(outStr, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same  Name Already Exists", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
                Else
                    MsgBox(outStr, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, Me.Text)
                End If
                Me.Cursor = Cursors.Default
                If TextboxBankName.Enabled Then TextboxBankName.Focus()
                Exit Function
            End If
        Else
            ' For Delete, only a positive number counts as success. Zero or text shows the
            ' transaction-found message and leaves the record loaded.
            If Val(outStr) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
                Me.Cursor = Cursors.Default
                ClearText()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
        End If
        ServBank.Dispose()
        OpType = ""
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Reads the Bank_Code stored for the id in Tag and shows it while the "Record Saved" message
    ''' is up. Init clears it right after that message closes.
    ''' </summary>
    Private Sub RetriveCode()
        Dim xmlstr As String
        Dim sqlstr As String
        Dim servBank As New WovenServ.WovenService
        Dim BankSet As New DataSet
        Try
            ' Val forces the id into a number, and an empty Tag gives 0.
            sqlstr = "Select Bank_Code from ELMEVEX_BANK_MST where Bank_Id=" & Val(TextboxBankName.Tag)
            xmlstr = servBank.ExecuteQuery(Trim(sqlstr)).OuterXml
            BankSet = GetDataSet(xmlstr, "")
            If BankSet Is Nothing Then Exit Sub
            ' With no table or no row, the code box keeps its current text.
            If BankSet.Tables.Count = 0 OrElse BankSet.Tables(0).Rows.Count = 0 Then Exit Sub
            If BankSet.Tables.Count > 0 Then
                TextboxBankCode.Text = Trim(BankSet.Tables(0).Rows(0)("Bank_Code"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Only the bank name is required.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextboxBankName.Text) = "" Then
            MsgBox("Please Enter the Bank Name ", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, Me.Text)
            If TextboxBankName.Enabled Then TextboxBankName.Focus()
            Exit Function
        End If

        Return True
    End Function

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatch goes by each button's Tag string. The Alt shortcuts build their events from
        ' button indices, so each index must point to the button whose Tag matches.
        Select Case e.Button.Tag
            Case "Add"
                Init()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextboxBankName.Focus()

            ' Edit keeps the loaded fields and the Tag, so Save updates that id. With nothing
            ' loaded the Tag is "" and Bank_Id is sent as 0.
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextboxBankName.Focus()

            Case "Delete"
                ' Answering No leaves OpType and the fields unchanged.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.ApplicationModal + _
                  MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                OpType = "Delete"
                Save()

            Case "Exit"
                Call CloseButton_Click(sender, e)

            Case "Save" : Save()


            ' After confirmation, Init discards whatever was typed and returns to search state.
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.ApplicationModal + _
                   MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()

            Case "Help"
                ' Clearing OpType first lets Bank_Help's guard pass, so Help from the toolbar
                ' abandons an add or edit in progress.
                OpType = "" : Bank_Help()

            Case "Print"

        End Select
    End Sub


    Private Sub TextboxBankName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxBankName.KeyDown
        ' During New or Edit, Bank_Help returns at once, so these keys do nothing then.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Bank_Help()
    End Sub

    Private Sub TextboxBankName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxBankName.KeyUp
        If Trim(TextboxBankName.Text) = "" Then
            ' Blanking the name, or leaving only spaces, empties the box. An edit keeps the loaded
            ' id (Edit refuses a search, so no other record can be loaded), so retyping the name
            ' still saves to that record.
            TextboxBankName.Text = "" : If OpType <> "Edit" Then TextboxBankName.Tag = ""
        End If
    End Sub


    Private Sub TextBoxOpenningBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxOpenningBalance.KeyPress
        Dim objsearch As New clsGblSearch
        ' Setting e.Handled to True swallows the key. Whether to reject it is decided by
        ' clsGblSearch.CheckNumber from the current text and the value 2.
        e.Handled = objsearch.CheckNumber(TextBoxOpenningBalance.Text, 2, e)
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' The form closes only on Yes.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub FormBankMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub FormBankMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Alt Then
            Talt = 1
        Else
            Talt = 0
            ' Enter moves focus like Tab except in the name box, where TextboxBankName_KeyDown
            ' uses Enter to search.
            If e.KeyCode = Keys.Enter And Not TextboxBankName.Focused Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        'NEW
        If Talt = 1 And e.KeyCode = Keys.N Then
            Dim et As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible Then tbrGeneral_ButtonClick(sender, et)
        End If

        'EDIT
        If Talt = 1 And e.KeyCode = Keys.E Then
            Dim et As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible Then tbrGeneral_ButtonClick(sender, et)
        End If

        'CANCEL
        If Talt = 1 And e.KeyCode = Keys.C Then
            Dim et As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible Then tbrGeneral_ButtonClick(sender, et)
        End If

        'DELETE
        If Talt = 1 And e.KeyCode = Keys.D Then
            Dim et As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible Then tbrGeneral_ButtonClick(sender, et)
        End If

        'PRINT
        If Talt = 1 And e.KeyCode = Keys.P And tbrGeneral.Buttons.Count > 9 Then
            Dim et As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible Then tbrGeneral_ButtonClick(sender, et)
        End If

        'CLOSE
        If Talt = 1 And e.KeyCode = Keys.X Then
            Dim et As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible Then tbrGeneral_ButtonClick(sender, et)
        End If
        'save
        If Talt = 1 And e.KeyCode = Keys.S Then
            Dim et As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible Then tbrGeneral_ButtonClick(sender, et)
        End If

        If Talt = 1 And e.KeyCode = Keys.H Then
            Dim et As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(8))
            If tbrGeneral.Buttons(8).Visible Then tbrGeneral_ButtonClick(sender, et)
        End If

        ' Reached only with Alt held, since the non-Alt path exits above.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub LabelName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelName.Click
        ' A click on the label behaves like F2 in the name box and opens the bank search.
        Dim e_help As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextboxBankName_KeyDown(sender, e_help)
    End Sub
End Class
End Namespace
