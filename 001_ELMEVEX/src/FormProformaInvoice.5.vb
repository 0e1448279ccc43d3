' Loads delivery-note reference details into the form, runs lookup dialogs for the warehouse and
' for a detail row's excise duty ledger, and saves the proforma invoice. Save runs three
' validations, recalculates the grid, then builds one DataSet of three tables: a one-row header
' from form controls, detail rows from the checked lines of GridDetails, and other-charge rows
' from the checked lines of GridOtherCharges. The DataSet goes through GetXMLDoc to the web
' service's ProformaInvoiceSave. The service returns a string: a nonzero number counts as success,
' and anything else is shown as an error. After success the form redisplays, offers to print,
' resets with Init, and may restart in new mode.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Data.SqlClient
Imports System.Math

Namespace ELMEVEX
Partial Public Class FormProformaInvoice
    Inherits System.Windows.Forms.Form
#Region "Functions"

    ''' <summary>
    ''' Fills the department, LPO number and date, and customer branch from the delivery note
    ''' reference for the given id. Any failure, including an empty first table (Rows(0) throws), is
    ''' shown in a message; fields set before the failure keep their new values and the rest keep
    ''' their old ones.
    ''' </summary>
    Private Sub GetDCRefDetails(ByVal getlastSOId As Long)
        Dim xmlstring As String
        Dim xmlDocument As New XmlDocument
        Dim objDispatch As New WovenServ.WovenService
        Try
            Dim getRFDetails As DataSet
            ' The id is wrapped in single quotes after the procedure name, so id 42 gives
            ' "USP_DC_REFRENCE_DTL '42'".
            Dim sqlstring As String = "USP_DC_REFRENCE_DTL " & Trim("'" & getlastSOId & "'")
            xmlstring = objDispatch.ExecuteQuery(sqlstring).OuterXml
            ' The service's XML is turned back into a DataSet; a Nothing result returns early and
            ' leaves every field untouched.
            getRFDetails = modCommon.GetDataSet(xmlstring, "")
            If getRFDetails Is Nothing Then
                Exit Sub
            End If

            ' Only the first row of the first table is read; any further rows are ignored.
            If getRFDetails.Tables.Count <> 0 Then
                TextBoxDepart.Text = Trim(getRFDetails.Tables(0).Rows(0)("DEPARTMENT_Description"))
                txtLPONo.Text = Trim(getRFDetails.Tables(0).Rows(0)("DC_PO_NO"))
                ' The date arrives as text and is handed to the picker to parse; text it can't
                ' parse raises and lands in the Catch below.
                DtpLpo.Text = Trim(getRFDetails.Tables(0).Rows(0)("DC_PO_Date"))
                TextCusBranch.Text = Trim(getRFDetails.Tables(0).Rows(0)("Branch_Name"))
                ' The branch id is kept in the Tag as a number from Val; Save reads it back from
                ' the Tag as PIcusbranchid.
                TextCusBranch.Tag = Val(getRFDetails.Tables(0).Rows(0)("Branch_Id"))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub Warehouse_Help()
        ' The lookup only opens in New or Edit mode; in any other mode the call does nothing.
        If Optype = "New" Or Optype = "Edit" Then
            Dim strHelpCondition As String = ""
            Dim objHelp As New clsGblSearch
            Dim Getid As New clsGblSearch.ELMEVEX_WarehouseType
            Try
                ' The condition is an SQL fragment beginning with "And" that limits the search to
                ' the current company.
                strHelpCondition &= " And TBM.Company_Id =" & gblCompDet.CompanyId
                ' The current box text is passed as the starting search text.
                Getid = objHelp.ELMEVEX_WarehouseHelp(Trim(TxtWarehouse.Text), strHelpCondition)
                If Getid.Ret Then
                    ' Only a confirmed pick (Ret) changes the box; the id goes in the Tag, which
                    ' Save sends as Warehouse_id.
                    TxtWarehouse.Text = Trim(Getid.Warehouse_Name)
                    TxtWarehouse.Tag = Val(Getid.Warehouse_Id)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub
    Private Sub Excise_Help()
        Dim strHelpCondition As String = ""
        Dim objHelp As New clsGblSearch
        Dim GetId As New clsGblSearch.ELMEVEX_CustomerType
        Dim strscolumns As String = ""
        Try
            ' Works on the grid's active row; the grid reads and writes whichever cell Row and Col
            ' point at, so both are set before each access.
            With GridDetails
                strHelpCondition = strHelpCondition & " and tc.Company_Id =" & Val(gblCompId)
                ' Limits the search to this company's tax ledgers in the Excise category.
                strHelpCondition = strHelpCondition & " and tc.TaxCat in ('Excise')"
                .Row = .ActiveRow
                .Col = COLDutyPer
                ' A nonzero duty percent already in the row is passed as the search value (a cell
                ' holding 12.5 passes 12.5); otherwise the search gets an empty string.
                If Val(.Text) <> 0 Then
                    GetId = objHelp.ELMEVEX_CustomerHelp_Cess(Val(.Text), strHelpCondition, "")
                Else
                    GetId = objHelp.ELMEVEX_CustomerHelp_Cess("", strHelpCondition, "")
                End If
                If GetId.Ret Then
                    .Row = .ActiveRow
                    ' The ledger name goes in the cell text and its id in CellTag; Save reads that
                    ' CellTag as the row's Duty_Id.
                    .Col = COLDutyLedger
                    .Text = Trim(GetId.Customer_Name)
                    .CellTag = Val(GetId.Customer_Id)

                    .Row = .ActiveRow
                    .Col = COLDutyPer
                    ' The percent from the chosen ledger overwrites the row's duty percent.
                    .Text = Trim(GetId.TaxPer)

                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Nothing is returned on any path. Each validation below stops the save on False, before
    ''' anything is built or sent.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then
            Exit Function
        End If
        If GridValidation() = False Then
            Exit Function
        End If
        If Duplicate_Validation() = False Then
            Exit Function
        End If

        ' Confirmation is asked only when Update_Visible is False; otherwise the save goes ahead
        ' with no prompt.
        If Update_Visible = False Then
            If MsgBox("Do You Want to Save ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                Exit Function
            End If
        End If
        ' Totals are recalculated first so the amounts read from the text boxes and grid below
        ' match the current lines.
        GridCalculation(1)
        Dim MyDataSet As New DataSet
        Dim Dt As DataTable
        Dim row As DataRow
        Dim intRowCount As Long
        Dim intQuo_frm_Id As Long = 0
        Dim strXMLString As String
        Dim xmlDoc As New XmlDocument
        Dim xmlstring As String
        Dim objDispatch As New WovenServ.WovenService
        ' The wait cursor is restored either where the service call fails or right after it
        ' returns.
        Me.Cursor = Cursors.WaitCursor
        ' Header table: a single row built from form controls and globals.
        Dt = New DataTable("ELMEVEX_ProformaInvoice_Header")
        With Dt
            .Columns.Add("Quotation_Id", Type.GetType("System.Int32"))
            .Columns.Add("Quotation_No", Type.GetType("System.Int32"))
            .Columns.Add("Quotation_Date", Type.GetType("System.String"))
            .Columns.Add("Company_Id", Type.GetType("System.Int32"))
            .Columns.Add("Customer_Id", Type.GetType("System.Int32"))
            .Columns.Add("Branch_Id", Type.GetType("System.Int32"))
            .Columns.Add("RefNo", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Payment", Type.GetType("System.String"))
            .Columns.Add("Delivery", Type.GetType("System.String"))
            .Columns.Add("Tax", Type.GetType("System.String"))
            .Columns.Add("Created_by", Type.GetType("System.Int32"))
            .Columns.Add("Created_on", Type.GetType("System.String"))
            .Columns.Add("Modified_by", Type.GetType("System.Int32"))
            .Columns.Add("Modified_on", Type.GetType("System.String"))
            .Columns.Add("TotalAmount", Type.GetType("System.Double"))
            .Columns.Add("VatAmount", Type.GetType("System.Double"))
            .Columns.Add("NetAmount", Type.GetType("System.Double"))
            .Columns.Add("SalesMan_Id", Type.GetType("System.Double"))
            .Columns.Add("EXCHANGE_RATE", Type.GetType("System.Double"))
            .Columns.Add("Approve", Type.GetType("System.String"))
            .Columns.Add("ApproveDate", Type.GetType("System.String"))
            .Columns.Add("Approve_By", Type.GetType("System.Int32"))
            .Columns.Add("Bank_Id", Type.GetType("System.Int32"))
            .Columns.Add("OpType", Type.GetType("System.String"))
            .Columns.Add("CurrencyId", Type.GetType("System.Int32"))
            .Columns.Add("OtherChargers", Type.GetType("System.Double"))
            .Columns.Add("OtherChargersAED", Type.GetType("System.Double"))
            .Columns.Add("DiscAmt", Type.GetType("System.Double"))
            .Columns.Add("DutyAmt", Type.GetType("System.Double"))
            .Columns.Add("QuoType", Type.GetType("System.String"))
            .Columns.Add("LpoNo", Type.GetType("System.String"))
            .Columns.Add("LpoDate", Type.GetType("System.String"))
            .Columns.Add("BillDisc", Type.GetType("System.Double"))
            .Columns.Add("DiscId", Type.GetType("System.Int32"))
            .Columns.Add("StateId", Type.GetType("System.Int32"))
            .Columns.Add("PlaceofSupply", Type.GetType("System.String"))
            .Columns.Add("StateCode", Type.GetType("System.String"))
            .Columns.Add("SGSTAmt", Type.GetType("System.Double"))
            .Columns.Add("IGSTAmt", Type.GetType("System.Double"))
            .Columns.Add("PIcusbranchid", Type.GetType("System.Int32"))
            .Columns.Add("department", Type.GetType("System.String"))
            .Columns.Add("Fiscal_Year", Type.GetType("System.String"))
            .Columns.Add("RoundOff", Type.GetType("System.String"))
            .Columns.Add("RoundOffAmt", Type.GetType("System.Double"))
            .Columns.Add("Paymode", Type.GetType("System.String"))
            .Columns.Add("Paydetails", Type.GetType("System.String"))
            .Columns.Add("Warehouse_id", Type.GetType("System.Int32"))
            .Columns.Add("ProfomaInvoice", Type.GetType("System.String"))
            .Columns.Add("IGSTApplicable", Type.GetType("System.String"))
            .Columns.Add("Round_off_status", Type.GetType("System.String"))
        End With
        row = Dt.NewRow
        ' Pro_frm_Id is copied into the Tag, so the header, every detail row and every
        ' other-charge row carry the same id. For a new record the id returned by the service
        ' later replaces it in the Tag.
        TextboxQuotationNo.Tag = Pro_frm_Id
        row("Quotation_Id") = Val(TextboxQuotationNo.Tag)
        row("Quotation_No") = Val(TextboxQuotationNo.Text)
        row("Quotation_Date") = DtToYMD(DateTimePickerQuotationDate.Value)
        row("Company_Id") = Val(gblCompDet.CompanyId)
        row("Customer_Id") = Trim(TextBoxCustomerCode.Tag)
        row("Branch_Id") = Val(gblBranchId)
        row("RefNo") = Trim(TextBoxRefNo.Text)
        row("Remarks") = Trim(TextBoxRemarks.Text)
        row("Payment") = Trim(TextBoxPayment.Text)
        row("Delivery") = Trim(TextBoxDelivery.Text)
        row("Tax") = Trim(TextBoxTax.Text)
        row("Created_By") = gblUserId
        row("Created_on") = DtToYMD(Today)
        row("Modified_by") = gblUserId
        row("Modified_on") = DtToYMD(Today)
        ' These amounts are stored as trimmed text and left for the Double columns to convert;
        ' most other numeric fields go through Val, which gives 0 for text that isn't a number.
        row("TotalAmount") = Trim(TextBoxTotalAmount.Text)
        row("VatAmount") = Trim(txtCGSTAmt.Text)
        row("NetAmount") = Trim(TextBoxNetAmount.Text)
        row("EXCHANGE_RATE") = Trim(txtExRate.Text)
        row("Bank_Id") = Val(TxtBank.Tag)
        row("BillDisc") = Val(txtBillDisc.Text)
        row("DiscId") = Val(lblBillDisc.Tag)
        row("OtherChargers") = Val(TxtOtherCharge.Text)
        row("OtherChargersAED") = Val(TxtOtherChargeAct.Text)
        row("LpoNo") = Trim(txtLPONo.Text)
        row("LpoDate") = DtToYMD(DtpLpo.Value)

        ' QuoType is "Export" only when the export option is checked; every other case is saved as
        ' "Local".
        If RbtExport.Checked = True Then
            row("QuoType") = "Export"
        Else
            row("QuoType") = "Local"
        End If

        ' An unapproved record gets the fixed date string "19000101" and approver 0 instead of a
        ' real date and user.
        If CheckBoxApporve.Checked = True Then
            row("Approve") = "Y"
            row("ApproveDate") = DtToYMD(DateTimePickerApproveDate.Value)
            row("Approve_By") = gblUserId
        Else
            row("Approve") = "N"
            row("ApproveDate") = "19000101"
            row("Approve_By") = 0
        End If
        row("DiscAmt") = Val(txtDiscAmt.Text)
        row("DutyAmt") = Val(txtDutyAmt.Text)
        row("SalesMan_Id") = Val(TextBoxSalesMan.Tag)
        row("CurrencyId") = Val(txtCurrency.Tag)
        row("OpType") = Trim(Optype)
        row("StateId") = Val(CmbState.SelectedValue)
        row("PlaceofSupply") = Trim(CmbState.Text)
        row("StateCode") = Trim(txtStateCode.Text)
        row("SGSTAmt") = Val(txtSGSTAmt.Text)
        row("IGSTAmt") = Val(txtIGSTAmt.Text)
        row("PIcusbranchid") = Val(TextCusBranch.Tag)
        row("department") = Trim(TextBoxDepart.Text)
        row("Fiscal_Year") = gblFiscalYear
        row("RoundOff") = Trim(cmbRoundOff.SelectedItem)
        row("RoundOffAmt") = Val(txtRoundOff.Text)
        row("Paymode") = Trim(CmbPaymentMode.Text)
        ' Both check boxes are saved as the flags "Y" or "N".
        row("IGSTApplicable") = Trim(IIf(ChckboxIgstapplicable.Checked = True, "Y", "N"))
        row("Round_off_status") = Trim((IIf(CheckBoxRoundoff.Checked = True, "Y", "N")))
        ' Payment details are sent only while their box is visible; when it is hidden an empty
        ' string is saved, even if the box still holds text.
        If TxtPaymentDetails.Visible = True Then
            row("Paydetails") = Trim(TxtPaymentDetails.Text)
        Else
            row("Paydetails") = String.Empty
        End If
        row("Warehouse_id") = Val(TxtWarehouse.Tag)
        ' The "From Delivery Challan" choice is stored as the short code "From DN"; any other
        ' choice is stored as shown.
        If ComboBoxInvoice.SelectedItem = "From Delivery Challan" Then
            row("ProfomaInvoice") = "From DN"
        Else
            row("ProfomaInvoice") = ComboBoxInvoice.SelectedItem
        End If
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)
        ' Detail table: one row for each grid line whose selection cell is nonzero.
        Dt = New DataTable("ELMEVEX_ProformaInvoice_Detail")
        With Dt
            .Columns.Add("Quotation_Id", Type.GetType("System.Int32"))
            .Columns.Add("Product_Details_Id", Type.GetType("System.Int32"))
            .Columns.Add("UOM_Id", Type.GetType("System.Int32"))
            .Columns.Add("Quantity", Type.GetType("System.Double"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("RateinAED", Type.GetType("System.Double"))
            .Columns.Add("Vat_Percentage", Type.GetType("System.Double"))
            .Columns.Add("Amount", Type.GetType("System.Double"))
            .Columns.Add("OpType", Type.GetType("System.String"))
            .Columns.Add("TaxId", Type.GetType("System.Int32"))
            .Columns.Add("OtherDesc", Type.GetType("System.String"))
            .Columns.Add("UOMtype", Type.GetType("System.String"))
            .Columns.Add("DisPer", Type.GetType("System.Double"))
            .Columns.Add("DisAmt", Type.GetType("System.Double"))
            .Columns.Add("DutyPer", Type.GetType("System.Double"))
            .Columns.Add("Duty_Id", Type.GetType("System.Double"))
            .Columns.Add("GSTPer", Type.GetType("System.Double"))
            .Columns.Add("SGSTId", Type.GetType("System.Int32"))
            .Columns.Add("SGSTPer", Type.GetType("System.Double"))
            .Columns.Add("IGSTId", Type.GetType("System.Int32"))
            .Columns.Add("IGSTPer", Type.GetType("System.Double"))
            .Columns.Add("Delivery_Chellan_Detail_Id", Type.GetType("System.Int32"))
            .Columns.Add("Delivery_Chellan_Id", Type.GetType("System.Int32"))
            .Columns.Add("RefDC_No", Type.GetType("System.String"))
            .Columns.Add("MRP_Rate", Type.GetType("System.Double"))
        End With

        With GridDetails
            ' Grid rows are 1-based and every row up to MaxRows is checked; unselected rows are
            ' skipped.
            For intRowCount = 1 To GridDetails.MaxRows
                .Row = intRowCount
                .Col = COLSel
                If Val(.Value) <> 0 Then
                    row = Dt.NewRow
                    intQuo_frm_Id = intQuo_frm_Id + 1
                    .Row = intRowCount
                    row("Quotation_Id") = Val(TextboxQuotationNo.Tag)
                    .Col = COLProduct
                    row("Product_Details_Id") = Val(.CellTag)
                    .Col = COLUnit
                    row("UOM_Id") = Val(.CellTag)
                    .Col = COLQUANTITY
                    row("Quantity") = Trim(.Text)
                    .Col = COLRate
                    row("Rate") = Val(.Text)
                    .Col = COLOtherDesc
                    row("OtherDesc") = Trim(.Text)
                    ' Delivery-note links come from two cells: the detail id from the DC number
                    ' cell's CellTag and the note id from the other-description cell's CellTag.
                    ' The DC number text becomes RefDC_No.
                    .Col = COLDCNo
                    row("Delivery_Chellan_Detail_Id") = Val(.CellTag)
                    .Col = COLOtherDesc
                    row("Delivery_Chellan_Id") = Val(.CellTag)
                    .Col = COLDCNo
                    row("RefDC_No") = Trim(.Text)
                    .Col = COLRateinAED
                    row("RateinAED") = Trim(.Text)
                    .Col = COLDisper
                    row("Disper") = Val(.Text)
                    .Col = COLDisAmt
                    row("DisAmt") = Val(.Text)
                    .Col = COLDutyLedger
                    row("Duty_Id") = Val(.CellTag)
                    .Col = COLDutyPer
                    row("DutyPer") = Val(.Text)
                    ' The unit type is kept in the item code cell's CellTag, not in the unit
                    ' column.
                    .Col = COLItemCode
                    row("UOMtype") = Trim(.CellTag)

                    ' GST split for registrations other than SEZ and Composition, and only for
                    ' local sales with VatLedAuto "Y". The same state code for company and
                    ' customer ("33" and "33") saves CGST (as Vat_Percentage/TaxId) and SGST with
                    ' IGST at 0. Different codes ("33" and "29") save IGST only. Outside these
                    ' conditions the tax fields are never assigned and stay empty in the row.
                    If Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition" Then
                        If RbtLocal.Checked = True Then
                            If VatLedAuto = "Y" Then
                                If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                                    .Col = COLCGSTPer
                                    row("Vat_Percentage") = Val(.Text)
                                    .Col = COLCGSTDesc
                                    row("TaxId") = Val(.CellTag)
                                    .Col = COLSGSTPer
                                    row("SGSTPer") = Val(.Text)
                                    .Col = COLSGSTDesc
                                    row("SGSTId") = Val(.CellTag)
                                    .Col = COLIGSTPer
                                    row("IGSTPer") = 0
                                    .Col = COLIGSTDesc
                                    row("IGSTId") = 0
                                Else
                                    .Col = COLCGSTPer
                                    row("Vat_Percentage") = 0
                                    .Col = COLCGSTDesc
                                    row("TaxId") = 0
                                    .Col = COLSGSTPer
                                    row("SGSTPer") = 0
                                    .Col = COLSGSTDesc
                                    row("SGSTId") = 0
                                    .Col = COLIGSTPer
                                    row("IGSTPer") = Val(.Text)
                                    .Col = COLIGSTDesc
                                    row("IGSTId") = Val(.CellTag)
                                End If
                            End If
                        End If
                    End If

                    ' An SEZ customer with IGST applicable saves IGST only, but just for local
                    ' sales with VatLedAuto "Y"; otherwise the tax fields stay unassigned.
                    If ChckboxIgstapplicable.Checked = True And Trim(txtRegType.Text) = "SEZ" Then
                        If RbtLocal.Checked = True Then
                            If VatLedAuto = "Y" Then
                                .Col = COLCGSTPer
                                row("Vat_Percentage") = 0
                                .Col = COLCGSTDesc
                                row("TaxId") = 0
                                .Col = COLSGSTPer
                                row("SGSTPer") = 0
                                .Col = COLSGSTDesc
                                row("SGSTId") = 0
                                .Col = COLIGSTPer
                                row("IGSTPer") = Val(.Text)
                                .Col = COLIGSTDesc
                                row("IGSTId") = Val(.CellTag)
                            End If
                        End If
                    End If
                    ' An SEZ customer without IGST applicable saves zero for every tax, whether
                    ' the sale is local or export.
                    If ChckboxIgstapplicable.Checked = False And Trim(txtRegType.Text) = "SEZ" Then
                        .Col = COLCGSTPer
                        row("Vat_Percentage") = 0
                        .Col = COLCGSTDesc
                        row("TaxId") = 0
                        .Col = COLSGSTPer
                        row("SGSTPer") = 0
                        .Col = COLSGSTDesc
                        row("SGSTId") = 0
                        .Col = COLIGSTPer
                        row("IGSTPer") = 0
                        .Col = COLIGSTDesc
                        row("IGSTId") = 0
                    End If
                    ' The GST percent, amount and MRP are saved for every selected row, whichever
                    ' tax case applied.
                    .Col = COLGSTPer
                    row("GSTPer") = Val(.Text)
                    .Col = COLAMOUNT
                    row("Amount") = Trim(.Text)
                    .Col = COLMRP
                    row("MRP_Rate") = Val(.Text)
                    row("OpType") = Trim(Optype)
                    Dt.Rows.Add(row)
                End If
            Next
        End With
        MyDataSet.Tables.Add(Dt)

        ' Other-charges table: selected rows of the charges grid, each keyed by the same form id
        ' under Sales_Bill_Id.
        Dt = New DataTable("ELMEVEX_ProformaInvoice_OtherCharges")
        With Dt
            .Columns.Add("Sales_Bill_Id", Type.GetType("System.Int32"))
            .Columns.Add("LedgerId", Type.GetType("System.Int32"))
            .Columns.Add("Amount", Type.GetType("System.Double"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With

        With GridOtherCharges
            For intRowCount = 1 To GridOtherCharges.MaxRows
                .Row = intRowCount
                .Col = COLOSel
                If Val(.Value) <> 0 Then
                    row = Dt.NewRow
                    intQuo_frm_Id = intQuo_frm_Id + 1
                    .Row = intRowCount
                    row("Sales_Bill_Id") = Val(TextboxQuotationNo.Tag)
                    .Col = COLLedger
                    row("LedgerId") = Val(.CellTag)
                    .Col = COLOAmount
                    row("Amount") = Val(.Text)
                    row("OpType") = Trim(Optype)
                    Dt.Rows.Add(row)
                End If
            Next
        End With
        MyDataSet.Tables.Add(Dt)

        ' A fresh service instance replaces the one created at the start of the method.
        objDispatch = New WovenServ.WovenService
        Try
            ' A failed call restores the cursor, shows the error and returns; the form keeps its
            ' data, so the save can be retried.
            strXMLString = objDispatch.ProformaInvoiceSave(GetXMLDoc(MyDataSet))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

        objDispatch.Dispose()
        Me.Cursor = Cursors.Default
        ' The reply is tested with Val: "1057" counts as success with id 1057, while a text
        ' message gives 0 and is shown as the error below.
        If Val(strXMLString) <> 0 Then
            ' Only a new record takes the returned id; an edit keeps its existing id in the Tag.
            If Optype = "New" Then
                TextboxQuotationNo.Tag = Val(strXMLString)
            End If
            Me.Cursor = Cursors.Default
            ' The form redisplays through DispPO before the saved message and the print prompt.
            DispPO()
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            'PRINT Part of Profoma Invoice
            If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                ' FormName is set to "PI" before printing, and the saved id is passed to
                ' Profoma_Print.
                FormName = "PI"
                Call Profoma_Print(Val(TextboxQuotationNo.Tag))
            End If
            ' After Init resets the form, DefaultNewmode "Y" starts a new entry by calling the
            ' toolbar handler directly for the first button. The sender is Nothing, and the call
            ' happens only while that button is visible.
            Call Init()
            If DefaultNewmode = "Y" Then
                Dim e As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
                If tbrGeneral.Buttons(0).Visible = True Then
                    tbrGeneral_ButtonClick(Nothing, e)
                End If
            End If
        Else
            MsgBox(strXMLString, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function
#End Region


End Class
End Namespace
