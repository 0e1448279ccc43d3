' Entry side of the enquiry form: a customer's request for products with quantities and rates,
' saved as one header with its product lines through the EnquirySave call. The toolbar handler
' sets the shared optype field that Save, the customer lookups and the enquiry-number key all
' read. ClearText resets optype, Enqstatus and the quotation id gQuoID. Enquiry_Help loads a saved
' enquiry and sets gQuoID when a quotation refers to it, which then blocks Edit and Delete. Grid
' rows keep the product id in the product cell's tag, and GridCalculation recomputes every amount
' and the total after each key, edit or row change.
Namespace ELMEVEX
Partial Public Class FormEnquiry

    ''' <summary>Back to the idle screen: everything cleared and locked except the enquiry number, from which a saved
    ''' enquiry is looked up.</summary>
    Private Sub Init()
        ClearText()
        txtEnqNO.Enabled = True
        txtEnqNO.Focus()
    End Sub
    ''' <summary>
    ''' Empties every listed box and its tag, so stored ids read as 0 through Val. It then restores
    ''' the defaults: country, the signed-in company and branch, today's date, the first state and
    ''' an existing customer.
    ''' </summary>
    Private Sub ClearText()
        optype = ""
        For Each Box In New TextBox() {txtEnqNO, TextboxName, TextBoxContactPerson, TextBoxAddress1, TextBoxAddress2, TextBoxCity, TextBoxAreaCode, txtStateCode,
                                       TextBoxCountry, TextBoxPhone, TxtMobile, TextBoxEmailId, txtRemarks, txtTotAmount, TxtRepeetenquiryno}
            Box.Text = "" : Box.Tag = ""
        Next
        TextBoxCountry.Text = "India"
        TextBoxCompany.Text = gblCompDet.Company : TextBoxCompany.Tag = gblCompDet.CompanyId
        TextBoxBranch.Text = gblBranchDet.Branch_Name : TextBoxBranch.Tag = gblBranchId
        DateTimePickerBDate.Value = Today
        If CmbState.Items.Count > 0 Then CmbState.SelectedIndex = 0
        RbExiting.Checked = True
        ' Clearing Enqstatus makes the next save send "Open". Setting gQuoID to 0 lifts the Edit
        ' and Delete lock.
        Enqstatus = "" : gQuoID = 0
        Lblcon.Visible = False
        ' Setting MaxRows to 0 drops all product rows and leaves one blank row for entry.
        griddetails.MaxRows = 0
        griddetails.MaxRows = 1
        ToolbarWhenLoad(tbrGeneral)
        ' Toolbar button 9 is hidden again after every toolbar reset; Enquiry_Help does the same.
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        For Each Ctl As Control In New Control() {txtEnqNO, DateTimePickerBDate, TextboxName, TextBoxContactPerson, TextBoxAddress1, TextBoxAddress2, TextBoxCity,
                                                  TextBoxAreaCode, CmbState, TextBoxCountry, TextBoxPhone, TxtMobile, TextBoxEmailId, txtRemarks, RbExiting, Rbnew,
                                                  TxtRepeetenquiryno, griddetails, ButtonAddRow, ButtonDeleteRow}
            Ctl.Enabled = Enable
        Next
        ' The cold-call button shows only while editing a new customer.
        ' CustomerType_CheckedChanged keeps it in step when the radio buttons change.
        btnColdCall.Visible = Enable And Rbnew.Checked
    End Sub

    Private Sub FormEnquiry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' States are loaded once at Load. The combo binds StateId as its value and StateName as
        ' its text, and its change handler reads StateCode from the bound row.
        StateDS = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select StateId,StateName,StateCode from StateMst order by StateName asc").OuterXml, "")
        If StateDS IsNot Nothing AndAlso StateDS.Tables.Count > 0 Then
            CmbState.DataSource = StateDS.Tables(0) : CmbState.ValueMember = "StateId" : CmbState.DisplayMember = "StateName"
        End If
        ' The product rows: their headers in row 0, the amount computed.
        griddetails.MaxCols = COLAmount
        ' Choose returns the caption at position Col, so column 1 gets "Sel". The captions line up
        ' only while the column constants run from 1 to 8 in this order.
        For Each Col In {COLSel, COLItemCode, COLProduct, COLHsn, COLQuantity, COlUnit, COLRate, COLAmount}
            griddetails.SetText(Col, 0, Choose(Col, "Sel", "Item Code", "Product", "HSN", "Quantity", "Unit", "Rate", "Amount"))
        Next
        Init()
    End Sub
    Private Sub FormEnquiry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form; any other key matters only when Alt is held.
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then Exit Sub
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Positions 3 and 6 hold F1 and are skipped. Array.IndexOf returns the first match, so
        ' Alt+F1 always lands on 3 and does nothing. A hidden button is never triggered, so Alt+S
        ' saves only while the Save button is shown.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            ' The shortcut calls the click handler directly, so it follows exactly the same rules
            ' as a mouse click.
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub FormEnquiry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormEnquiry_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub FormEnquiry_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated

    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' ClearText runs before optype is set, because ClearText empties it.
                ClearText()
                optype = "New"
                Enable_Disable_Controls(True)
                ' The number box stays locked. Save sends Val of its empty text, which is 0 for a
                ' new enquiry.
                txtEnqNO.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
                TextboxName.Focus()
            Case "Edit"
                ' An enquiry that a quotation was made from stays as it is.
                If gQuoID <> 0 Then MsgBox(Lblcon.Text, MsgBoxStyle.Information, Me.Text) : Exit Sub
                optype = "Edit"
                Enable_Disable_Controls(True)
                txtEnqNO.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' A quotation blocks deletion for the same reason it blocks editing.
                If gQuoID <> 0 Then MsgBox(Lblcon.Text, MsgBoxStyle.Information, Me.Text) : Exit Sub
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                optype = "Delete"
                Save()
            Case "Save"
                Save()
            Case "Mode"
                ' After confirmation, Init discards unsaved input and returns to the idle screen.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Exit"
                Me.Close()
            Case "Help"
                ' optype is cleared before the search so the loaded enquiry opens read-only.
                optype = "" : Enquiry_Help()
        End Select
    End Sub

    Private Sub CustomerType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rbnew.CheckedChanged, RbExiting.CheckedChanged
        ' Fires for both radio buttons. CustomerType mirrors whichever one is now checked.
        CustomerType = IIf(Rbnew.Checked, "New", "Existing")
        btnColdCall.Visible = Rbnew.Checked And optype <> ""
        ' While editing, switching the type drops any picked customer id, so an existing customer
        ' must be picked again. Enquiry_Help sets the radios while optype is empty, so loading an
        ' enquiry keeps its id.
        If optype <> "" Then TextboxName.Tag = ""
    End Sub
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        ' The handler acts only when SelectedItem is a DataRowView, that is, once the combo is
        ' bound. Appending "" turns a null StateCode into an empty text.
        If TypeOf CmbState.SelectedItem Is DataRowView Then txtStateCode.Text = Trim(CType(CmbState.SelectedItem, DataRowView).Item("StateCode") & "")
    End Sub

    ''' <summary>An existing customer is picked from the customer master; a new one is typed or taken from a cold call.</summary>
    Private Sub TextboxName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        ' Lookups are allowed only while adding or editing.
        If optype <> "New" And optype <> "Edit" Then Exit Sub
        If Rbnew.Checked Then
            ' For a new customer, Enter does nothing and F2 opens the cold-call search.
            If e.KeyCode = Keys.F2 Then btnColdCall_Click(sender, e)
            Exit Sub
        End If
        ' The search lists customers of this company or those marked Common='1'.
        Dim Ret = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextboxName.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common='1')", "")
        If Not Ret.Ret Then Exit Sub
        ' The Tag receives the customer id, which Validate_ToSave requires for an existing
        ' customer.
        TextboxName.Text = Trim(Ret.Customer_Name) : TextboxName.Tag = Ret.Customer_Id
        TextBoxContactPerson.Text = Trim(Ret.Contact_Person)
        TextBoxAddress1.Text = Trim(Ret.Address1) : TextBoxAddress2.Text = Trim(Ret.Address2)
        TextBoxCity.Text = Trim(Ret.City) : TextBoxAreaCode.Text = Trim(Ret.Zip_Code)
        TextBoxPhone.Text = Trim(Ret.Phone) : TextBoxEmailId.Text = Trim(Ret.EmailId)
        ' A blank country keeps the current text. The state is set only for a non-zero id.
        If Trim(Ret.Country) <> "" Then TextBoxCountry.Text = Trim(Ret.Country)
        If CmbState.Items.Count > 0 And Ret.StateId <> 0 Then CmbState.SelectedValue = CStr(Ret.StateId)
    End Sub
    Private Sub btnColdCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColdCall.Click
        ' The cold-call search is limited to the current company.
        Dim Ret = New clsGblSearch().ELMEVEX_COLD_CALL_Help_Customer(Trim(TextboxName.Text), " and TCC.COMPANY_ID = " & gblCompDet.CompanyId)
        If Not Ret.Ret Then Exit Sub
        ' A cold-call customer has no customer master id, so the Tag is emptied and the enquiry is
        ' saved with CustomerId 0.
        TextboxName.Text = Ret.CUSTOMER_NAME : TextboxName.Tag = ""
        TextBoxContactPerson.Text = Ret.CONTACT_PERSON
        TextBoxAddress1.Text = Ret.ADDRESS1 : TextBoxAddress2.Text = Ret.ADDRESS2
        TextBoxCity.Text = Ret.CITY : TextBoxAreaCode.Text = Ret.PINCODE
        TextBoxCountry.Text = Ret.COUNTRY : TextBoxEmailId.Text = Ret.EMAIL_ID
        TextBoxPhone.Text = Ret.PHONE : TxtMobile.Text = Ret.MOBILE
        If CmbState.Items.Count > 0 And Ret.STATE_ID <> 0 Then CmbState.SelectedValue = CStr(Ret.STATE_ID)
    End Sub

