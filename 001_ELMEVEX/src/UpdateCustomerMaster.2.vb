' Lets the user find one customer ledger and save changes to it through a remote service. Load
' fills the lookup lists with FillList and then Init clears the form. A search by name (F2 or
' Enter in the name box, the toolbar Help button or Alt+H) runs Customer_Help, which loads every
' field and sets the shared OpType to "Edit". Save runs only in that state. It packs the form into
' a DataSet with a master table, plus an opening-bill table when TotalAmt is non-zero, sends it as
' XML and acts on the text reply. After a successful save it rereads the customer code and clears
' the form for the next search.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class UpdateCustomerMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Tag of TextboxName, TextBoxCompany and txtUnderGrp holds the ids that Save sends
    ''' (Customer_Id, Company_Id, Group_Id), while their Text holds the names shown to the user.
    ''' </summary>
    Private WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Private WithEvents TextboxName As System.Windows.Forms.TextBox
    Private WithEvents TextBoxContactPerson As System.Windows.Forms.TextBox
    Private WithEvents txtPinCode As System.Windows.Forms.TextBox
    Private WithEvents TextBoxTINNO As System.Windows.Forms.TextBox
    Private WithEvents TextBoxAddress2 As System.Windows.Forms.TextBox
    Private WithEvents TextBoxAddress1 As System.Windows.Forms.TextBox
    Private WithEvents txtEmailId As System.Windows.Forms.TextBox
    Private WithEvents txtPhone As System.Windows.Forms.TextBox
    Private WithEvents TextBoxFax As System.Windows.Forms.TextBox
    Private WithEvents txtAreaCode As System.Windows.Forms.TextBox
    Private WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Private WithEvents TextBoxPurchaseEmail As System.Windows.Forms.TextBox
    Private WithEvents TextBoxAccountsEmail As System.Windows.Forms.TextBox
    Private WithEvents DtpOpenDate As System.Windows.Forms.DateTimePicker
    Private WithEvents txtOpeningBal As System.Windows.Forms.TextBox
    Private WithEvents txtUnderGrp As System.Windows.Forms.TextBox
    Private WithEvents txtSwiftCode As System.Windows.Forms.TextBox
    Private WithEvents txtMICR As System.Windows.Forms.TextBox
    Private WithEvents txtIFSC As System.Windows.Forms.TextBox
    Private WithEvents txtBranch As System.Windows.Forms.TextBox
    Private WithEvents txtAccNo As System.Windows.Forms.TextBox
    Private WithEvents txtPanNo As System.Windows.Forms.TextBox
    Private WithEvents txtGSTNo As System.Windows.Forms.TextBox
    Private WithEvents txtSTNo As System.Windows.Forms.TextBox
    Private WithEvents TextBoxCreditLimit As System.Windows.Forms.TextBox
    Private WithEvents TextBoxBank As System.Windows.Forms.TextBox
    Private WithEvents txtTaxPer As System.Windows.Forms.TextBox
    Private WithEvents txtStateCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Save reads these grid rows only when TotalAmt is non-zero, and ClearText empties the grid by
    ''' setting MaxRows to 0.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Private WithEvents txtCRMId As System.Windows.Forms.TextBox
    Private WithEvents txtTransTax As System.Windows.Forms.TextBox
    Private WithEvents TextBoxGpayNo As System.Windows.Forms.TextBox
    Private WithEvents TextBoxDistance As System.Windows.Forms.TextBox
    Private WithEvents TextBoxPEPwd As System.Windows.Forms.TextBox
    Private WithEvents DtpClosingBalDate As DateTimePicker
    Private WithEvents txtClosingBal As TextBox

    ''' <summary>
    ''' Builds the outgoing DataSet from the current controls, calls the service and sorts the reply
    ''' into success, known duplicate errors, other errors or the delete outcome. The caller's
    ''' OpType chooses both the validation and the reply handling.
    ''' </summary>
    Private Function Save()
        ' Validation is skipped only for "Delete", so a delete is sent even when the name box is
        ' blank.
        If OpType <> "Delete" Then
            If Not Validate_ToSave() Then Exit Function
        End If

        Dim DS As New DataSet("ELMEVEX_CUSTOMER_MST")
        ' The busy cursor goes on before the rows are built. Every exit after the service call
        ' sets it back to Default.
        Me.Cursor = Cursors.AppStarting

        'Set Master File
        Dim DT As New DataTable("ELMEVEX_CUSTOMER_MST")
        ' Set Columns
        With DT
            ' Ids are Int64 columns, and amounts and percentages are Double columns. Dates are
            ' String columns filled through DtToYMD.
            .Columns.Add("Customer_Id", Type.GetType("System.Int64"))
            .Columns.Add("Customer_Name", Type.GetType("System.String"))
            .Columns.Add("Contact_Person", Type.GetType("System.String"))
            .Columns.Add("Type", Type.GetType("System.String"))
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
            .Columns.Add("AccountsMailId", Type.GetType("System.String"))
            .Columns.Add("PurchaseMailId", Type.GetType("System.String"))
            .Columns.Add("TIN_No", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("Created_Date", Type.GetType("System.String"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("Exceed_Days", Type.GetType("System.Int64"))
            .Columns.Add("OpType", Type.GetType("System.String"))
            .Columns.Add("Company_Id", Type.GetType("System.Int64"))
            .Columns.Add("Common", Type.GetType("System.Int32"))
            .Columns.Add("Active", Type.GetType("System.String"))
            .Columns.Add("CreditLimit", Type.GetType("System.Int64"))
            .Columns.Add("ZeroSales", Type.GetType("System.String"))
            .Columns.Add("Bank", Type.GetType("System.String"))
            .Columns.Add("GPAY_NO", Type.GetType("System.String"))
            .Columns.Add("Distance", Type.GetType("System.Double"))
            .Columns.Add("IssueDate", Type.GetType("System.String"))
            .Columns.Add("ExpiryDate", Type.GetType("System.String"))
            .Columns.Add("Group_Id", Type.GetType("System.Int64"))
            .Columns.Add("STNo", Type.GetType("System.String"))
            .Columns.Add("GSTNo", Type.GetType("System.String"))
            .Columns.Add("PANNo", Type.GetType("System.String"))
            .Columns.Add("OpeningBal", Type.GetType("System.Double"))
            .Columns.Add("OpeningDate", Type.GetType("System.String"))
            .Columns.Add("AccNo", Type.GetType("System.String"))
            .Columns.Add("AccBranch", Type.GetType("System.String"))
            .Columns.Add("IFSCCode", Type.GetType("System.String"))
            .Columns.Add("SwiftCode", Type.GetType("System.String"))
            .Columns.Add("MICRCode", Type.GetType("System.String"))
            .Columns.Add("Promotional", Type.GetType("System.String"))
            .Columns.Add("OpenBalType", Type.GetType("System.String"))
            .Columns.Add("TaxPer", Type.GetType("System.Double"))
            .Columns.Add("TaxType", Type.GetType("System.String"))
            .Columns.Add("TaxCat", Type.GetType("System.String"))
            .Columns.Add("Prefix", Type.GetType("System.String"))
            .Columns.Add("Customer_Code", Type.GetType("System.String"))
            .Columns.Add("WalkIn", Type.GetType("System.String"))
            .Columns.Add("CityId", Type.GetType("System.Int64"))
            .Columns.Add("StateId", Type.GetType("System.Int64"))
            .Columns.Add("CountryId", Type.GetType("System.Int64"))
            .Columns.Add("RegisterType", Type.GetType("System.String"))
            .Columns.Add("StateCode", Type.GetType("System.String"))
            .Columns.Add("Holdmail_Status", Type.GetType("System.String"))
            .Columns.Add("Cur_UserId", Type.GetType("System.Int64"))
            .Columns.Add("Cold_Call_Id", Type.GetType("System.Int64"))
            .Columns.Add("NatureOfTrans", Type.GetType("System.String"))
            .Columns.Add("TransPer", Type.GetType("System.Double"))
            .Columns.Add("indendreq", Type.GetType("System.String"))
            .Columns.Add("apprvllevel", Type.GetType("System.String"))
            .Columns.Add("IGSTApplicable", Type.GetType("System.String"))
            .Columns.Add("CustomerHO", Type.GetType("System.String"))
            .Columns.Add("CustomerHo_id", Type.GetType("System.Int64"))
            .Columns.Add("CustomerHo_Name", Type.GetType("System.String"))
            .Columns.Add("PurchaseMail_Pwd", Type.GetType("System.String"))
            .Columns.Add("Webportal", Type.GetType("System.String"))
            .Columns.Add("Credit_Limit_Flg", Type.GetType("System.String"))
            .Columns.Add("ClosingBal", Type.GetType("System.Double"))
            .Columns.Add("ClosingBalType", Type.GetType("System.String"))
            .Columns.Add("ClosingDate", Type.GetType("System.String"))

        End With
        ' Add Values
        Dim DR As DataRow
        ' One master row per save. Val of the Tag turns the blank Tag that ClearText leaves into
        ' 0.
        DR = DT.NewRow
        DR.Item("Customer_Id") = Val(TextboxName.Tag)
        DR.Item("Customer_Name") = Trim(TextboxName.Text)
        DR.Item("Contact_Person") = Trim(TextBoxContactPerson.Text)
        ' SelectedItem.ToString needs the list to have a selection. ClearText sets index 0, and
        ' Customer_Help clamps its lookups with Math.Max, so both keep a selection in place.
        DR.Item("Type") = Trim(ComboBoxType.SelectedItem.ToString)
        DR.Item("Address1") = Trim(TextBoxAddress1.Text)
        DR.Item("Address2") = Trim(TextBoxAddress2.Text)
        DR.Item("Area_Code") = Trim(txtAreaCode.Text)
        ' When a list is disabled, Save sends an empty name and id 0 instead of whatever the list
        ' still shows.
        If CmbCity.Enabled = False Then
            DR.Item("City") = ""
            DR.Item("CityId") = Val(0)
        Else
            DR.Item("City") = Trim(CmbCity.Text)
            DR.Item("CityId") = Val(CmbCity.SelectedValue)
        End If
        DR.Item("Zip_Code") = Trim(txtPinCode.Text)
        If CmbState.Enabled = False Then
            DR.Item("State") = ""
            DR.Item("StateId") = Val(0)
            DR.Item("StateCode") = Val(0)
        Else
            DR.Item("State") = Trim(CmbState.Text)
            DR.Item("StateId") = Val(CmbState.SelectedValue)
            DR.Item("StateCode") = Trim(txtStateCode.Text)
        End If

        ' Row 0 of this list is the '---select---' row with id 0, added by the Load query.
        ' Choosing it therefore sends id 0 and a blank name instead of the placeholder text.
        DR.Item("CustomerHo_id") = Val(ComboBoxCustomerHo_id.SelectedValue)
        If ComboBoxCustomerHo_id.SelectedIndex = 0 Then
            DR.Item("CustomerHo_Name") = ""
        Else
            DR.Item("CustomerHo_Name") = Trim(ComboBoxCustomerHo_id.Text)
        End If

        ' On/off choices go out as "Y"/"N" strings. Common, ZeroSales and Promotional go out as
        ' 1/0 instead, and the String columns store those as "1"/"0".
        DR.Item("CustomerHO") = Trim(VB.IIf(CheckBoxCustomerHO.Checked = True, "Y", "N"))
        DR.Item("PurchaseMail_Pwd") = Trim(TextBoxPEPwd.Text)

        DR.Item("Country") = Trim(CmbCountry.Text)
        DR.Item("Phone") = Trim(txtPhone.Text)
        DR.Item("Fax") = Trim(TextBoxFax.Text)
        DR.Item("EmailId") = Trim(txtEmailId.Text)
        DR.Item("AccountsMailId") = Trim(TextBoxAccountsEmail.Text)
        DR.Item("PurchaseMailId") = Trim(TextBoxPurchaseEmail.Text)
        DR.Item("Bank") = Trim(TextBoxBank.Text)
        DR.Item("Customer_Code") = Trim(TextBoxCode.Text)
        ' IssueDate comes from the registration picker. ExpiryDate is always the fixed constant,
        ' and DTPExpiryDate is never read here.
        DR.Item("IssueDate") = DtToYMD(DTPRegDate.Value)
        DR.Item("ExpiryDate") = "19000101"
        DR.Item("GPAY_NO") = Trim(TextBoxGpayNo.Text)
        DR.Item("Distance") = Val(TextBoxDistance.Text)
        DR.Item("TIN_No") = Trim(TextBoxTINNO.Text)
        ' Both the created pair and the modified pair receive the current user and today on every
        ' save.
        DR.Item("Created_By") = gblUserId
        DR.Item("Created_Date") = DtToYMD(Today)
        DR.Item("Modify_By") = gblUserId
        DR.Item("Modify_Date") = DtToYMD(Today)
        DR.Item("Exceed_Days") = Val(TextBoxexceedamount.Text)
        ' The master row carries the form's OpType. Detail rows carry "Edit".
        DR.Item("OpType") = OpType
        DR.Item("Company_Id") = Val(TextBoxCompany.Tag)
        If CheckBoxCompany.Checked = True Then
            DR.Item("Common") = Val(1) ' For Common Customer 
        Else
            DR.Item("Common") = Val(0) ' For LocalCustomer
        End If
        DR.Item("Active") = Trim(VB.IIf(CheckBoxActive.Checked = True, "Y", "N"))
        DR.Item("indendreq") = Trim(VB.IIf(ChkAprovalIndened.Checked = True, "Y", "N"))
        ' The approval level is stored as the list index, not its text. Customer_Help puts it back
        ' with the index clamped to the list's range.
        DR.Item("apprvllevel") = Val(CmbPoAprvalreq.SelectedIndex)
        DR.Item("CreditLimit") = Val(TextBoxCreditLimit.Text)
        If Chk0sales.Checked = True Then
            DR.Item("ZeroSales") = Val(1)
        Else
            DR.Item("ZeroSales") = Val(0)
        End If

        DR.Item("Group_Id") = Val(txtUnderGrp.Tag)
        DR.Item("OpeningBal") = Val(txtOpeningBal.Text)
        DR.Item("PANNo") = txtPanNo.Text.Trim.ToString
        DR.Item("STNo") = txtSTNo.Text.Trim.ToString
        DR.Item("GSTNo") = txtGSTNo.Text.Trim.ToString
        DR.Item("OpeningDate") = DtToYMD(DtpOpenDate.Value)
        DR.Item("AccBranch") = txtBranch.Text.Trim.ToString
        DR.Item("AccNo") = txtAccNo.Text.Trim.ToString
        DR.Item("IFSCCode") = txtIFSC.Text.Trim.ToString
        DR.Item("MICRCode") = txtMICR.Text.Trim.ToString
        DR.Item("SwiftCode") = txtSwiftCode.Text.Trim.ToString
        If Chkpromotional.Checked = True Then
            DR.Item("Promotional") = Val(1)
        Else
            DR.Item("Promotional") = Val(0)
        End If
        DR.Item("OpenBalType") = Trim(CmbOpenBalType.SelectedItem.ToString)

        DR.Item("TaxPer") = Val(txtTaxPer.Text)
        DR.Item("TaxType") = Trim(CmbTaxPerType.SelectedItem.ToString)

        ' The screen shows "Cess" but stores "Excise". Customer_Help maps "Excise" back to "Cess",
        ' so a load-then-save keeps the same choice. Every other category passes through
        ' unchanged.
        If Trim(CmbTaxType.SelectedItem.ToString) = "Cess" Then
            DR.Item("TaxCat") = "Excise"
        Else
            DR.Item("TaxCat") = Trim(CmbTaxType.SelectedItem.ToString)
        End If

        ' cmbprefix may have no selection after a search. In that case Trim of Nothing yields an
        ' empty string instead of failing.
        DR.Item("Prefix") = Trim(cmbprefix.SelectedItem)
        DR.Item("WalkIn") = Trim(VB.IIf(ChkBxWalkin.Checked = True, "Y", "N"))
        DR.Item("RegisterType") = Trim(CmbRegType.SelectedItem.ToString)
        DR.Item("CountryId") = Val(CmbCountry.SelectedValue)
        DR.Item("Holdmail_Status") = Trim(VB.IIf(Chckhldmail.Checked = True, "Y", "N"))
        DR.Item("Cur_UserId") = Val(gblUserId)
        DR.Item("Cold_Call_Id") = Val(txtCRMId.Text)
        ' This reads Text rather than SelectedItem, so an unselected list sends its text as it
        ' stands.
        DR.Item("NatureOfTrans") = CmbNatureofTrans.Text
        DR.Item("TransPer") = Val(txtTransTax.Text)
        DR.Item("IGSTApplicable") = Trim(VB.IIf(ChckboxIgstApplicable.Checked = True, "Y", "N"))
        DR.Item("Credit_Limit_Flg") = Trim(VB.IIf(CheckBoxCreditLmt.Checked = True, "Y", "N"))
        DR.Item("Webportal") = Trim(VB.IIf(CheckBoxWportal.Checked = True, "Y", "N"))
        DR.Item("ClosingBal") = Val(txtClosingBal.Text)
        DR.Item("ClosingBalType") = Trim(CmbClosingBalType.SelectedItem.ToString)
        DR.Item("ClosingDate") = DtToYMD(DtpClosingBalDate.Value)
        DT.Rows.Add(DR)
        'Add Master Data to DataSet
        DS.Tables.Add(DT)

        'Set Detailed Information
        If TotalAmt <> 0 Then
            DT = New DataTable("ELMEVEX_OPEN_DTL")

            With DT
                .Columns.Add("BillNo", Type.GetType("System.Int64"))
                .Columns.Add("Billdate", Type.GetType("System.String"))
                .Columns.Add("Amount", Type.GetType("System.Double"))
                .Columns.Add("Type", Type.GetType("System.String"))
                .Columns.Add("OpType", Type.GetType("System.String"))
                .Columns.Add("BranchId", Type.GetType("System.Int64"))
            End With

            'Add Values to Detailed Table

            With GridDetails
                Dim ik As Long
                ' Grid rows are numbered from 1. A row is sent only when its ColSel cell has a
                ' non-zero value. For example, with MaxRows 3 and ColSel values 1, 0, 1, rows 1
                ' and 3 become two detail rows, each with OpType "Edit" and the current branch id.
                For ik = 1 To .MaxRows
                    .Row = ik
                    .Col = ColSel
                    If Val(.Text) <> 0 Then
                        DR = DT.NewRow
                        .Row = ik
                        .Col = ColBillno
                        DR.Item("BillNo") = Val(.Text)
                        .Col = ColBillDate
                        ' DataRow lookup by name ignores case, so "BillDate" reaches the
                        ' "Billdate" column.
                        DR.Item("BillDate") = DtToYMD(.Text)
                        .Col = ColAmount
                        DR.Item("Amount") = Val(.Text)
                        .Col = ColType
                        DR.Item("Type") = Trim(.Text)
                        DR.Item("OpType") = "Edit"
                        DR.Item("BranchId") = gblBranchId
                        DT.Rows.Add(DR)
                    End If
                Next
            End With
            DS.Tables.Add(DT)
        End If

        Dim Reply As String
        ' A new service client is made for this call. Finally disposes it whether the call
        ' succeeds or throws.
        Dim CmpClient As New WovenServ.WovenService
        Try
            Reply = CmpClient.CustomerSave(GetXMLDoc(DS), TotalAmt)
            ' A blank reply counts as 1. Val gives 1 for that, so it passes both success tests
            ' below, the non-zero test for Edit and the greater-than-zero test for delete.
            If Trim(Reply) = "" Then
                Reply = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Function
        Finally
            CmpClient.Dispose()
        End Try
        ' "Edit" expects a non-zero id back. Any other OpType goes to the delete branch, which
        ' expects a positive count.
        If OpType = "Edit" Then
            If Val(Reply) <> 0 Then
                ' The returned id becomes the Tag, so RetriveCode looks up the record the service
                ' actually saved.
                If OpType = "Edit" Then TextboxName.Tag = Val(Reply)
                Me.Cursor = Cursors.Default
                ' This runs while the Tag still holds the id and before Init clears it, so the new
                ' code is visible while the message box is open.
                RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                ' When the form was opened with Tag "COLDCALL", it closes after a successful save.
                If Me.Tag = "COLDCALL" Then

                    Me.Close()

                End If

                Init()
            Else
                ' The reply text is searched without regard to case for each known code in turn,
                ' and the first match picks the message. Any other reply is shown as it came. The
                ' form keeps its data and focus returns to the name box so the entry can be
                ' corrected.
                If InStr(Reply, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Name Already Exists", MsgBoxStyle.Information, Me.Text)
                ElseIf InStr(Reply, "50002", CompareMethod.Text) > 0 Then
                    MsgBox("Same GSTIN Already Exists", MsgBoxStyle.Information, Me.Text)
                ElseIf InStr(Reply, "50003", CompareMethod.Text) > 0 Then
                    MsgBox("Same Percentage Already Exists", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox(Reply, MsgBoxStyle.Critical, Me.Text)
                End If
                Me.Cursor = Cursors.Default
                If TextboxName.Enabled = True Then TextboxName.Focus()
                Exit Function
            End If
        Else
            ' For a delete, a positive reply clears the form. Any other reply shows the global
            ' message about transactions that block deletion.
            If Val(Reply) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                ClearText()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                Exit Function
            End If
        End If
        ' This is reached only after a successful "Edit" save, because every other path exits
        ' earlier. Init's ClearText has already blanked OpType by this point.
        OpType = ""
        Me.Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Fills TextBoxCode with the customer code the service stored for the id in TextboxName.Tag.
    ''' Any failure, or no matching row, leaves the box unchanged and raises nothing.
    ''' </summary>
    Private Sub RetriveCode()
        Dim CmpClient As New WovenServ.WovenService
        Dim XMLDoc As String
        Dim ds As New DataSet
        Dim SSQL As String

        Try

            ' Val turns the Tag into a number, so only a number is appended to the query text.
            SSQL = "Select Customer_Code from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Val(TextboxName.Tag)
            XMLDoc = CmpClient.ExecuteQuery(Trim(SSQL)).OuterXml
            ds = GetDataSet(XMLDoc, "")
            If ds Is Nothing Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            If ds.Tables.Count > 0 Then
                TextBoxCode.Text = Trim(ds.Tables(0).Rows(0).Item("Customer_Code"))
            End If

        Catch ex As Exception

        Finally
            CmpClient.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to its search state: every field cleared, OpType blank, and the name box
    ''' enabled and focused. Load, Cancel and a successful save all call it.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        TextboxName.Enabled = True
        TextboxName.Focus()
    End Sub

    ''' <summary>
    ''' Empties every field that Save reads and sets each list back to its first item, so Save
    ''' always finds a selection; the opening invoice list is emptied with its total.
    ''' </summary>
    Private Sub ClearText()
        ' Clearing OpType first means the toolbar refuses Save until another search loads a
        ' ledger.
        OpType = ""
        For Each T As TextBox In New TextBox() {TextboxName, TextBoxCode, TextBoxContactPerson, TextBoxAddress1, TextBoxAddress2, _
                txtAreaCode, txtPinCode, txtStateCode, txtPhone, TextBoxFax, txtEmailId, TextBoxAccountsEmail, TextBoxPurchaseEmail, _
                TextBoxBank, TextBoxPEPwd, TextBoxTINNO, TextBoxexceedamount, TextBoxCompany, TextBoxCreditLimit, txtUnderGrp, _
                txtOpeningBal, txtClosingBal, txtPanNo, txtSTNo, txtGSTNo, txtBranch, txtAccNo, txtIFSC, txtMICR, txtSwiftCode, _
                TextBoxGPAYNO, TextBoxDistance, txtTaxPer, txtCRMId, txtTransTax, txtsubTotal}
            T.Text = ""
            ' Tags are cleared along with the text, so the ids of the previous ledger cannot reach
            ' the next save.
            T.Tag = ""
        Next
        For Each C As ComboBox In New ComboBox() {ComboBoxType, CmbOpenBalType, CmbClosingBalType, CmbTaxPerType, CmbTaxType, _
                CmbRegType, CmbNatureofTrans, CmbPoAprvalreq}
            ' Index 0 needs each of these lists to hold at least one item. Setting it on an empty
            ' list throws ArgumentOutOfRangeException.
            C.SelectedIndex = 0
        Next
        For Each K As CheckBox In New CheckBox() {CheckBoxCompany, Chk0sales, Chkpromotional, ChkBxWalkin, Chckhldmail, _
                ChkAprovalIndened, ChckboxIgstApplicable, CheckBoxCustomerHO, CheckBoxWportal, CheckBoxCreditLmt}
            K.Checked = False
        Next
        ' New records default to active, as in the supplier master.
        CheckBoxActive.Checked = True
        ' All four pickers go back to today.
        DtpOpenDate.Value = Today
        DTPRegDate.Value = Today
        DTPExpiryDate.Value = Today
        DtpClosingBalDate.Value = Today
        ' Emptying the grid and zeroing TotalAmt together means the next save sends no detail
        ' table.
        GridDetails.MaxRows = 0
        TotalAmt = 0
        pnlRef.Visible = False
    End Sub

    ''' <summary>
    ''' Returns True only when the trimmed name is not blank. The early Exit Function returns the
    ''' default False, so a name of only spaces is rejected.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Trim(TextboxName.Text) = "" Then
            MsgBox("Please Enter the Customer Name ", MsgBoxStyle.Critical, Me.Text)
            If TextboxName.Enabled = True Then TextboxName.Focus()
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills the four lookup lists before Init runs. If one query fails, the lists after it stay
    ''' empty, but the warning is shown and Init still runs. CountryDS and StateDS keep the country
    ''' and state data.
    ''' </summary>
    Private Sub UpdateCustomerMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CountryDS = FillList(CmbCountry, "Select CountryId,Country from tblCountryMst order by Country asc", "CountryId", "Country")
            StateDS = FillList(CmbState, "Select StateId,StateName,StateCode from StateMst order by StateName asc", "StateId", "StateName")
            FillList(CmbCity, "Select City_Id,City_Name from ELMEVEX_CITY_MST order by City_Name asc", "City_Id", "City_Name")
            ' The union puts a placeholder row with id 0 first, so index 0 means no head office.
            ' Only ledgers flagged CustomerHO='Y' appear after it.
            FillList(ComboBoxCustomerHo_id, "Select 0 as Customer_Id,'---select---' as Customer_Name union all Select Customer_Id,Customer_Name from ELMEVEX_CUSTOMER_MST where CustomerHO='Y'", "Customer_Id", "Customer_Name")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Me.Init()
    End Sub

    ''' <summary>
    ''' Binds a list to the rows of a query (value and display columns); a query with no rows leaves it empty.
    ''' </summary>
    Private Function FillList(ByVal Cmb As ComboBox, ByVal Sql As String, ByVal ValueCol As String, ByVal TextCol As String) As DataSet
        Dim CmpClient As New WovenServ.WovenService
        Dim Ds As DataSet = GetDataSet(CmpClient.ExecuteQuery(Sql).OuterXml, "")
        CmpClient.Dispose()
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return Ds
        ' DisplayMember and ValueMember are set before DataSource, so the first binding already
        ' uses these columns.
        Cmb.DisplayMember = TextCol
        Cmb.ValueMember = ValueCol
        Cmb.DataSource = Ds.Tables(0)
        Return Ds
    End Function

    ''' <summary>
    ''' Copies the StateCode column of the chosen state row into txtStateCode.
    ''' </summary>
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        ' The GST state code follows the chosen state.
        If TypeOf CmbState.SelectedItem Is DataRowView Then txtStateCode.Text = Trim(CType(CmbState.SelectedItem, DataRowView)("StateCode"))
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Buttons are told apart by their Tag. "Mode" is Cancel: answering No keeps the loaded
        ' ledger, and Yes clears the form through Init.
        Select Case e.Button.Tag
            Case "Save"
                ' Only a ledger found by Search is updated; this screen adds none.
                If OpType = "Edit" Then Call Save()
            Case "Mode"
                If (MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No) Then
                    Exit Sub
                End If
                Call Init()
            Case "Help"
                Call Customer_Help()
        End Select
    End Sub

    Private Sub UpdateCustomerMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+S, Alt+C and Alt+H press the toolbar's Save, Cancel and Search buttons, as their tips say.
        If e.Alt = False Then Exit Sub
        ' Hidden buttons are skipped, so a shortcut never does what the visible toolbar cannot.
        For Each B As ToolBarButton In tbrGeneral.Buttons
            If B.Visible And ((e.KeyCode = Keys.S And B.Tag = "Save") Or (e.KeyCode = Keys.C And B.Tag = "Mode") Or (e.KeyCode = Keys.H And B.Tag = "Help")) Then
                Call tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(B))
            End If
        Next
    End Sub

    Private Sub TextboxName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyDown
        ' Search opens only when no ledger is loaded. Once OpType is "Edit", Enter and F2 do
        ' nothing until Cancel or a save clears the form.
        If (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) And OpType <> "Edit" Then Customer_Help()
    End Sub

    ''' <summary>
    ''' Finds a ledger of the company (or a common one) by name and shows all that Save sends, so a
    ''' save changes only what was edited; the found ledger is then open for Save (OpType "Edit").
    ''' </summary>
    Private Sub Customer_Help()
        ' Loads a ledger chosen from the search help. The extra condition limits matches to the
        ' logged-in company's ledgers plus common ones.
        Dim gblSearch As New clsGblSearch
        Dim Cus As clsGblSearch.ELMEVEX_CustomerType
        Try
            Cus = gblSearch.ELMEVEX_CustomerHelp(Trim(TextboxName.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common='1') ", "")
            ' If the help returns nothing, the form is left as it was, and any loaded ledger stays
            ' open.
            If Cus.Ret = False Then Exit Sub
            ' Clearing first resets every field the help does not supply. It also blanks OpType
            ' until the last line, so if an exception occurs part way through, Save stays refused.
            Call ClearText()
            TextboxName.Text = Cus.Customer_Name
            TextboxName.Tag = Cus.Customer_Id
            TextBoxCode.Text = Cus.Customer_Code
            TextBoxContactPerson.Text = Cus.Contact_Person
            ' FindStringExact returns -1 for unknown text. Math.Max turns that into 0, so an
            ' unknown stored Type selects the first item and Save still finds a selection.
            ComboBoxType.SelectedIndex = Math.Max(ComboBoxType.FindStringExact(Cus.Type), 0)
            TextBoxAddress1.Text = Cus.Address1
            TextBoxAddress2.Text = Cus.Address2
            txtAreaCode.Text = Cus.Area_Code
            ' City and prefix are not clamped, so an unknown value leaves them unselected. Save
            ' then reads an empty City text and an empty Prefix.
            CmbCity.SelectedIndex = CmbCity.FindStringExact(Cus.City)
            txtPinCode.Text = Cus.Zip_Code
            CmbCountry.SelectedValue = CStr(Cus.CountryId)
            ' Setting the state raises CmbState_SelectedIndexChanged, which fills the code from
            ' the list. The next line then overwrites it, so the stored state code wins.
            CmbState.SelectedValue = CStr(Cus.StateId)
            txtStateCode.Text = Cus.StateCode
            txtPhone.Text = Cus.Phone
            TextBoxFax.Text = Cus.Fax
            txtEmailId.Text = Cus.EmailId
            TextBoxAccountsEmail.Text = Cus.AccountsEmailId
            TextBoxPurchaseEmail.Text = Cus.PurchaseEmailId
            TextBoxTINNO.Text = Cus.TIN_No
            TextBoxexceedamount.Text = Cus.Exceed_Days
            TextBoxCompany.Tag = Cus.Company_Id
            CheckBoxCompany.Checked = (Val(Cus.Common) = 1)
            CheckBoxActive.Checked = (Cus.Active = "Y")
            ChkAprovalIndened.Checked = (Cus.indendreq = "Y")
            ' The level is clamped into the list's range. With three items, a stored 7 becomes
            ' index 2 and a negative value becomes 0.
            CmbPoAprvalreq.SelectedIndex = Math.Min(Math.Max(Cus.apprvllevel, 0), CmbPoAprvalreq.Items.Count - 1)
            TextBoxCreditLimit.Text = Cus.CreditLimit
            Chk0sales.Checked = (Cus.ZeroSales = 1)
            txtUnderGrp.Tag = Cus.Group_Id
            txtUnderGrp.Text = Cus.GroupName
            txtOpeningBal.Text = Cus.OpeningBal
            txtPanNo.Text = Cus.PANNo
            txtSTNo.Text = Cus.STNo
            txtGSTNo.Text = Cus.GSTNo
            ' ToDate turns each stored date string into a picker value. A blank or unreadable one
            ' becomes today.
            DtpOpenDate.Value = ToDate(Cus.OpeningDate)
            DTPRegDate.Value = ToDate(Cus.IssueDate)
            txtAccNo.Text = Cus.AccNo
            txtBranch.Text = Cus.AccBranch
            txtIFSC.Text = Cus.IFSCCode
            txtMICR.Text = Cus.MICRCode
            txtSwiftCode.Text = Cus.SwiftCode
            Chkpromotional.Checked = (Val(Cus.Promotional) = 1)
            TextBoxBank.Text = Cus.Bank
            CmbOpenBalType.SelectedIndex = Math.Max(CmbOpenBalType.FindStringExact(Cus.OpenBalType), 0)
            CmbTaxPerType.SelectedIndex = Math.Max(CmbTaxPerType.FindStringExact(Cus.TaxType), 0)
            txtTaxPer.Text = Cus.TaxPer
            CmbTaxType.SelectedIndex = Math.Max(CmbTaxType.FindStringExact(IIf(Cus.TaxCat = "Excise", "Cess", Cus.TaxCat)), 0)
            cmbprefix.SelectedIndex = cmbprefix.FindStringExact(Cus.Prefix)
            ChkBxWalkin.Checked = (Cus.WalkIN = "Y")
            CmbRegType.SelectedIndex = Math.Max(CmbRegType.FindStringExact(Cus.RegType), 0)
            Chckhldmail.Checked = (Cus.hldmailstatus = "Y")
            txtCRMId.Text = Cus.Cold_Call_Id
            CmbNatureofTrans.SelectedIndex = Math.Max(CmbNatureofTrans.FindStringExact(Cus.NatureOfTrans), 0)
            txtTransTax.Text = Cus.TransPer
            ChckboxIgstApplicable.Checked = (Cus.IGSTApplicable = "Y")
            TextBoxGpayNo.Text = Cus.GPAY_NO
            TextBoxDistance.Text = Cus.Distance
            CheckBoxCustomerHO.Checked = (Cus.CustomerHO = "Y")
            ' An id of 0 selects the '---select---' row that Load placed first.
            ComboBoxCustomerHo_id.SelectedValue = CStr(Cus.CustomerHo_id)
            TextBoxPEPwd.Text = Cus.PurchaseMail_Pwd
            CheckBoxWportal.Checked = (Cus.Webportal = "Y")
            CheckBoxCreditLmt.Checked = (Cus.Credit_Limit_Flg = "Y")
            txtClosingBal.Text = Cus.ClosingBal
            CmbClosingBalType.SelectedIndex = Math.Max(CmbClosingBalType.FindStringExact(Cus.ClosingBalType), 0)
            DtpClosingBalDate.Value = ToDate(Cus.ClosingDate)
            ' Set last, so only a ledger that loaded completely can be saved.
            OpType = "Edit"
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' A date as the help gives it (dd/MM/yyyy, or the stored timestamp); an empty one is today.
    ''' </summary>
    Private Function ToDate(ByVal Text As String) As Date
        Dim D As Date
        ' The exact day-first pattern is tried first, so such text is never read month-first by
        ' the general parse. The invariant-culture parse then accepts the stored timestamp form.
        ' Blank or unparsable text returns Today.
        If Date.TryParseExact(Trim(Text), "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, D) Then Return D
        If Date.TryParse(Trim(Text), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, D) Then Return D
        Return Today
    End Function

End Class
End Namespace
