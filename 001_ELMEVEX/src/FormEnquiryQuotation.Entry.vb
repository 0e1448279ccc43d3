' Builds a quotation from a customer enquiry and saves it with its product rows through the web
' service. A quotation starts in one of two ways. Add followed by Enter or F2 on the enquiry
' number copies an unquoted enquiry's customer and lines into the form. Otherwise the
' quotation-number lookup loads a saved quotation, which Edit then unlocks. The shared optype
' field ("", "New", "Edit", "Delete") decides which keys act and what Save sends. The product
' cell's CellTag carries each row's product id, and rows whose tag is zero are left out of
' validation and of the saved lines. GridCalculation recomputes the row amounts and the header
' totals after each grid change and again just before saving.
Imports System.Globalization

Namespace ELMEVEX
Partial Public Class FormEnquiryQuotation

    ''' <summary>Back to the idle screen: everything cleared and locked except the quotation number, from which a
    ''' saved quotation is looked up.</summary>
    Private Sub Init()
        ' ClearText ends by disabling every entry control, the quotation number included, so the
        ' quotation number must be re-enabled after it and not before.
        ClearText()
        TextQuotationNo.Enabled = True
        TextQuotationNo.Focus()
    End Sub
    Private Sub ClearText()
        ' Clearing optype returns the form to idle, where only the quotation-number lookup reacts
        ' to keys.
        optype = ""
        For Each Box In New TextBox() {TextQuotationNo, TextEnqNo, txtCustomerName, TextConectPerson, TextAdd1, TextAdd2, TextCity, TextPinCon, txtStateCode, TextCountry,
                                       TextPhoneNo, TextMobileNo, TextEmailId, TextRemarks, txtSubject, TextTerms, Textpaytearms, TextGrossAmt, TextDiscAmt, TextGSTAmt,
                                       TextCessAmt, TextNetAmt}
            Box.Text = "" : Box.Tag = ""
        Next
        TextBoxCompany.Text = gblCompDet.Company : TextBoxCompany.Tag = gblCompDet.CompanyId
        TextBoxBranch.Text = gblBranchDet.Branch_Name : TextBoxBranch.Tag = gblBranchId
        DTDateQuotation.Value = Today : EnqDate.Value = Today
        ' The state list is filled in Load before the first Init, so it normally has items here;
        ' the check avoids an error when the state query returned nothing.
        If CmbState.Items.Count > 0 Then CmbState.SelectedIndex = 0
        RadioButtonPipeline.Checked = True
        gQuoID = 0
        ' Setting MaxRows to zero drops every row; setting it back to one leaves a single blank
        ' row to type into.
        griddetails.MaxRows = 0
        griddetails.MaxRows = 1
        ToolbarWhenLoad(tbrGeneral)
        ' Toolbar button 9 stays hidden after the toolbar reset, here and again after a lookup.
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        For Each Ctl As Control In New Control() {TextQuotationNo, DTDateQuotation, TextEnqNo, txtCustomerName, TextConectPerson, TextAdd1, TextAdd2, TextCity, TextPinCon,
                                                  CmbState, TextCountry, TextPhoneNo, TextMobileNo, TextEmailId, TextRemarks, txtSubject, TextTerms, Textpaytearms,
                                                  RadioButtonPipeline, RadioButtonConfirm, RadioButtonDrop, griddetails, ButtonAddRow, ButtonDeleteRow}
            Ctl.Enabled = Enable
        Next
        ' The enquiry date is never editable; it only ever comes from the chosen enquiry.
        EnqDate.Enabled = False
    End Sub

    Private Sub FormEnquiryQuotation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The state list is loaded before Init runs, because ClearText selects its first entry.
        StateDS = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select StateId,StateName,StateCode from StateMst order by StateName asc").OuterXml, "")
        If StateDS IsNot Nothing AndAlso StateDS.Tables.Count > 0 Then
            CmbState.DataSource = StateDS.Tables(0) : CmbState.ValueMember = "StateId" : CmbState.DisplayMember = "StateName"
        End If
        ' The product rows: their headers in row 0; the image column is not used here.
        griddetails.MaxCols = COLAMOUNT
        ' Choose is 1-based, so these headings land on the right columns only while the column
        ' constants run from 1 upward in this order.
        For Col = COLSel To COLAMOUNT
            griddetails.SetText(Col, 0, Choose(Col, "Sel", "Item Code", "Product", "HSN", "Quantity", "Unit", "Rate", "Disc %", "GST %", "Cess %", "Amount"))
        Next
        Init()
    End Sub
    Private Sub FormEnquiryQuotation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then Exit Sub
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub FormEnquiryQuotation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormEnquiryQuotation_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Buttons are told apart by their Tag text, not their position. "Mode" is the cancel
        ' action.
        Select Case e.Button.Tag
            Case "Add"
                ' ClearText resets optype to "", so "New" has to be set after it.
                ClearText()
                optype = "New"
                Enable_Disable_Controls(True)
                TextQuotationNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
                TextEnqNo.Focus()
            Case "Edit"
                optype = "Edit"
                Enable_Disable_Controls(True)
                ' In Edit the enquiry link and the quotation number stay fixed; only the other
                ' details and the lines change.
                TextQuotationNo.Enabled = False : TextEnqNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                optype = "Delete"
                ' With optype "Delete", Validate_ToSave passes at once and Save sends the header
                ' with an empty line table.
                Save()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Exit"
                Me.Close()
            Case "Help"
                ' Clearing optype first leaves the form idle even when the lookup is cancelled.
                optype = "" : Quotation_Help()
        End Select
    End Sub
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        ' The bound row's StateCode fills the code box; appending "" turns a database null into an
        ' empty string.
        If TypeOf CmbState.SelectedItem Is DataRowView Then txtStateCode.Text = Trim(CType(CmbState.SelectedItem, DataRowView).Item("StateCode") & "")
    End Sub

    ''' <summary>A new quotation is made from an enquiry that has none yet: its customer and its product rows.</summary>
    Private Sub TextEnqNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEnqNo.KeyDown
        ' Enquiries are only picked while adding a new quotation.
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or optype <> "New" Then Exit Sub
        ' Only enquiries of this company with no quotation yet are offered. The coalesce matters
        ' because a null in a NOT IN list makes the test false for every enquiry.
        Dim Ret = New clsGblSearch().ELMEVEX_Enquiry_Help(Trim(TextEnqNo.Text), " and eh.COMPANY_ID = " & gblCompDet.CompanyId &
                                                          " and eh.ENQUIRY_ID not in (select coalesce(ENQUIRY_ID,0) from ELMEVEX_CRM_QUOTATION_HEADER)")
        If Not Ret.Ret Then Exit Sub
        TextEnqNo.Text = Ret.ENQUIRY_NO : TextEnqNo.Tag = Ret.ENQUIRY_ID
        ' The date arrives as day/month/year text. ParseExact throws on any other layout.
        EnqDate.Value = Date.ParseExact(Trim(Ret.ENQUIRY_DATE), "dd/MM/yyyy", CultureInfo.InvariantCulture)
        txtCustomerName.Text = Ret.CUSTOMER_NAME : txtCustomerName.Tag = Val(Ret.CustomerId)
        TextConectPerson.Text = Ret.CONTACT_PERSON
        TextAdd1.Text = Ret.ADDRESS1 : TextAdd2.Text = Ret.ADDRESS2
        TextCity.Text = Ret.CITY : TextPinCon.Text = Ret.PINCODE
        If CmbState.Items.Count > 0 Then CmbState.SelectedValue = CStr(Ret.STATE_ID)
        TextCountry.Text = Ret.COUNTRY : TextEmailId.Text = Ret.EMAIL_ID
        TextPhoneNo.Text = Ret.PHONE : TextMobileNo.Text = Ret.MOBILE
        ' The columns come in the order ShowLines expects. Discount and cess start at zero, and
        ' GST comes from the product's tax. The left joins keep an enquiry line whose product or
        ' tax is missing, and its GST then reads 0.
        ShowLines("select D.ITEM_CODE,D.PRODUCT_NAME,D.HSN_CODE,D.QUANTITY,D.UNIT,D.RATE,0 as DISC_PER,isnull(T.Tax_Percentage,0) as GST_PER,0 as CESS_PER,D.PRODUCT_ID" &
                  " from ELMEVEX_CRM_ENQUIRY_DETAIL D left outer join ELMEVEX_Product_Details_MST P on P.Product_Details_Id=D.PRODUCT_ID left outer join ELMEVEX_TAX_MST T on T.Tax_Id=P.Tax_Id" &
                  " where D.ENQUIRY_ID=" & Ret.ENQUIRY_ID & " order by D.SLNO")
    End Sub

#Region "Grid"
    ''' <summary>Fills the rows from a query giving item code, product, HSN, quantity, unit, rate, the three percentages
    ''' and the product id, in that order.</summary>
    Private Sub ShowLines(ByVal Sql As String)
        ' Whatever was in the grid is replaced, so a reload never mixes old and new lines.
        Dim Lines = GetDataSet(New WovenServ.WovenService().ExecuteQuery(Sql).OuterXml, "")
        griddetails.MaxRows = 0 : griddetails.MaxRows = 1
        ' With no lines the grid keeps one blank row, and the recalculation still runs so all
        ' totals read 0.00.
        If Lines Is Nothing OrElse Lines.Tables.Count = 0 OrElse Lines.Tables(0).Rows.Count = 0 Then GridCalculation() : Exit Sub
        griddetails.MaxRows = Lines.Tables(0).Rows.Count
        For i = 1 To griddetails.MaxRows
            Dim L = Lines.Tables(0).Rows(i - 1)
            griddetails.SetText(COLSel, i, "1")
            For Col = COLItemCode To COLExPer
                ' The query column index is the grid column minus COLItemCode, so query column 0
                ' fills the item code and column 8 fills the cess percentage.
                Dim V = L(Col - COLItemCode) & ""
                ' Quantity, and every column from the rate onward, is shown to two places, so "5"
                ' becomes "5.00". Codes, names and units are shown as they arrive.
                griddetails.SetText(Col, i, IIf(Col = COLAct_Qty Or Col >= COLActRate, Format(Val(V), "0.00"), V))
            Next
            ' Query column 9, the product id, goes into the product cell's tag. That tag is what
            ' marks the row as a real line for validation and saving.
            griddetails.Row = i : griddetails.Col = COLProduct : griddetails.CellTag = L(9) & ""
        Next
        GridCalculation()
    End Sub
    ''' <summary>Enter or F2 on the item code or product column picks the product with its GST rate; the amounts follow
    ''' each key.</summary>
    Private Sub griddetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles griddetails.KeyDownEvent
        ' The grid's Row and Col are moved to the active cell so that Text returns what was typed
        ' there as the search term.
        Dim Col As Integer = griddetails.ActiveCol, Row As Integer = griddetails.ActiveRow
        If (e.keyCode = Keys.Return Or e.keyCode = Keys.F2) And (Col = COLItemCode Or Col = COLProduct) Then
            griddetails.Row = Row : griddetails.Col = Col
            Dim Ret = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(griddetails.Text), " and V.Active='Y'")
            If Ret.Ret Then
                ' The picked row receives the help's sales rate, not any rate held on the product
                ' record.
                ShowLinesRow(Row, Ret.Product_Details_Id, Ret.Sales_Rate)
                ' The cursor moves to the quantity, which the pick leaves as it was.
                griddetails.SetActiveCell(COLAct_Qty, Row)
            End If
        End If
        ' Totals are refreshed on every key in any column, not only after a pick.
        GridCalculation()
    End Sub
    Private Sub ShowLinesRow(ByVal Row As Integer, ByVal ProductId As Long, ByVal Rate As Double)
        ' The isnull calls turn a missing HSN or unit into an empty string and a missing tax into
        ' 0.
        Dim P = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select V.ItemCode,V.Product_Details_Description,isnull(P.PHSNCode,''),isnull(V.UOM_Description,''),isnull(V.Tax_Percentage,0)" &
                           " from ELMEVEX_View_Product_Details_General V join ELMEVEX_Product_Details_MST P on P.Product_Details_Id=V.Product_Details_Id where V.Product_Details_Id=" & ProductId).OuterXml, "")
        ' If the product row cannot be read, the grid row is left exactly as it was.
        If P Is Nothing OrElse P.Tables.Count = 0 OrElse P.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim R = P.Tables(0).Rows(0)
        griddetails.SetText(COLSel, Row, "1")
        griddetails.SetText(COLItemCode, Row, R(0) & "")
        griddetails.SetText(COLProduct, Row, R(1) & "")
        ' Writing the product id into the tag is what makes this row count in validation and in
        ' Save.
        griddetails.Row = Row : griddetails.Col = COLProduct : griddetails.CellTag = ProductId
        griddetails.SetText(COLHsn, Row, R(2) & "")
        griddetails.SetText(COLActUnit, Row, R(3) & "")
        griddetails.SetText(COLActRate, Row, Format(Rate, "0.00"))
        griddetails.SetText(COLGSTPer, Row, Format(Val(R(4) & ""), "0.00"))
    End Sub
    Private Sub griddetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles griddetails.EditChange
        GridCalculation()
    End Sub
    ''' <summary>Each row: quantity x rate less its discount is its amount; GST and cess on that amount. The totals add
    ''' them up: net = gross - discount + GST + cess.</summary>
    Private Sub GridCalculation()
        Dim Gross, Disc, GST, Cess As Double
        For i = 1 To griddetails.MaxRows
            ' Each read moves the grid's current Row and Col; Val turns a blank cell into 0.
            Dim V = Function(c As Integer) As Double
                        griddetails.Row = i : griddetails.Col = c : Return Val(griddetails.Text)
                    End Function
            ' For example, a quantity of 10 at a rate of 25.00 gives 250. A 10% discount takes off
            ' 25.00, leaving 225.00. GST at 18% adds 40.50 and a cess of 0 adds nothing, so the
            ' net is 250 - 25 + 40.50 + 0 = 265.50.
            Dim Value = V(COLAct_Qty) * V(COLActRate)
            Dim RowDisc = Math.Round(Value * V(COLDiscPer) / 100, 2)
            Dim Amount = Value - RowDisc
            ' A row that comes to zero shows a blank amount, so empty rows stay empty.
            griddetails.SetText(COLAMOUNT, i, IIf(Amount = 0, "", Format(Amount, "0.00")))
            Gross += Value : Disc += RowDisc
            ' GST and cess are rounded per row before adding, so the totals equal the sum of the
            ' rounded row figures.
            GST += Math.Round(Amount * V(COLGSTPer) / 100, 2)
            Cess += Math.Round(Amount * V(COLExPer) / 100, 2)
        Next
        TextGrossAmt.Text = Format(Gross, "0.00") : TextDiscAmt.Text = Format(Disc, "0.00")
        TextGSTAmt.Text = Format(GST, "0.00") : TextCessAmt.Text = Format(Cess, "0.00")
        TextNetAmt.Text = Format(Gross - Disc + GST + Cess, "0.00")
    End Sub
    Private Sub ButtonAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddRow.Click
        griddetails.MaxRows += 1
        ' The cursor goes to the new last row's item code, ready for a product pick.
        griddetails.SetActiveCell(COLItemCode, griddetails.MaxRows)
    End Sub
    Private Sub ButtonDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click
        If griddetails.ActiveRow < 1 Or griddetails.ActiveRow > griddetails.MaxRows Then Exit Sub
        ' DeleteRows moves the rows below up by one, and the row count is then reduced to match.
        griddetails.DeleteRows(griddetails.ActiveRow, 1)
        griddetails.MaxRows -= 1
        ' The grid always keeps at least one row to type into.
        If griddetails.MaxRows = 0 Then griddetails.MaxRows = 1
        GridCalculation()
    End Sub
#End Region

#Region "Save, Help"
    Private Function Validate_ToSave() As Boolean
        ' A delete needs no field checks.
        If optype = "Delete" Then Return True
        If Val(TextEnqNo.Tag) = 0 Then
            MsgBox("Please Select the Enquiry No", MsgBoxStyle.Information, Me.Text)
            ' Exit Function returns False, the default value, so Save stops here.
            TextEnqNo.Focus() : Exit Function
        End If
        If Trim(txtCustomerName.Text) = "" Then
            MsgBox("Please Enter the Customer Name", MsgBoxStyle.Information, Me.Text)
            txtCustomerName.Focus() : Exit Function
        End If
        If Trim(TextConectPerson.Text) = "" Then
            MsgBox("Please Enter the Contact Person", MsgBoxStyle.Information, Me.Text)
            TextConectPerson.Focus() : Exit Function
        End If
        ' Either a phone number or a mobile number is enough.
        If Trim(TextPhoneNo.Text) = "" And Trim(TextMobileNo.Text) = "" Then
            MsgBox("Please Enter the Phone or Mobile No", MsgBoxStyle.Information, Me.Text)
            TextPhoneNo.Focus() : Exit Function
        End If
        ' NoOFRow counts the rows that have a product.
        NoOFRow = 0
        For i = 1 To griddetails.MaxRows
            griddetails.Row = i : griddetails.Col = COLProduct
            ' Rows with no product id are skipped rather than reported, so blank rows do no harm.
            If Val(griddetails.CellTag) = 0 Then Continue For
            griddetails.Col = COLAct_Qty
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

    ''' <summary>Sends the header and its product rows in one call (EnqQuotationSave); a reply that reads as a non-zero
    ''' number is the saved id.</summary>
    Private Sub Save()
        If Not Validate_ToSave() Then Exit Sub
        ' Recalculating first makes the header amounts match the grid as it stands at the moment
        ' of saving.
        GridCalculation()
        ' The dataset, table and column names and their types are what EnqQuotationSave reads.
        Dim ds As New DataSet("ELMEVEX_CRM_QUOTATION")
        Dim Hdr As New DataTable("ELMEVEX_CRM_QUOTATION_HEADER")
        For Each Col In New String() {"QUOTATION_ID", "QUOTATION_NO", "ENQUIRY_ID", "Customer_Id", "Company_Id", "Branch_Id", "State_Id", "Created_By"}
            Hdr.Columns.Add(Col, GetType(Long))
        Next
        Hdr.Columns.Add("QUOTATION_DATE", GetType(Date))
        For Each Col In New String() {"GROSS_AMOUNT", "DISC_AMOUNT", "GST_AMOUNT", "CESS_AMOUNT", "NET_AMOUNT"}
            Hdr.Columns.Add(Col, GetType(Double))
        Next
        For Each Col In New String() {"QUOTATION_STATUS", "CUSTOMER_NAME", "Contact_Person", "Address1", "Address2", "Pincode", "City", "STATE_CODE", "STATE_NAME", "COUNTRY",
                                      "EMAIL_ID", "REMARKS", "DELIVERY_TERMS", "PAYMENT_TERMS", "PHONE", "MOBILE", "Subjects", "FISCAL_YEAR", "OpType"}
            Hdr.Columns.Add(Col, GetType(String))
        Next
        Dim dr As DataRow = Hdr.NewRow
        ' A new quotation's tag is blank after ClearText, so it sends id 0; a loaded quotation
        ' sends its saved id.
        dr("QUOTATION_ID") = Val(TextQuotationNo.Tag)
        dr("QUOTATION_NO") = Val(TextQuotationNo.Text)
        dr("ENQUIRY_ID") = Val(TextEnqNo.Tag)
        dr("Customer_Id") = Val(txtCustomerName.Tag)
        dr("Company_Id") = gblCompDet.CompanyId
        dr("Branch_Id") = gblBranchId
        dr("State_Id") = Val(CmbState.SelectedValue)
        dr("Created_By") = gblUserId
        dr("QUOTATION_DATE") = DTDateQuotation.Value.Date
        dr("GROSS_AMOUNT") = Val(TextGrossAmt.Text) : dr("DISC_AMOUNT") = Val(TextDiscAmt.Text)
        dr("GST_AMOUNT") = Val(TextGSTAmt.Text) : dr("CESS_AMOUNT") = Val(TextCessAmt.Text)
        dr("NET_AMOUNT") = Val(TextNetAmt.Text)
        ' P pipeline, C confirmed (a sales quotation can then be made from it), D dropped.
        dr("QUOTATION_STATUS") = IIf(RadioButtonConfirm.Checked, "C", IIf(RadioButtonDrop.Checked, "D", "P"))
        dr("CUSTOMER_NAME") = Trim(txtCustomerName.Text)
        dr("Contact_Person") = Trim(TextConectPerson.Text)
        dr("Address1") = Trim(TextAdd1.Text) : dr("Address2") = Trim(TextAdd2.Text)
        dr("Pincode") = Trim(TextPinCon.Text) : dr("City") = Trim(TextCity.Text)
        dr("STATE_CODE") = Trim(txtStateCode.Text) : dr("STATE_NAME") = Trim(CmbState.Text)
        dr("COUNTRY") = Trim(TextCountry.Text) : dr("EMAIL_ID") = Trim(TextEmailId.Text)
        dr("REMARKS") = Trim(TextRemarks.Text)
        dr("DELIVERY_TERMS") = Trim(TextTerms.Text) : dr("PAYMENT_TERMS") = Trim(Textpaytearms.Text)
        dr("PHONE") = Trim(TextPhoneNo.Text) : dr("MOBILE") = Trim(TextMobileNo.Text)
        dr("Subjects") = Trim(txtSubject.Text)
        dr("FISCAL_YEAR") = gblFiscalYear
        ' The service receives the mode: "New", "Edit" or "Delete".
        dr("OpType") = optype
        Hdr.Rows.Add(dr)
        ds.Tables.Add(Hdr)

        Dim Dtl As New DataTable("ELMEVEX_CRM_QUOTATION_DETAIL")
        For Each Col In New String() {"QUOTATION_DETAIL_ID", "QUOTATION_ID", "SLNO", "PRODUCT_ID"}
            Dtl.Columns.Add(Col, GetType(Long))
        Next
        For Each Col In New String() {"QUANTITY", "RATE", "DISC_PER", "GST_PER", "CESS_PER", "AMOUNT"}
            Dtl.Columns.Add(Col, GetType(Double))
        Next
        For Each Col In New String() {"ITEM_CODE", "PRODUCT_NAME", "HSN_CODE", "UNIT", "OpType"}
            Dtl.Columns.Add(Col, GetType(String))
        Next
        ' On delete, the line table is sent with its columns but no rows.
        If optype <> "Delete" Then
            For i = 1 To griddetails.MaxRows
                griddetails.Row = i : griddetails.Col = COLProduct
                If Val(griddetails.CellTag) = 0 Then Continue For
                Dim Line = Dtl.NewRow
                Dim T = Function(c As Integer) As String
                            griddetails.Row = i : griddetails.Col = c : Return griddetails.Text
                        End Function
                ' Every line goes with detail id 0 and OpType "New", whatever the header's mode.
                Line("QUOTATION_DETAIL_ID") = 0
                Line("QUOTATION_ID") = Val(TextQuotationNo.Tag)
                ' Serial numbers count only the rows that are kept. For example, a product in row
                ' 1, a blank row 2 and a product in row 3 give serial numbers 1 and 2.
                Line("SLNO") = Dtl.Rows.Count + 1
                Line("PRODUCT_ID") = Val(griddetails.CellTag)
                Line("ITEM_CODE") = T(COLItemCode) : Line("PRODUCT_NAME") = T(COLProduct) : Line("HSN_CODE") = T(COLHsn)
                Line("QUANTITY") = Val(T(COLAct_Qty)) : Line("UNIT") = T(COLActUnit) : Line("RATE") = Val(T(COLActRate))
                Line("DISC_PER") = Val(T(COLDiscPer)) : Line("GST_PER") = Val(T(COLGSTPer)) : Line("CESS_PER") = Val(T(COLExPer))
                Line("AMOUNT") = Val(T(COLAMOUNT))
                Line("OpType") = "New"
                Dtl.Rows.Add(Line)
            Next
        End If
        ds.Tables.Add(Dtl)

        Dim StrRes As String
        Try
            Cursor = Cursors.WaitCursor
            StrRes = New WovenServ.WovenService().EnqQuotationSave(GetXMLDoc(ds))
        Catch ex As Exception
            ' On a call failure the message is shown and the form keeps its data, so the save can
            ' be tried again.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
        If optype = "Delete" Then
            ' A delete counts as done when the reply is blank or a positive number.
            If Trim(StrRes) = "" Or Val(StrRes) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()
            Else
                MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>Finds a saved quotation of the company and fiscal year (its numbers run per year) by its number and shows it with its product rows.</summary>
    Private Sub Quotation_Help()
        Dim Ret = New clsGblSearch().ELMEVEX_CRMQuotationHelp(Trim(TextQuotationNo.Text), " and PH.COMPANY_ID = " & gblCompDet.CompanyId & " and PH.FISCAL_YEAR = '" & gblFiscalYear & "'")
        If Not Ret.Ret Then Exit Sub
        ' Clearing first drops the previous lines, totals and optype before the found quotation is
        ' shown.
        ClearText()
        TextQuotationNo.Text = Ret.CRMQuotation_No : TextQuotationNo.Tag = Ret.CRMQuotation_Id
        DTDateQuotation.Value = Date.ParseExact(Trim(Ret.DateQuotation), "dd/MM/yyyy", CultureInfo.InvariantCulture)
        TextEnqNo.Text = Ret.Enqno : TextEnqNo.Tag = Ret.Enqid
        txtCustomerName.Text = Ret.Customer_Name : txtCustomerName.Tag = Ret.CustomerId
        TextConectPerson.Text = Ret.Conectperson
        TextAdd1.Text = Ret.Add1 : TextAdd2.Text = Ret.Add2
        TextCity.Text = Ret.City : TextPinCon.Text = Ret.pincode
        If CmbState.Items.Count > 0 Then CmbState.SelectedValue = CStr(Ret.sTATEID)
        TextCountry.Text = Ret.Country : TextEmailId.Text = Ret.Emaild
        TextPhoneNo.Text = Ret.Phno : TextMobileNo.Text = Ret.MobNo
        TextRemarks.Text = Ret.Remarks : txtSubject.Text = Ret.Subjects
        TextTerms.Text = Ret.DELIVERY_TERMS : Textpaytearms.Text = Ret.PAYMENT_TERMS
        ' Exactly one of the three letters P, C or D selects its matching option.
        RadioButtonConfirm.Checked = (Ret.QUOTATION_STATUS = "C")
        RadioButtonDrop.Checked = (Ret.QUOTATION_STATUS = "D")
        RadioButtonPipeline.Checked = (Ret.QUOTATION_STATUS = "P")
        ' The saved lines come back in serial order and in the column order ShowLines expects.
        ShowLines("select ITEM_CODE,PRODUCT_NAME,HSN_CODE,QUANTITY,UNIT,RATE,DISC_PER,GST_PER,CESS_PER,PRODUCT_ID from ELMEVEX_CRM_QUOTATION_DETAIL where QUOTATION_ID=" &
                  Ret.CRMQuotation_Id & " order by SLNO")
        ' The toolbar moves to its edit/delete state, and the fields stay locked until Edit is
        ' pressed.
        ToolbarWhenEditOrDelete(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
        TextQuotationNo.Enabled = True
    End Sub
    Private Sub TextQuotationNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextQuotationNo.KeyDown
        ' Only the idle form reacts to this key, so a lookup cannot overwrite a quotation being
        ' added or edited.
        If (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) And optype = "" Then Quotation_Help()
    End Sub
#End Region

End Class
End Namespace