#Region "Grid"
    ''' <summary>Enter or F2 on the item code or product column picks the product; the amounts follow each key.</summary>
    Private Sub griddetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles griddetails.KeyDownEvent
        Dim Col As Integer = griddetails.ActiveCol, Row As Integer = griddetails.ActiveRow
        ' A product lookup runs only for Enter or F2 on the item code or product column.
        If (e.keyCode = Keys.Return Or e.keyCode = Keys.F2) And (Col = COLItemCode Or Col = COLProduct) Then
            griddetails.Row = Row : griddetails.Col = Col
            ' Only products marked active are offered.
            Dim Ret = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(griddetails.Text), " and V.Active='Y'")
            If Ret.Ret Then
                ' The HSN code is fetched separately by product id. When no row comes back, the
                ' HSN cell is left as it was.
                Dim Hsn = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select isnull(PHSNCode,'') as PHSNCode from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Ret.Product_Details_Id).OuterXml, "")
                griddetails.SetText(COLSel, Row, "1")
                griddetails.SetText(COLItemCode, Row, Ret.ItemCode)
                griddetails.SetText(COLProduct, Row, Ret.Product_Details_Description)
                ' The product cell's tag takes the product id. Validation and Save count a row as
                ' filled only when this tag is non-zero.
                griddetails.Col = COLProduct : griddetails.CellTag = Ret.Product_Details_Id
                If Hsn IsNot Nothing AndAlso Hsn.Tables.Count > 0 AndAlso Hsn.Tables(0).Rows.Count > 0 Then griddetails.SetText(COLHsn, Row, Hsn.Tables(0).Rows(0)(0))
                griddetails.SetText(COlUnit, Row, Ret.UOM_Description)
                griddetails.SetText(COLRate, Row, Format(Ret.Sales_Rate, "0.00"))
                ' The cursor moves to quantity, the one value the lookup does not fill.
                griddetails.SetActiveCell(COLQuantity, Row)
            End If
        End If
        ' Amounts are recomputed after every key in the grid, whether or not a lookup ran.
        GridCalculation()
    End Sub
    Private Sub griddetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles griddetails.EditChange
        GridCalculation()
    End Sub
    ''' <summary>
    ''' Each row's amount is quantity times rate. For example, 3 at 12.50 shows "37.50", and a zero
    ''' product is shown as blank. Every row adds to the total, whether or not a product was picked.
    ''' </summary>
    Private Sub GridCalculation()
        Dim Total As Double = 0
        With griddetails
            For i = 1 To .MaxRows
                .Row = i
                .Col = COLQuantity : Dim Qty = Val(.Text)
                .Col = COLRate : Dim Rate = Val(.Text)
                .SetText(COLAmount, i, IIf(Qty * Rate = 0, "", Format(Qty * Rate, "0.00")))
                Total += Qty * Rate
            Next
        End With
        txtTotAmount.Text = Format(Total, "0.00")
    End Sub
    Private Sub ButtonAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddRow.Click
        ' Adds a blank row at the end and moves the cursor to its item code cell.
        griddetails.MaxRows += 1
        griddetails.SetActiveCell(COLItemCode, griddetails.MaxRows)
    End Sub
    Private Sub ButtonDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click
        ' Nothing happens when no valid row is active.
        If griddetails.ActiveRow < 1 Or griddetails.ActiveRow > griddetails.MaxRows Then Exit Sub
        griddetails.DeleteRows(griddetails.ActiveRow, 1)
        ' After the active row is removed, the row count is cut by one.
        griddetails.MaxRows -= 1
        ' At least one row always remains for entry.
        If griddetails.MaxRows = 0 Then griddetails.MaxRows = 1
        GridCalculation()
    End Sub
#End Region

#Region "Save, Help"
    ''' <summary>
    ''' Each failed check shows its message and exits, leaving the function's default False. A
    ''' delete skips every check.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If optype = "Delete" Then Return True
        If Trim(TextboxName.Text) = "" Then
            MsgBox("Please Enter the Customer Name", MsgBoxStyle.Information, Me.Text)
            TextboxName.Focus() : Exit Function
        End If
        ' An existing customer must come from the customer master, so its id cannot be 0.
        If RbExiting.Checked And Val(TextboxName.Tag) = 0 Then
            MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Information, Me.Text)
            TextboxName.Focus() : Exit Function
        End If
        If Trim(TextBoxContactPerson.Text) = "" Then
            MsgBox("Please Enter the Contact Person", MsgBoxStyle.Information, Me.Text)
            TextBoxContactPerson.Focus() : Exit Function
        End If
        ' Either a phone or a mobile number is enough.
        If Trim(TextBoxPhone.Text) = "" And Trim(TxtMobile.Text) = "" Then
            MsgBox("Please Enter the Phone or Mobile No", MsgBoxStyle.Information, Me.Text)
            TextBoxPhone.Focus() : Exit Function
        End If
        ' NoOFRow counts rows that have a product, and rows without one are ignored. Each product
        ' row needs a quantity above 0; for example, a zero in row 2 stops with "row 2".
        NoOFRow = 0
        For i = 1 To griddetails.MaxRows
            griddetails.Row = i : griddetails.Col = COLProduct
            If Val(griddetails.CellTag) = 0 Then Continue For
            griddetails.Col = COLQuantity
            If Val(griddetails.Text) <= 0 Then
                MsgBox("Please Enter the Quantity in row " & i, MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            NoOFRow += 1
        Next
        If NoOFRow = 0 Then
            MsgBox("Please Enter the Product Details", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>Sends the header and its product rows in one call (EnquirySave); a reply that reads as a non-zero
    ''' number is the saved id.</summary>
    Private Sub Save()
        If Not Validate_ToSave() Then Exit Sub
        ' Amounts are recomputed once more so that AMOUNT and TOTAL_AMOUNT match the quantities
        ' and rates being sent.
        GridCalculation()
        Dim ds As New DataSet("ELMEVEX_CRM_ENQUIRY")
        Dim Hdr As New DataTable("ELMEVEX_CRM_ENQUIRY_HEADER")
        For Each Col In New String() {"ENQUIRY_ID", "ENQUIRY_NO", "COMPANY_ID", "BRANCH_ID", "STATE_ID", "CustomerId", "Created_By"}
            Hdr.Columns.Add(Col, GetType(Long))
        Next
        Hdr.Columns.Add("ENQUIRY_DATE", GetType(Date))
        Hdr.Columns.Add("TOTAL_AMOUNT", GetType(Double))
        For Each Col In New String() {"CUSTOMER_NAME", "CONTACT_PERSON", "ADDRESS1", "ADDRESS2", "PINCODE", "CITY", "STATE_CODE", "STATE_NAME", "COUNTRY", "EMAIL_ID",
                                      "REMARKS", "FISCAL_YEAR", "PHONE", "MOBILE", "ENQUIRY_STATUS", "CustomerType", "REPEAT_ENQUIRY_NO", "OpType"}
            Hdr.Columns.Add(Col, GetType(String))
        Next
        Dim dr As DataRow = Hdr.NewRow
        ' ENQUIRY_ID is 0 for a new enquiry, because ClearText emptied the tag.
        dr("ENQUIRY_ID") = Val(txtEnqNO.Tag)
        dr("ENQUIRY_NO") = Val(txtEnqNO.Text)
        dr("COMPANY_ID") = gblCompDet.CompanyId
        dr("BRANCH_ID") = gblBranchId
        dr("STATE_ID") = Val(CmbState.SelectedValue)
        dr("CustomerId") = Val(TextboxName.Tag)
        dr("Created_By") = gblUserId
        ' Only the date part is stored; the time of day is dropped.
        dr("ENQUIRY_DATE") = DateTimePickerBDate.Value.Date
        dr("TOTAL_AMOUNT") = Val(txtTotAmount.Text)
        dr("CUSTOMER_NAME") = Trim(TextboxName.Text)
        dr("CONTACT_PERSON") = Trim(TextBoxContactPerson.Text)
        dr("ADDRESS1") = Trim(TextBoxAddress1.Text)
        dr("ADDRESS2") = Trim(TextBoxAddress2.Text)
        dr("PINCODE") = Trim(TextBoxAreaCode.Text)
        dr("CITY") = Trim(TextBoxCity.Text)
        dr("STATE_CODE") = Trim(txtStateCode.Text)
        dr("STATE_NAME") = Trim(CmbState.Text)
        dr("COUNTRY") = Trim(TextBoxCountry.Text)
        dr("EMAIL_ID") = Trim(TextBoxEmailId.Text)
        dr("REMARKS") = Trim(txtRemarks.Text)
        dr("FISCAL_YEAR") = gblFiscalYear
        dr("PHONE") = Trim(TextBoxPhone.Text)
        dr("MOBILE") = Trim(TxtMobile.Text)
        ' A new enquiry goes out as "Open", while a loaded one resends the status it was read
        ' with.
        dr("ENQUIRY_STATUS") = IIf(Enqstatus = "", "Open", Enqstatus)
        dr("CustomerType") = IIf(Rbnew.Checked, "New", "Existing")
        dr("REPEAT_ENQUIRY_NO") = Trim(TxtRepeetenquiryno.Text)
        dr("OpType") = optype
        Hdr.Rows.Add(dr)
        ds.Tables.Add(Hdr)

        Dim Dtl As New DataTable("ELMEVEX_CRM_ENQUIRY_DETAIL")
        For Each Col In New String() {"ENQUIRY_DETAIL_ID", "ENQUIRY_ID", "SLNO", "PRODUCT_ID"}
            Dtl.Columns.Add(Col, GetType(Long))
        Next
        For Each Col In New String() {"QUANTITY", "RATE", "AMOUNT"}
            Dtl.Columns.Add(Col, GetType(Double))
        Next
        For Each Col In New String() {"ITEM_CODE", "PRODUCT_NAME", "HSN_CODE", "UNIT", "OpType"}
            Dtl.Columns.Add(Col, GetType(String))
        Next
        ' A delete sends the header only, with an empty detail table.
        If optype <> "Delete" Then
            For i = 1 To griddetails.MaxRows
                griddetails.Row = i : griddetails.Col = COLProduct
                If Val(griddetails.CellTag) = 0 Then Continue For
                Dim Line = Dtl.NewRow
                Line("ENQUIRY_DETAIL_ID") = 0
                Line("ENQUIRY_ID") = Val(txtEnqNO.Tag)
                ' SLNO numbers the kept rows without gaps. For example, products in grid rows 1
                ' and 3 become SLNO 1 and 2.
                Line("SLNO") = Dtl.Rows.Count + 1
                Line("PRODUCT_ID") = Val(griddetails.CellTag)
                ' Col still points at the product column here, so Text is the product description.
                Line("PRODUCT_NAME") = griddetails.Text
                griddetails.Col = COLItemCode : Line("ITEM_CODE") = griddetails.Text
                griddetails.Col = COLHsn : Line("HSN_CODE") = griddetails.Text
                griddetails.Col = COLQuantity : Line("QUANTITY") = Val(griddetails.Text)
                griddetails.Col = COlUnit : Line("UNIT") = griddetails.Text
                griddetails.Col = COLRate : Line("RATE") = Val(griddetails.Text)
                griddetails.Col = COLAmount : Line("AMOUNT") = Val(griddetails.Text)
                ' Every line goes out as "New" with detail id 0, even during an Edit.
                Line("OpType") = "New"
                Dtl.Rows.Add(Line)
            Next
        End If
        ds.Tables.Add(Dtl)

        Dim StrRes As String
        Try
            ' The wait cursor is always reset in Finally. On a failed call, optype stays unchanged
            ' so Save can be tried again.
            Cursor = Cursors.WaitCursor
            StrRes = New WovenServ.WovenService().EnquirySave(GetXMLDoc(ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
        If optype = "Delete" Then
            ' A delete counts as done when the reply is empty or a positive number.
            If Trim(StrRes) = "" Or Val(StrRes) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ' After saving, the screen is cleared back to idle rather than showing the stored
            ' enquiry.
            Init()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>Finds a saved enquiry of the company and fiscal year (its numbers run per year) by its number and shows it with its product rows.</summary>
    Private Sub Enquiry_Help()
        ' The search is limited to the current company and fiscal year, both appended to its
        ' condition string.
        Dim Ret = New clsGblSearch().ELMEVEX_Enquiry_Help(Trim(txtEnqNO.Text), " and eh.COMPANY_ID = " & gblCompDet.CompanyId & " and eh.FISCAL_YEAR = '" & gblFiscalYear & "'")
        If Not Ret.Ret Then Exit Sub
        ' ClearText runs first, so optype is empty and gQuoID is 0 before the lock is checked
        ' again below.
        ClearText()
        txtEnqNO.Text = Ret.ENQUIRY_NO : txtEnqNO.Tag = Ret.ENQUIRY_ID
        ' The date arrives as "dd/MM/yyyy" text. It is parsed with the invariant culture, and text
        ' in any other form throws.
        DateTimePickerBDate.Value = Date.ParseExact(Trim(Ret.ENQUIRY_DATE), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        If Ret.CustomerType = "New" Then Rbnew.Checked = True Else RbExiting.Checked = True
        ' A new customer has no id, so the Tag stays empty rather than holding "0".
        TextboxName.Text = Ret.CUSTOMER_NAME : TextboxName.Tag = IIf(Val(Ret.CustomerId) = 0, "", Ret.CustomerId)
        TextBoxContactPerson.Text = Ret.CONTACT_PERSON
        TextBoxAddress1.Text = Ret.ADDRESS1 : TextBoxAddress2.Text = Ret.ADDRESS2
        TextBoxCity.Text = Ret.CITY : TextBoxAreaCode.Text = Ret.PINCODE
        If CmbState.Items.Count > 0 Then CmbState.SelectedValue = CStr(Ret.STATE_ID)
        ' Setting the state above fires the combo handler, which fills txtStateCode. That value is
        ' then overwritten here with the stored code.
        txtStateCode.Text = Ret.STATE_CODE
        TextBoxCountry.Text = Ret.COUNTRY : TextBoxEmailId.Text = Ret.EMAIL_ID
        TextBoxPhone.Text = Ret.PHONE : TxtMobile.Text = Ret.MOBILE
        txtRemarks.Text = Ret.Remarks
        ' The status is kept so that a later Save resends it unchanged.
        Enqstatus = Ret.EnqStatus
        Dim Lines = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select ITEM_CODE,PRODUCT_NAME,HSN_CODE,QUANTITY,UNIT,RATE,PRODUCT_ID from ELMEVEX_CRM_ENQUIRY_DETAIL where ENQUIRY_ID=" &
                                                                        Ret.ENQUIRY_ID & " order by SLNO").OuterXml, "")
        If Lines IsNot Nothing AndAlso Lines.Tables.Count > 0 AndAlso Lines.Tables(0).Rows.Count > 0 Then
            ' The grid gets exactly one row per stored line, with no blank row. An enquiry without
            ' lines keeps the single blank row from ClearText.
            griddetails.MaxRows = Lines.Tables(0).Rows.Count
            For i = 1 To griddetails.MaxRows
                Dim L = Lines.Tables(0).Rows(i - 1)
                griddetails.SetText(COLSel, i, "1")
                griddetails.SetText(COLItemCode, i, L("ITEM_CODE") & "")
                griddetails.SetText(COLProduct, i, L("PRODUCT_NAME") & "")
                ' The product id goes back into the tag so the rows count as filled when saved
                ' again.
                griddetails.Row = i : griddetails.Col = COLProduct : griddetails.CellTag = L("PRODUCT_ID") & ""
                griddetails.SetText(COLHsn, i, L("HSN_CODE") & "")
                griddetails.SetText(COLQuantity, i, Format(Val(L("QUANTITY") & ""), "0.00"))
                griddetails.SetText(COlUnit, i, L("UNIT") & "")
                griddetails.SetText(COLRate, i, Format(Val(L("RATE") & ""), "0.00"))
            Next
        End If
        ' Amounts and the total are recomputed from quantity and rate; no stored amount is read.
        GridCalculation()
        ' A quotation made from the enquiry locks it.
        Dim Quo = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select QUOTATION_ID from ELMEVEX_CRM_QUOTATION_HEADER where ENQUIRY_ID=" & Ret.ENQUIRY_ID).OuterXml, "")
        ' Any quotation for this enquiry sets gQuoID, and only the first id found is kept.
        If Quo IsNot Nothing AndAlso Quo.Tables.Count > 0 AndAlso Quo.Tables(0).Rows.Count > 0 Then gQuoID = Val(Quo.Tables(0).Rows(0)(0))
        Lblcon.Visible = (gQuoID <> 0)
        ToolbarWhenEditOrDelete(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        ' The loaded enquiry stays read-only, and only the number box is open for another search.
        Enable_Disable_Controls(False)
        txtEnqNO.Enabled = True
    End Sub
    Private Sub txtEnqNO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnqNO.KeyDown
        ' The search runs only on the idle screen, with optype empty.
        If (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) And optype = "" Then Enquiry_Help()
    End Sub
#End Region

End Class
End Namespace
