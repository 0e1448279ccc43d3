' Edits one ledger record (customer, supplier or general ledger, chosen by the form's Tag) and
' saves or deletes it through a web service. Load fills the lists from server queries and clears
' the screen. The toolbar sets OpType to "New", "Edit", "Delete" or "", and Customer_Help copies a
' found ledger into the controls, putting its id in TextboxName.Tag. Save reads every control into
' a one-row master table, adds the ticked opening invoices when TotalAmt (kept by GridCalculation)
' is nonzero, sends both as XML and acts on the text the server returns. Edit and Delete act on
' the id that Customer_Help left in TextboxName.Tag.
Imports Microsoft.Office.Interop
Namespace ELMEVEX
Partial Public Class FormCustomerMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the customer code that RetriveCode reads back from the server after a save.
    ''' </summary>
    Private WithEvents TextBoxCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its Tag holds the loaded record's id; ClearText empties it, so a new record is sent with
    ''' Customer_Id 0.
    ''' </summary>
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
    ''' <summary>
    ''' Only its Tag is saved, as Company_Id: the current company on Add, or the loaded ledger's
    ''' company.
    ''' </summary>
    Private WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Private WithEvents TextBoxPurchaseEmail As System.Windows.Forms.TextBox
    Private WithEvents TextBoxAccountsEmail As System.Windows.Forms.TextBox
    Private WithEvents DtpOpenDate As System.Windows.Forms.DateTimePicker
    Private WithEvents txtOpeningBal As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The group name is shown here and its Group_Id kept in the Tag, which Save sends.
    ''' </summary>
    Private WithEvents txtUnderGrp As System.Windows.Forms.TextBox
    Private WithEvents txtSwiftCode As System.Windows.Forms.TextBox
    Private WithEvents txtMICR As System.Windows.Forms.TextBox
    Private WithEvents txtIFSC As System.Windows.Forms.TextBox
    Private WithEvents txtBranch As System.Windows.Forms.TextBox
    Private WithEvents txtAccNo As System.Windows.Forms.TextBox
    Private WithEvents TextBoxGPAYNO As System.Windows.Forms.TextBox
    Private WithEvents TextBoxDistance As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Sent as PurchaseMail_Pwd with the purchase mail address.
    ''' </summary>
    Private WithEvents TextBoxPEPwd As System.Windows.Forms.TextBox
    Private WithEvents DtpClosingBalDate As System.Windows.Forms.DateTimePicker
    Private WithEvents txtClosingBal As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Builds the master table from the controls, adds the opening invoice table if there is one,
    ''' sends both to the server, then reports the reply and resets the screen on success.
    ''' Validation runs only for New and Edit, so a Delete is sent with whatever id and fields are
    ''' on screen.
    ''' </summary>
    Private Function Save()
        Dim strDtInfo As String
        Dim Ds As DataSet
        Dim Dt As DataTable
        Dim Dr As DataRow
        Dim itemno As Long

        '-- Check whether operation is delete
        If OpType <> "Delete" Then
            ' Validate_ToSave returns False when the name is empty, and Save stops before the
            ' cursor is changed.
            If Validate_ToSave() = False Then Exit Function
        End If

        ' The DataSet takes the master table's name; both tables go into it before it is turned
        ' into XML.
        Ds = New DataSet("ELMEVEX_CUSTOMER_MST")

        ' Every path after this point, including the failure paths, sets the cursor back to
        ' Default.
        Cursor = Cursors.AppStarting

        '-- Define columns of the Master table

        ''''' Tables of Dataset: Master Table ''''
        Dt = New DataTable("ELMEVEX_CUSTOMER_MST")

        ' These names and types define the master record that CustomerSave receives; a column
        ' dropped here is no longer sent.
        With Dt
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


            'Created 06-Feb-2023 Add Field is added WalkIn
            .Columns.Add("WalkIn", Type.GetType("System.String"))
            'Created 23-Feb-2023 Add Field is added CityId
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
            .Columns.Add("GPAY_NO", Type.GetType("System.String"))

            .Columns.Add("Distance", Type.GetType("System.Double"))
            .Columns.Add("CustomerHO", Type.GetType("System.String"))
            .Columns.Add("CustomerHo_id", Type.GetType("System.Int64"))
            .Columns.Add("CustomerHo_Name", Type.GetType("System.String"))
            .Columns.Add("PurchaseMail_Pwd", Type.GetType("System.String"))
            .Columns.Add("Webportal", Type.GetType("System.String"))

            'Created 05-March-2024 Add Field is added Credit_Limit_Flg
            .Columns.Add("Credit_Limit_Flg", Type.GetType("System.String"))

            'Created 08-March-2024 Add Field is added Closing Details
            .Columns.Add("ClosingBal", Type.GetType("System.Double"))
            .Columns.Add("ClosingBalType", Type.GetType("System.String"))
            .Columns.Add("ClosingDate", Type.GetType("System.String"))

        End With

        '----- Add data to the Master table
        Dr = Dt.NewRow()
        ' Val of an empty Tag is 0, so a new record goes out with id 0 and the server's reply
        ' supplies the real id.
        Dr("Customer_Id") = Val(TextboxName.Tag)
        Dr("Customer_Name") = Trim(TextboxName.Text)
        Dr("Contact_Person") = Trim(TextBoxContactPerson.Text)
        ' SelectedItem.ToString needs a selection; ClearText and Customer_Help both leave one in
        ' this list.
        Dr("Type") = Trim(ComboBoxType.SelectedItem.ToString)
        Dr("Address1") = Trim(TextBoxAddress1.Text)
        Dr("Address2") = Trim(TextBoxAddress2.Text)
        Dr("Area_Code") = Trim(txtAreaCode.Text)
        ' The city list is disabled at load when no active city exists, and then the ledger is
        ' saved with no city and id 0.
        If CmbCity.Enabled = False Then
            Dr("City") = ""
            Dr("CityId") = Val(0)
        Else
            Dr("City") = Trim(CmbCity.Text)
            Dr("CityId") = Trim(CmbCity.SelectedValue)
        End If


        Dr("Zip_Code") = Trim(txtPinCode.Text)
        ' The state list is disabled for any country other than India, so such a ledger is saved
        ' with no state, StateId 0 and StateCode "0".
        If CmbState.Enabled = False Then
            Dr("State") = ""
            Dr("StateId") = Val(0)
            Dr("StateCode") = Val(0)
        Else
            Dr("State") = Trim(CmbState.Text)
            Dr("StateId") = Val(CmbState.SelectedValue)
            Dr("StateCode") = Trim(txtStateCode.Text)
        End If

        ' The country name and, further down, its CountryId are both sent, even when state and
        ' city are left empty.
        Dr("Country") = Trim(CmbCountry.Text)
        Dr("Phone") = Trim(txtPhone.Text)
        Dr("Fax") = Trim(TextBoxFax.Text)
        Dr("EmailId") = Trim(txtEmailId.Text)
        Dr("AccountsMailId") = Trim(TextBoxAccountsEmail.Text)
        Dr("PurchaseMailId") = Trim(TextBoxPurchaseEmail.Text)

        Dr("Bank") = Trim(TextBoxBank.Text)
        Dr("Customer_Code") = Trim(TextBoxCode.Text)
        Dr("PurchaseMail_Pwd") = Trim(TextBoxPEPwd.Text)

        '---- Pick issue date as dtpregdate value if regtype is Register Customer
        If CmbRegType.SelectedIndex = 1 Then
            ' Index 1 is the registration type that CmbRegType_SelectedIndexChanged treats as
            ' unregistered; it gets no issue date.
            Dr("IssueDate") = ""
        Else
            Dr("IssueDate") = DtToYMD(DTPRegDate.Value)
        End If
        'Created 02-March-2022 adding customer HO name 09-Jan-2023
        If ComboBoxCustomerHo_id.SelectedIndex = 0 Then
            Dr("CustomerHo_Name") = ""
        Else
            Dr("CustomerHo_Name") = Trim(ComboBoxCustomerHo_id.Text)
        End If
        Dr("CustomerHo_id") = Val(ComboBoxCustomerHo_id.SelectedValue)

        Dr("CustomerHO") = Trim(IIf(CheckBoxCustomerHO.Checked, "Y", "N"))
        ' The expiry date is always sent as this fixed value; DTPExpiryDate is not read here.
        Dr("ExpiryDate") = "19000101"
        Dr("TIN_No") = Trim(TextBoxTINNO.Text)

        ' Creator and modifier get the same user and today's date whatever OpType is.
        Dr("Created_By") = gblUserId
        Dr("Created_Date") = DtToYMD(Today)
        Dr("Modify_By") = gblUserId
        Dr("Modify_Date") = DtToYMD(Today)
        ' Exceed_Days comes from TextBoxexceedamount; Val turns empty or non-numeric text into 0.
        Dr("Exceed_Days") = Val(TextBoxexceedamount.Text)
        Dr("OpType") = OpType
        Dr("Company_Id") = Val(TextBoxCompany.Tag)
        ' Checkboxes stored as 1/0 here (Common, ZeroSales, Promotional) are read back by
        ' Customer_Help as 1/0, the others as Y/N.
        If CheckBoxCompany.Checked = True Then
            Dr("Common") = Val(1)
        Else
            Dr("Common") = Val(0)
        End If
        Dr("Active") = Trim(IIf(CheckBoxActive.Checked, "Y", "N"))
        Dr("indendreq") = Trim(IIf(ChkAprovalIndened.Checked, "Y", "N"))
        ' The approval level is the list's index, stored as text; Customer_Help selects that index
        ' again.
        Dr("apprvllevel") = Val(CmbPoAprvalreq.SelectedIndex)

        Dr("CreditLimit") = Val(TextBoxCreditLimit.Text)
        If Chk0sales.Checked = True Then
            Dr("ZeroSales") = Val(1)
        Else
            Dr("ZeroSales") = Val(0)
        End If
        ' Group_Id is 0 when the Tag is empty, for instance when SetModeGroup found no group of
        ' that name.
        Dr("Group_Id") = Val(txtUnderGrp.Tag)
        Dr("OpeningBal") = Val(txtOpeningBal.Text)
        Dr("PANNo") = txtPanNo.Text.Trim
        Dr("STNo") = txtSTNo.Text.Trim
        Dr("GSTNo") = txtGSTNo.Text.Trim
        Dr("OpeningDate") = DtToYMD(DtpOpenDate.Value)
        Dr("AccBranch") = txtBranch.Text.Trim
        Dr("AccNo") = txtAccNo.Text.Trim
        Dr("IFSCCode") = txtIFSC.Text.Trim

        Dr("GPAY_NO") = TextBoxGPAYNO.Text.Trim
        Dr("Distance") = Val(TextBoxDistance.Text)

        Dr("MICRCode") = txtMICR.Text.Trim
        Dr("SwiftCode") = txtSwiftCode.Text.Trim
        If Chkpromotional.Checked = True Then
            Dr("Promotional") = Val(1)
        Else
            Dr("Promotional") = Val(0)
        End If
        Dr("OpenBalType") = Trim(CmbOpenBalType.SelectedItem.ToString)
        Dr("TaxPer") = Val(txtTaxPer.Text)
        Dr("TaxType") = Trim(CmbTaxPerType.SelectedItem.ToString)

        ' "Cess" in the list is saved as the "Excise" category, and Customer_Help maps "Excise"
        ' back to "Cess"; every other category is saved as shown.
        If Trim(CmbTaxType.SelectedItem.ToString) = "Cess" Then
            Dr("TaxCat") = "Excise"
        Else
            Dr("TaxCat") = Trim(CmbTaxType.SelectedItem.ToString)
        End If
        Dr("Prefix") = Trim(cmbprefix.SelectedItem)
        'Created 06-Feb-2023 Adding WalkIn Checkbox Value to Master Insertion
        Dr("WalkIn") = Trim(IIf(ChkBxWalkin.Checked, "Y", "N"))
        Dr("RegisterType") = Trim(CmbRegType.SelectedItem.ToString)
        Dr("CountryId") = Val(CmbCountry.SelectedValue)
        Dr("Holdmail_Status") = Trim(IIf(Chckhldmail.Checked, "Y", "N"))
        Dr("Cur_UserId") = Val(gblUserId)

        Dr("Cold_Call_Id") = Val(txtCRMId.Text)
        Dr("NatureOfTrans") = CmbNatureofTrans.Text
        Dr("TransPer") = Val(txtTransTax.Text)
        Dr("IGSTApplicable") = Trim(IIf(ChckboxIgstApplicable.Checked, "Y", "N"))

        Dr("Credit_Limit_Flg") = Trim(IIf(CheckBoxCreditLmt.Checked, "Y", "N"))
        Dr("Webportal") = Trim(IIf(CheckBoxWportal.Checked, "Y", "N"))

        Dr("ClosingBal") = Val(txtClosingBal.Text)
        ' A closing balance type must be selected, as for the opening one.
        Dr("ClosingBalType") = Trim(CmbClosingBalType.SelectedItem.ToString)
        Dr("ClosingDate") = DtToYMD(DtpClosingBalDate.Value)

        ' The row joins the table and the table joins the DataSet; the opening invoice table, if
        ' any, comes second.
        Dt.Rows.Add(Dr)
        Ds.Tables.Add(Dt)


        '-------------------------- Opening Details --------------------------------

        If TotalAmt <> 0 Then
            ' The details table is built only when the ticked invoices add up to a nonzero total.
            ' For example, two ticked bills of 100 and -100 give TotalAmt 0, and no detail rows
            ' are sent.
            Dt = New DataTable("ELMEVEX_OPEN_DTL")

            '-- Define columns of the Details table
            With Dt
                .Columns.Add("BillNo", Type.GetType("System.Int64"))
                .Columns.Add("Billdate", Type.GetType("System.String"))
                .Columns.Add("Amount", Type.GetType("System.Double"))
                .Columns.Add("Type", Type.GetType("System.String"))
                .Columns.Add("OpType", Type.GetType("System.String"))
                .Columns.Add("BranchId", Type.GetType("System.Int64"))
            End With

            '-- Add the rows of the details grid to the table
            With GridDetails
                ' The grid's rows are numbered from 1, and each cell is read by setting Row and
                ' Col and then reading Text.
                For itemno = 1 To GridDetails.MaxRows
                    .Row = itemno
                    .Col = ColSel
                    ' Only rows with a nonzero tick column are sent, the same rows that
                    ' GridCalculation adds into TotalAmt.
                    If Val(.Text) <> 0 Then
                        Dr = Dt.NewRow()

                        .Row = itemno
                        .Col = ColBillno
                        Dr("BillNo") = Val(.Text)

                        .Col = ColBillDate
                        ' CDate needs a readable date in the cell; SetValueToOpenBal is the
                        ' routine that checks this for each ticked row.
                        Dr("BillDate") = DtToYMD(CDate(.Text))

                        .Col = ColAmount
                        Dr("Amount") = Val(.Text)

                        .Col = ColType
                        Dr("Type") = Trim(.Text)
                        Dr("OpType") = OpType
                        ' Each invoice row carries the current branch and the same OpType as the
                        ' master.
                        Dr("BranchId") = gblBranchId
                        Dt.Rows.Add(Dr)
                    End If
                Next
            End With

            ' The details table is added only in this branch, so the server gets one or two tables
            ' depending on TotalAmt.
            Ds.Tables.Add(Dt)
        End If
        '---------------------------------------------------------

        '-- Send data to Web service
        Dim ws As New WovenServ.WovenService

        Try
            ' The total is passed on its own next to the XML, so the server gets it even when no
            ' detail table is sent.
            strDtInfo = ws.CustomerSave(GetXMLDoc(Ds), TotalAmt)
            ' An empty reply counts as success: it becomes 1, which passes both the New/Edit and
            ' the Delete checks below.
            If Trim(strDtInfo) = "" Then strDtInfo = 1
        Catch ex As Exception
            ' If the call throws, the message is shown and nothing on the screen changes, so the
            ' user can correct the entry and save again.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Me.Cursor = Cursors.Default
            ws.Dispose()
            Exit Function
        End Try


        '-- Check the return value of the web service
        If OpType = "New" Or OpType = "Edit" Then
            ' A nonzero number back means success. For New it is the id the server gave, stored in
            ' the Tag so that RetriveCode can fetch the code.
            If Val(strDtInfo) <> 0 Then
                If OpType = "New" Then TextboxName.Tag = Val(strDtInfo)
                Cursor = Cursors.Default
                RetriveCode()
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                ' When the form was opened with Tag "COLDCALL", it closes after the save.
                If Me.Tag = "COLDCALL" Then Me.Close()
                Init()
            Else
                ' The reply is searched for these codes anywhere in the text. A reply containing
                ' 50002, for example, shows the duplicate GSTIN message, and the entry stays on
                ' screen for correction.
                If InStr(strDtInfo, "50001", CompareMethod.Text) > 0 Then
                    MsgBox("Same Name Already Exists", MsgBoxStyle.Information, Me.Text)
                ElseIf InStr(strDtInfo, "50002", CompareMethod.Text) > 0 Then
                    MsgBox("Same GSTIN Already Exists", MsgBoxStyle.Information, Me.Text)
                ElseIf InStr(strDtInfo, "50003", CompareMethod.Text) > 0 Then
                    MsgBox("Same Percentage Already Exists", MsgBoxStyle.Information, Me.Text)
                Else
                    ' Any other reply is shown as it came from the server.
                    MsgBox(strDtInfo, MsgBoxStyle.Critical, Me.Text)
                End If
                Me.Cursor = Cursors.Default
                If TextboxName.Enabled = True Then TextboxName.Focus()
                ws.Dispose()
                Exit Function
            End If
        Else
            ' A delete succeeds only on a positive number; zero or any text shows the global
            ' message that transactions were found.
            If Val(strDtInfo) > 0 Then
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                ClearText()
                ws.Dispose()
                Exit Function
            Else
                MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
                Me.Cursor = Cursors.Default
                ws.Dispose()
                Exit Function
            End If
        End If

        ' Reached only after a successful New or Edit, once Init has already cleared the screen.
        ws.Dispose()
        OpType = ""
        Cursor = Cursors.Default
    End Function


    ''' <summary>
    ''' Reads the server-generated Customer_Code for the id in TextboxName.Tag into TextBoxCode. An
    ''' empty result leaves the code as it is, and any error is ignored.
    ''' </summary>
    Private Sub RetriveCode()
        Dim str1 As String
        Dim strInfo As String
        Dim ws As New WovenServ.WovenService
        Dim ds As New DataSet

        Try
            '-- Get the code from the server
            strInfo = "Select Customer_Code from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Val(TextboxName.Tag)
            ' ExecuteQuery returns XML, which GetDataSet turns back into a DataSet; FillCombo,
            ' SetModeGroup and Print read the server the same way.
            str1 = ws.ExecuteQuery(Trim(strInfo)).OuterXml
            ds = GetDataSet(str1, "")
            If ds Is Nothing Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub

            If ds.Tables.Count > 0 Then TextBoxCode.Text = Trim(ds.Tables(0).Rows(0).Item("Customer_Code"))
        Catch ex As Exception

        Finally
            ' The service object is disposed whether or not the query worked.
            ws.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Clears the screen and puts the user back in the name box, which stays editable even after
    ''' Customer_Help.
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
        OpType = ""
        For Each T As TextBox In New TextBox() {TextboxName, TextBoxCode, TextBoxContactPerson, TextBoxAddress1, TextBoxAddress2, _
                txtAreaCode, txtPinCode, txtStateCode, txtPhone, TextBoxFax, txtEmailId, TextBoxAccountsEmail, TextBoxPurchaseEmail, _
                TextBoxBank, TextBoxPEPwd, TextBoxTINNO, TextBoxexceedamount, TextBoxCompany, TextBoxCreditLimit, txtUnderGrp, _
                txtOpeningBal, txtClosingBal, txtPanNo, txtSTNo, txtGSTNo, txtBranch, txtAccNo, txtIFSC, txtMICR, txtSwiftCode, _
                TextBoxGPAYNO, TextBoxDistance, txtTaxPer, txtCRMId, txtTransTax, txtsubTotal}
            ' Clearing the Tag drops ids held there (record, company, group), so the next save
            ' starts from id 0.
            T.Text = ""
            T.Tag = ""
        Next
        For Each C As ComboBox In New ComboBox() {ComboBoxType, CmbOpenBalType, CmbClosingBalType, CmbTaxPerType, CmbTaxType, _
                CmbRegType, CmbNatureofTrans, CmbPoAprvalreq}
            C.SelectedIndex = 0
        Next
        For Each K As CheckBox In New CheckBox() {CheckBoxCompany, Chk0sales, Chkpromotional, ChkBxWalkin, Chckhldmail, _
                ChkAprovalIndened, ChckboxIgstApplicable, CheckBoxCustomerHO, CheckBoxWportal, CheckBoxCreditLmt}
            K.Checked = False
        Next
        ' New records default to active, as in the supplier master.
        CheckBoxActive.Checked = True
        DtpOpenDate.Value = Today
        DTPRegDate.Value = Today
        DTPExpiryDate.Value = Today
        DtpClosingBalDate.Value = Today
        ' Dropping all rows together with TotalAmt means a cleared screen saves no opening invoice
        ' table.
        GridDetails.MaxRows = 0
        TotalAmt = 0
        pnlRef.Visible = False
        ' The toolbar goes back to the buttons shown at load.
        Call ToolbarWhenLoad(tbrGeneral)
    End Sub

    ''' <summary>
    ''' Only the name is required. Exit Function returns the Boolean default, False, which Save
    ''' takes as "do not save".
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
    ''' Totals the Amount of the opening invoice rows that Save sends (a nonzero first column).
    ''' </summary>
    Private Sub GridCalculation()
        ' Example: ticked rows of 100 and 250.5 and an unticked row of 40 give TotalAmt 350.5,
        ' shown as "350.50".
        Dim r As Long
        TotalAmt = 0
        With GridDetails
            For r = 1 To .MaxRows
                .Row = r
                .Col = ColSel
                If Val(.Text) <> 0 Then
                    .Col = ColAmount
                    TotalAmt = TotalAmt + Val(.Text)
                End If
            Next
        End With
        txtsubTotal.Text = Format(TotalAmt, "0.00")
    End Sub

    ''' <summary>
    ''' Checks the opening invoice rows from intRow on (0 for all) for the bill date that Save reads,
    ''' then puts their total into the opening balance. False, with the cell active, on a bad date.
    ''' </summary>
    Private Function SetValueToOpenBal(ByVal intRow As Long) As Boolean
        Dim r As Long
        With GridDetails
            ' A positive intRow starts the check at that row; 0 or less starts at row 1. With
            ' intRow 3, rows 3 to MaxRows are checked.
            For r = IIf(intRow > 0, intRow, 1) To .MaxRows
                .Row = r
                .Col = ColSel
                If Val(.Text) <> 0 Then
                    .Col = ColBillDate
                    If Not IsDate(.Text) Then
                        MsgBox("Please Enter the Bill Date", MsgBoxStyle.Information, Me.Text)
                        ' The cursor is left on the bad date cell so the user can fix it before
                        ' the total is taken.
                        .SetActiveCell(ColBillDate, r)
                        Return False
                    End If
                End If
            Next
        End With
        GridCalculation()
        ' A zero total leaves the typed opening balance alone; otherwise it is replaced, for
        ' example by "350.50".
        If TotalAmt <> 0 Then txtOpeningBal.Text = Format(TotalAmt, "0.00")
        Return True
    End Function

    ''' <summary>
    ''' Each toolbar button's Tag picks the action. Only Add, Edit and Delete set OpType, which Save
    ''' and Customer_Help then read.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' The screen is cleared before OpType is set, because ClearText resets OpType to
                ' "".
                ClearText()
                OpType = "New"
                TextBoxCompany.Tag = gblCompId
                SetModeGroup()
                ToolbarWhenAdd(tbrGeneral)
                TextboxName.Focus()
            Case "Edit"
                ' Edit keeps the fields and the id already loaded and only switches the mode, so
                ' Save sends an update for the record on screen.
                OpType = "Edit"
                ToolbarWhenAdd(tbrGeneral)
                TextboxName.Focus()
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                ' Delete goes straight to Save, which skips validation for this OpType.
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                ' Cancel discards the entry after confirmation and goes back to the load state.
                Init()
            Case "Print"
                Print()
            Case "Help"
                ' OpType is cleared first because Customer_Help refuses to run during New or Edit.
                OpType = "" : Customer_Help()
        End Select
    End Sub

    ''' <summary>
    ''' The menu item's Tag picks the mode: CusLedger (customers, under Sundry Debtors), SuppLedger (suppliers, under
    ''' Sundry Creditors) or GnlLedger (any ledger, its group picked with F2 in Under Group).
    ''' </summary>
    Private Sub FormCustomerMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Tag = "CusLedger" Then LabelCaption.Text = "Customer Master"
        If Me.Tag = "SuppLedger" Then LabelCaption.Text = "Supplier Master"
        Me.Text = LabelCaption.Text
        ' The customer Type list is shown only in customer mode; Save still reads its selection in
        ' every mode.
        LabelType.Visible = (Me.Tag = "CusLedger") : ComboBoxType.Visible = LabelType.Visible
        ' The country and state tables are kept in CountryDS and StateDS; the state table also
        ' supplies the StateCode that CmbState_SelectedIndexChanged reads.
        CountryDS = FillCombo(CmbCountry, "Select CountryId,Country from tblCountryMst order by Country", "CountryId", "Country")
        StateDS = FillCombo(CmbState, "Select StateId,StateName,StateCode from StateMst order by StateName asc", "StateId", "StateName")
        ' Running the country handler once sets whether the state list is enabled for the first
        ' country selected.
        CmbCountry_SelectedIndexChanged(CmbCountry, EventArgs.Empty)
        ' City stays disabled when no active city exists, and Save then sends an empty city.
        CmbCity.Enabled = FillCombo(CmbCity, "Select City_Id,City_Name from ELMEVEX_CITY_MST where Active='Y' order by City_Name", "City_Id", "City_Name").Tables(0).Rows.Count > 0
        ' The union puts a row with id 0 and '---select---' first, so index 0 means no head
        ' office, as Save expects.
        FillCombo(ComboBoxCustomerHo_id, "Select 0 as Customer_Id,'---select---' as Customer_Name union all Select Customer_Id,Customer_Name from ELMEVEX_CUSTOMER_MST where CustomerHO='Y'", "Customer_Id", "Customer_Name")
        ' Init clears every field and sets each list to its first item, so the form opens ready
        ' for a search or Add.
        Init()
    End Sub

    ''' <summary>Binds a list to the rows of a query (an empty table when it gives none) and returns them.</summary>
    Private Function FillCombo(ByVal Cmb As ComboBox, ByVal Sql As String, ByVal ValueMember As String, ByVal DisplayMember As String) As DataSet
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().ExecuteQuery(Sql).OuterXml, "")
        ' When the query gives no table, an empty table with the two named columns is bound, so
        ' ValueMember and DisplayMember still resolve and callers can read Tables(0).
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Ds = New DataSet : Ds.Tables.Add().Columns.AddRange({New DataColumn(ValueMember), New DataColumn(DisplayMember)})
        Cmb.DataSource = Ds.Tables(0)
        Cmb.ValueMember = ValueMember
        Cmb.DisplayMember = DisplayMember
        Return Ds
    End Function

    ''' <summary>A new customer or supplier goes under its mode's group, a general ledger under the one picked.</summary>
    Private Sub SetModeGroup()
        ' Any form Tag other than CusLedger and SuppLedger is treated as general ledger mode here.
        If Me.Tag <> "CusLedger" And Me.Tag <> "SuppLedger" Then Exit Sub
        txtUnderGrp.Text = IIf(Me.Tag = "CusLedger", "Sundry Debtors", "Sundry Creditors")
        ' The Group_Id is looked up by the group's name; if no row comes back, the Tag stays as
        ' ClearText left it and Save sends group 0.
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select Group_Id from V_AccGrpMst where GroupName='" & txtUnderGrp.Text & "'").OuterXml, "")
        If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count > 0 Then txtUnderGrp.Tag = Val(Ds.Tables(0).Rows(0).Item("Group_Id"))
    End Sub

    ''' <summary>
    ''' Without Alt, Enter moves to the next control as Tab does, except inside the opening invoice
    ''' grid, which keeps Enter for itself.
    ''' </summary>
    Private Sub FormCustomerMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt = False Then
            Talt = 0
            If e.KeyCode = Keys.Enter AndAlso Not GridDetails.ContainsFocus Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Only a visible button is pressed, so a shortcut cannot run an action the toolbar is
        ' hiding in the current state.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub TextboxName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxName.KeyDown
        If e.KeyCode = Keys.F2 Then Customer_Help()
    End Sub

    Private Sub txtUnderGrp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnderGrp.KeyDown
        ' F2 searches groups only in general ledger mode; customers and suppliers keep the group
        ' that SetModeGroup set.
        If e.KeyCode <> Keys.F2 Or Me.Tag = "CusLedger" Or Me.Tag = "SuppLedger" Then Exit Sub
        ' Only active groups are offered, starting from the text already typed.
        Dim Grp As clsGblSearch.ELMEVEX_AccGroupType = New clsGblSearch().ELMEVEX_AccGroupHelp(Trim(txtUnderGrp.Text), " And Active ='Y'")
        If Grp.Ret Then txtUnderGrp.Text = Grp.Group : txtUnderGrp.Tag = Grp.Group_Id
    End Sub

    ''' <summary>
    ''' Finds a ledger (of this mode's group for customers and suppliers) and shows all that Save sends, until Edit
    ''' or Delete; refused while a record is being entered.
    ''' </summary>
    Private Sub Customer_Help()
        ' Searching during an unsaved entry would overwrite it, so it is refused.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim StrCond As String = ""
        ' In customer or supplier mode the search is limited to ledgers under that mode's group.
        If Me.Tag = "CusLedger" Then StrCond = " and GroupName = 'Sundry Debtors'"
        If Me.Tag = "SuppLedger" Then StrCond = " and GroupName = 'Sundry Creditors'"
        Dim C As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextboxName.Text), StrCond, "")
        If C.Ret = False Then Exit Sub
        ' The screen is cleared first, so any field the found ledger lacks keeps its default and
        ' OpType goes back to "".
        ClearText()
        TextboxName.Text = C.Customer_Name : TextboxName.Tag = C.Customer_Id : TextBoxCode.Text = C.Customer_Code
        ' Math.Max turns a value not found in the list (-1) into the first item, so Save still
        ' finds a selection.
        TextBoxContactPerson.Text = C.Contact_Person : ComboBoxType.SelectedIndex = Math.Max(0, ComboBoxType.FindStringExact(C.Type))
        TextBoxAddress1.Text = C.Address1 : TextBoxAddress2.Text = C.Address2 : txtAreaCode.Text = C.Area_Code
        ' SelectedValue is set as text to match the values of the lists bound by FillCombo.
        CmbCountry.SelectedValue = CStr(C.CountryId) : CmbState.SelectedValue = CStr(C.StateId) : txtStateCode.Text = C.StateCode
        ' The city is selected by name, and only when the city list is in use.
        If CmbCity.Enabled Then CmbCity.SelectedIndex = CmbCity.FindStringExact(C.City)
        txtPinCode.Text = C.Zip_Code : txtPhone.Text = C.Phone : TextBoxFax.Text = C.Fax : txtEmailId.Text = C.EmailId
        TextBoxAccountsEmail.Text = C.AccountsEmailId : TextBoxPurchaseEmail.Text = C.PurchaseEmailId : TextBoxPEPwd.Text = C.PurchaseMail_Pwd
        TextBoxTINNO.Text = C.TIN_No : TextBoxexceedamount.Text = C.Exceed_Days : TextBoxCompany.Tag = C.Company_Id
        CheckBoxCompany.Checked = (C.Common = "1") : CheckBoxActive.Checked = (C.Active = "Y") : Chk0sales.Checked = (C.ZeroSales = 1)
        TextBoxCreditLimit.Text = C.CreditLimit : CheckBoxCreditLmt.Checked = (C.Credit_Limit_Flg = "Y")
        txtUnderGrp.Text = C.GroupName : txtUnderGrp.Tag = C.Group_Id : txtUUGrp.Text = C.Under_GrpName
        txtOpeningBal.Text = C.OpeningBal : CmbOpenBalType.SelectedIndex = Math.Max(0, CmbOpenBalType.FindStringExact(C.OpenBalType))
        txtClosingBal.Text = C.ClosingBal : CmbClosingBalType.SelectedIndex = Math.Max(0, CmbClosingBalType.FindStringExact(C.ClosingBalType))
        txtPanNo.Text = C.PANNo : txtSTNo.Text = C.STNo : txtGSTNo.Text = C.GSTNo : TextBoxBank.Text = C.Bank
        CmbRegType.SelectedIndex = Math.Max(0, CmbRegType.FindStringExact(C.RegType))
        ' Stored dates come back as dd/MM/yyyy; ParseExact throws on any other form, and an empty
        ' date keeps today's value.
        If C.IssueDate <> "" Then DTPRegDate.Value = Date.ParseExact(C.IssueDate, "dd/MM/yyyy", Nothing)
        If C.OpeningDate <> "" Then DtpOpenDate.Value = Date.ParseExact(C.OpeningDate, "dd/MM/yyyy", Nothing)
        txtAccNo.Text = C.AccNo : txtBranch.Text = C.AccBranch : txtIFSC.Text = C.IFSCCode : txtMICR.Text = C.MICRCode : txtSwiftCode.Text = C.SwiftCode
        TextBoxGPAYNO.Text = C.GPAY_NO : TextBoxDistance.Text = C.Distance : Chkpromotional.Checked = (C.Promotional = "1")
        txtTaxPer.Text = C.TaxPer : CmbTaxPerType.SelectedIndex = Math.Max(0, CmbTaxPerType.FindStringExact(C.TaxType))
        ' The stored "Excise" category is shown as "Cess", the reverse of Save's mapping.
        CmbTaxType.SelectedIndex = Math.Max(0, CmbTaxType.FindStringExact(IIf(C.TaxCat = "Excise", "Cess", C.TaxCat)))
        ' Unlike the other lists, the prefix is not clamped, so a prefix not in the list leaves
        ' nothing selected.
        cmbprefix.SelectedIndex = cmbprefix.FindStringExact(C.Prefix) : ChkBxWalkin.Checked = (C.WalkIN = "Y")
        Chckhldmail.Checked = (C.hldmailstatus = "Y") : txtCRMId.Text = C.Cold_Call_Id
        CmbNatureofTrans.SelectedIndex = Math.Max(0, CmbNatureofTrans.FindStringExact(C.NatureOfTrans)) : txtTransTax.Text = C.TransPer
        ChkAprovalIndened.Checked = (C.indendreq = "Y") : CmbPoAprvalreq.SelectedIndex = Math.Max(0, C.apprvllevel)
        ChckboxIgstApplicable.Checked = (C.IGSTApplicable = "Y") : CheckBoxWportal.Checked = (C.Webportal = "Y")
        CheckBoxCustomerHO.Checked = (C.CustomerHO = "Y") : ComboBoxCustomerHo_id.SelectedValue = CStr(C.CustomerHo_id)
        ' The toolbar switches to the state in which Edit and Delete act on the loaded record.
        ToolbarWhenEditOrDelete(tbrGeneral)
    End Sub

    ''' <summary>Outside India a ledger has no state: Save then sends none.</summary>
    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged
        ' The state list stays enabled for India and while no country is selected (index -1).
        ' Choosing any other country disables it, and Save then sends no state.
        CmbState.Enabled = (CmbCountry.Text = "India" Or CmbCountry.SelectedIndex < 0)
    End Sub

    ''' <summary>The state's GST code goes with it (txtStateCode, saved as StateCode).</summary>
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        ' The code comes from the StateCode column of the row bound at load; appending "" turns a
        ' null code into empty text.
        If TypeOf CmbState.SelectedItem Is DataRowView Then txtStateCode.Text = Trim(CType(CmbState.SelectedItem, DataRowView).Item("StateCode") & "")
    End Sub

    ''' <summary>An unregistered ledger has no GSTIN and no registration date.</summary>
    Private Sub CmbRegType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbRegType.SelectedIndexChanged
        ' Index 1 is the unregistered type; Save uses the same index to send no issue date.
        txtGSTNo.Enabled = (CmbRegType.SelectedIndex <> 1) : DTPRegDate.Enabled = txtGSTNo.Enabled
        ' The GSTIN is cleared so that no stale number is saved with an unregistered ledger.
        If Not txtGSTNo.Enabled Then txtGSTNo.Text = ""
    End Sub

    ''' <summary>
    ''' The key is dropped whenever CheckNumber returns True for the box's current text.
    ''' </summary>
    Private Sub Number_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxCreditLimit.KeyPress, txtTaxPer.KeyPress
        e.Handled = New clsGblSearch().CheckNumber(sender.Text, 2, e)
    End Sub

    ''' <summary>GSTIN, PAN and service tax numbers take letters and digits only.</summary>
    Private Sub TaxNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGSTNo.KeyPress, txtPanNo.KeyPress, txtSTNo.KeyPress
        ' Control characters such as Backspace still pass, so the boxes can be edited.
        e.Handled = Not (Char.IsLetterOrDigit(e.KeyChar) Or Char.IsControl(e.KeyChar))
    End Sub

    ''' <summary>The "...." buttons beside the name and code find a ledger, as F2 in the name does.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click
        Customer_Help()
    End Sub

    ''' <summary>A tax ledger's type is read by Save alone; nothing else on the screen follows it.</summary>
    Private Sub CmbTaxType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTaxType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A bill typed into a row of the opening invoices (its number, date, amount or type) ticks the row (column 1, which
    ''' GridCalculation and Save count), and the total follows; OK then puts it into the opening balance.
    ''' </summary>
    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDetails.EditChange, GridDetails.ComboSelChange
        ' This is a single-line If, so every statement after Then runs only when the edit is
        ' outside the tick column; the edited row then gets a tick of 1.
        If GridDetails.ActiveCol <> ColSel Then GridDetails.Row = GridDetails.ActiveRow : GridDetails.Col = ColSel : GridDetails.Text = Val("1")
        ' The total is taken again after every change, so txtsubTotal always shows the ticked
        ' rows' sum.
        GridCalculation()
    End Sub

    ''' <summary>A row ticked or unticked: the total counts it again.</summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        GridCalculation()
    End Sub

    ''' <summary>Opens the opening invoices panel (its OK and close buttons put their total into the opening balance).</summary>
    Private Sub btnAddRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRef.Click
        ' BringToFront keeps the panel above the controls it overlaps.
        pnlRef.Visible = True : pnlRef.BringToFront()
    End Sub

    ' Print: as the supplier master prints, the loaded ledger (whatever company it was saved under), else every ledger of
    ' the company, through USP_CUSTOMER_MASTER_RDLCPRINT (typed DataSet CustomerMasterPrint), to the report viewer.
    Private Sub Print()
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        ' With a record loaded the condition names its id, for example " and Customer_Id = 42";
        ' with Tag 0 or empty it covers the current company. The text is passed to the procedure
        ' as one parameter.
        Dim strCond As String = IIf(Val(TextboxName.Tag) <> 0, " and Customer_Id = " & Val(TextboxName.Tag), "And Company_Id = " & gblCompId)
        Dim sqlParam As New WovenServ.SqlParameter With {.ParameterName = "@STRCOND", .DbType = WovenServ.DbType.String, .Value = strCond}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_CUSTOMER_MASTER_RDLCPRINT", New WovenServ.SqlParameter() {sqlParam}).OuterXml, "")
        ' Nothing is shown when the procedure gives no table.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then MsgBox("No Record Found") : Exit Sub
        Dim ViewerRDLC As New frmRDLCReportViewer
        ViewerRDLC.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\CustomerMasterPrint.rdlc"
        ' This data source name is the one the report file expects for its dataset.
        ViewerRDLC.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("CustomerMasterPrint_USP_CUSTOMER_MASTER_RDLCPRINT", Ds.Tables(0)))
        Dim rparamComp As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = "CompanyName"}
        rparamComp.Values.Add(gblCompDet.Company)
        Dim rparamadd As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = "CompanyAddress"}
        ' The three address lines are joined with commas into one report parameter.
        rparamadd.Values.Add(gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3)
        ViewerRDLC.ReportViewer1.LocalReport.SetParameters(New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {rparamComp, rparamadd})
        ViewerRDLC.ReportViewer1.RefreshReport()
        ' The viewer is shown without blocking, so the master form stays usable.
        ViewerRDLC.Show()
    End Sub

End Class

End Namespace
