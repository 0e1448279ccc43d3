' Resets and configures the sales bill form between operations. Init calls ClearText first and
' then applies print and signature defaults. It leaves only the bill number and customer name
' enabled as entry points. ClearText blanks the header, grid and totals, rebuilds the serial and
' stock tables, reloads lookup lists and company dispatch details, and sets column and round-off
' visibility from configuration values. Enable_Disable_Controls switches the editable controls as
' a group and reads Optype and ReceiptPayment, so those must be set before it is called. The two
' Header_ routines wrap it to make header fields editable or read-only.
Imports EBizAcc
Imports System.Data.SqlClient

Imports ELMEVEX.Help
Imports ELMEVEX.Utility
Imports ELMEVEX.Validation
Imports System.Math
Imports System.Drawing
Imports Microsoft.Reporting.WinForms
Imports AxFPUSpreadADO.AxfpSpread

Namespace ELMEVEX


Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Prepares the form for a fresh entry. Several settings here come after ClearText on purpose,
    ''' because ClearText blanks or disables the same controls.
    ''' </summary>
    Private Sub Init()

        ClearText()

        CmbsupplyType.SelectedIndex = 0
        ComboBoxSubType.SelectedIndex = 0
        ' ClearText empties TxtCmpyBranch, so the logged-in branch name and id are filled in only
        ' after it has run.
        TxtCmpyBranch.Text = gblBranchDet.Branch_Name
        TxtCmpyBranch.Tag = gblBranchId
        CheckBoxDirectPrint.Checked = IIf(DirectPrint = "Y", True, False)
        CheckBoxSignRequired.Checked = IIf(Signature = "Y", True, False)
        CheckBoxPrint.Checked = IIf(NewFormatPrint = "Y", True, False)
        ' The copy count can be edited only for direct printing. Val turns a non-numeric
        ' NoOfCopies into 0.
        If CheckBoxDirectPrint.Checked = True Then
            TextBoxNoOfCopies.Text = Val(NoOfCopies)
            TextBoxNoOfCopies.Enabled = True
        Else
            TextBoxNoOfCopies.Text = ""
            TextBoxNoOfCopies.Enabled = False
        End If
        ' Optype is reset before Enable_Disable_Controls so that the repeat bill number fields
        ' also follow the False flag and are disabled.
        Optype = ""
        Enable_Disable_Controls(False)
        TextboxBillNo.Enabled = True
        TextBoxCustomerName.Enabled = True
        LabelName.Enabled = True

        ' Clear_InvoiceRate, called from ClearText, hid these panels. Here they are shown again
        ' with alternating colours.
        PanelInvoice1.BackColor = Color.Moccasin
        PanelInvoice2.BackColor = Color.LavenderBlush
        PanelInvoice3.BackColor = Color.Moccasin
        PanelInvoice4.BackColor = Color.LavenderBlush
        PanelInvoice1.Visible = True
        PanelInvoice2.Visible = True
        PanelInvoice3.Visible = True
        PanelInvoice4.Visible = True
        LoadState()
        DataGridPreviousrate.DataSource = Nothing
        ' This replaces the value set from Signature above, so Invoice_Signature_Required decides
        ' the final state of the checkbox.
        If Invoice_Signature_Required = "Y" Then
            CheckBoxSignRequired.Checked = True
        Else
            CheckBoxSignRequired.Checked = False
        End If
        TabBill.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Fills the dispatch city, state and pincode from the company master row for gblCompId. The
    ''' query runs through WovenService, and its XML result is turned into a DataSet by GetDataSet.
    ''' Any exception is swallowed, which leaves the fields as they were.
    ''' </summary>
    Private Sub GetCmpDispatchDtl()
        Dim rsCmpDtl As New ELMEVEX.WovenServ.WovenService
        Dim dsCmpDtl = New DataSet
        Dim sRowXml As String
        Dim Sqlstring As String
        Try
            ' Val forces the company id to a number in the SQL text, so a non-numeric id becomes
            ' 0.
            Sqlstring = "SELECT City,StateId,State,StateCode,Zip_Code FROM ELMEVEX_COMPANY_MST AS CM WHERE COMPANY_ID=" & Val(gblCompId)
            sRowXml = rsCmpDtl.ExecuteQuery(Trim(Sqlstring)).OuterXml
            dsCmpDtl = GetDataSet(sRowXml, "")
            'Dispatch Details
            If dsCmpDtl Is Nothing Then Exit Sub
            If dsCmpDtl.Tables(0).Rows.Count = 0 Then Exit Sub

            If dsCmpDtl.Tables.Count > 0 Then
                CmbCity.Text = Trim(dsCmpDtl.Tables(0).Rows(0).Item(("City")))

                ' The combo position is taken straight from StateId, and the combo text is then
                ' set to the stored state name. An out-of-range StateId throws into the empty
                ' Catch, so the state text and pincode stay unchanged.
                CmbState2.SelectedIndex = Val(dsCmpDtl.Tables(0).Rows(0).Item(("StateId")))
                CmbState2.Text = Trim(dsCmpDtl.Tables(0).Rows(0).Item(("State")))
                txtEbPincode.Text = Trim(dsCmpDtl.Tables(0).Rows(0).Item(("Zip_Code")))
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns every header, grid, total, transport and walk-in field to its default. It also
    ''' recreates the serial and stock tables and reloads lookups, so it is the full reset used by
    ''' Init.
    ''' </summary>
    Private Sub ClearText()
        Me.txtRegType.Text = ""
        Optype = ""
        TextboxBillNo.Text = ""
        TextboxBillNo.Tag = ""
        TextBoxReptBillNo.Text = ""
        TextBoxReptBillNo.Tag = ""
        ' The stock quantity field is shown and cleared only when stock tracking is configured.
        If Stock_Applicable = "Y" Then
            LabelStockQty.Visible = True
            TextBoxStockQty.Visible = True
            TextBoxStockQty.Text = ""
        Else
            LabelStockQty.Visible = False
            TextBoxStockQty.Visible = False
        End If
        DateTimePickerBillDate.Value = Today
        ComboBoxTaxType.SelectedIndex = 0
        ChkItemFromQuotation.Checked = False
        ComboBoxPayMode.SelectedIndex = 3
        TextBoxCustomerCode.Text = ""
        TextBoxCustomerCode.Tag = ""
        TextBoxCustomerName.Text = ""
        TextBoxCustomerName.Tag = ""
        TextBoxAddress.Text = ""
        txtExRate.Text = ""
        TextBoxAddress.Tag = ""
        txtEbPincode.Text = ""
        txtStateCode2.Text = ""
        TxtPaymentDetails.Text = ""
        txtContactPerson.Text = ""
        txtContactNo.Text = ""
        txtOrderedBy.Text = ""
        txtDispatchedBy.Text = ""
        ChckQRcode.Checked = False
        chkwithpartno.Enabled = True
        chkwithpartno.Checked = False
        ChckboxIgstapplicable.Checked = False
        txtboxtransid.Text = ""
        txtboxtransname.Text = ""
        txtboxtransmode.Text = ""
        txtboxvehicleno.Text = ""
        txtboxvehicletype.Text = ""
        txtboxdocno.Text = ""
        txtboxdistance.Text = ""
        Dtptrans.Value = Today
        DateTimePickerRefDate.Value = Today
        If AutoRoundOff_Reqd = "Y" Then
            CheckBoxRoundoff.Checked = True
        Else
            CheckBoxRoundoff.Checked = False
        End If
        Me.TextBoxDepart.Text = ""
        TextBoxBranch.Text = ""
        TextBoxBranch.Tag = ""
        TxtCmpyBranch.Text = ""
        TxtCmpyBranch.Tag = ""
        TextBoxTotalAmount.Text = ""
        TextBoxDiscount.Text = ""
        txtCGSTAmt.Text = ""
        TextBoxCSTAmount.Text = ""
        TextBoxNetAmount.Text = ""
        TextBoxRemarks.Text = ""
        LabelSalRateQcRate.Text = ""
        ' Setting MaxRows to 0 and then 1 drops every grid row and leaves one empty row ready for
        ' entry.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        TextBoxDeliveryToCode.Text = ""
        TextBoxDeliveryToCode.Tag = ""
        TextBoxDeliveryToName.Text = ""
        TextBoxDeliveryToName.Tag = ""
        LabelPaymentCaption.Visible = False
        LabelReceiptRaised.Visible = False
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
        'Invoice Rate Clear
        Clear_InvoiceRate()
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        txtTotalQty.Text = ""
        txtSalesMan.Text = ""
        txtSalesMan.Tag = ""
        txtCommission.Text = ""
        TxtOtherCharge.Text = ""
        txtOther2.Text = ""
        txtOther3.Text = ""
        BillNotag = 0
        txtCurrency.Text = ""
        txtCurrency.Tag = ""
        PanelSpread.Visible = False
        lblExp.Text = ""
        TxtBank.Text = (gblCompDet.Bank)
        TxtBank.Tag = (gblCompDet.BankId)

        ' The old serial rows are cleared, then serialdt is replaced by a new table whose columns
        ' are rebuilt by Create_serial_Datatable. serialdeletedt keeps its columns and loses only
        ' its rows.
        serialdeletedt.Rows.Clear()
        serialdt.Rows.Clear()
        TxtWarehouse.Text = String.Empty
        TxtWarehouse.Tag = String.Empty
        serialdt = New DataTable
        Create_serial_Datatable()
        StockDt = New DataTable
        Create_Stock_Table()
        TextBoxPaymentTerms.Text = ""
        Get_LastBillNo()
        PnlPurchaseRate.Visible = False
        PnlStockDtls.Visible = False
        txtCommission.Text = ""
        TextBoxSalesMan.Text = ""
        ' Leaves four empty other-charge rows and five empty tax rows.
        GrdOtherCharges.MaxRows = 0
        GrdOtherCharges.MaxRows = 4
        grdTaxes.MaxRows = 0
        grdTaxes.MaxRows = 5
        TxtOtherCharge.Text = ""
        If BundleOffer_Reqd = "Y" Then
            ChkBundle.Visible = True
        Else
            ChkBundle.Visible = False
        End If
        Visible_Proc()
        ' The default terms text is set before LoadPaymentTerms tries to bind the saved terms to
        ' this combo.
        TextBoxPaymentTerms.Text = "Within 30 Days"
        LoadPaymentTerms()
        TabBill.SelectedIndex = 0
        txtBillDisc.Text = ""
        txtOrderNo.Text = ""
        txtAddress.Text = ""
        txtAddresstwo.Text = ""
        txtPobox.Text = ""
        txtCity.Text = ""
        txtCountry.Text = ""
        txtPhone.Text = ""
        txtEmail.Text = ""

        ChkBxWalkin.Checked = False
        txtAddress.Visible = False
        txtAddresstwo.Visible = False
        txtPobox.Visible = False
        txtCity.Visible = False
        txtCountry.Visible = False
        txtPhone.Visible = False
        txtEmail.Visible = False
        GroupBoxWalkIn.Visible = False
        ReceiptPayment = False
        txtSalesLedgerPer.Text = ""
        txtSalesLedgerPer.Tag = ""
        tbContainerNo.Text = ""
        tbSealNo.Text = ""
        tbWeight.Text = ""
        tbCountryOfOrigin.Text = ""
        ' Val maps a non-numeric INV_TYPE to index 0.
        ComboBoxInvoice.SelectedIndex = Val(INV_TYPE)
        txtboxtransmode.SelectedIndex = 0
        txtboxvehicletype.SelectedIndex = 0
        LabelCaptionCover.Text = ""
        RbtLocal.Checked = True
        shipdtl()
        Change_Decimal(0)
        ' Actual purchase rate and MRP columns are shown only to users flagged as special.
        With GridDetails
            If gblUserDet.Special_User = "Y" Then
                .Col = COLAct_PurchaseRate
                .ColHidden = False
                .Col = COLMRP
                .ColHidden = False
            Else
                .Col = COLAct_PurchaseRate
                .ColHidden = True
                .Col = COLMRP
                .ColHidden = True
            End If
        End With
        ChckApproval.Checked = False
        txtApprovdUser.Text = ""
        GroupApprved.Visible = False
        LoadState()
        txtSGSTAmt.Text = ""
        txtIGSTAmt.Text = ""
        txtStateCode.Text = ""
        ' Index 31 exists only in a full state list; a shorter one keeps the company's state set by LoadState.
        If CmbState.Items.Count > COLCSTPer Then CmbState.SelectedIndex = COLCSTPer
        ExceedDays = 0
        cmbRoundOff.SelectedIndex = 0
        txtRoundOff.Text = ""
        ' The round-off combo and amount are shown and usable only when a round-off ledger id is
        ' configured. Its ledger name is then shown in lblRoundOff.
        If RoundOffId <> 0 Then
            lblRoundOff.Text = GetRoundOffLedger(RoundOffId)
            lblRoundOff.Tag = RoundOffId
            cmbRoundOff.Enabled = True
            txtRoundOff.Enabled = True
            cmbRoundOff.Visible = True
            txtRoundOff.Visible = True
        Else
            cmbRoundOff.Enabled = False
            txtRoundOff.Enabled = False
            cmbRoundOff.Visible = False
            txtRoundOff.Visible = False
        End If
        lblBillDisc.Text = GetRoundOffLedger(Sales_Disc_Id)
        lblBillDisc.Tag = Sales_Disc_Id
        GetSalesAccLedger(SalesAccLedgerId)
        ' The duplicate copy count starts at zero and stays disabled while ChkDuplicate is
        ' unchecked.
        txtDup_Copies.Text = 0
        ChkDuplicate.Checked = False
        txtDup_Copies.Enabled = False
        CheckBoxRetailer.Checked = False
        chckEway.Checked = False
        chkboxeinvoice.Checked = False
        CheckBoxNetrate.Checked = False
        HideNetrate()

        'ISSUE SLIP
        txtboxrepeat.Text = ""
        txtboxrepeat.Tag = ""
        CmbPrintFormat.Text = FormatPrint
        TextBoxCustomerName.Focus()
        PanelForCreditAccess.Visible = False
        PanelSaveUserPassword.Visible = False
        ' The city and state lists are loaded first, because GetCmpDispatchDtl selects an index in
        ' CmbState2, which needs its items to be present.
        Me.RetriveCity()
        Me.LoadState2()
        GetCmpDispatchDtl()
        TextBoxSaveUserPassword.Text = ""
        TextBoxUserPsw.Text = ""
        CheckBoxAllDC.Checked = False
        ' Enable_Disable_Controls(False) above disabled the bill number, so it is made editable
        ' again here.
        TextboxBillNo.Enabled = True
        TextboxBillNo.ReadOnly = False
        ' Returns the two flag pairs and the two accumulated branch strings to their starting
        ' values.
        AvoidCamma = False
        B1 = True
        branchArraySO = ""
        AvoidCammaDC = False
        B2 = True
        branchArrayDC = ""

    End Sub

    ''' <summary>
    ''' Opens the header for editing. The bill number stays read-only unless manual numbering is
    ''' configured as "Y".
    ''' </summary>
    Private Sub Header_WithOut_ReadOnly()
        Enable_Disable_Controls(True)
        If Trim(SINo_Manual_Required) = "Y" Then

            TextboxBillNo.Enabled = True
            TextboxBillNo.ReadOnly = False
        Else
            TextboxBillNo.Enabled = True
            TextboxBillNo.ReadOnly = True
        End If
        TextBoxCustomerName.Enabled = True
        TextBoxCustomerName.ReadOnly = False
        TextBoxAddress.Enabled = True
        TextBoxAddress.ReadOnly = False

        TextBoxBranch.Enabled = True
        TextBoxBranch.ReadOnly = False
        txtOrderNo.Enabled = True
        txtOrderNo.ReadOnly = False
        txtContactPerson.Enabled = True
        txtContactPerson.ReadOnly = False
        txtContactNo.Enabled = True
        txtContactNo.ReadOnly = False
        txtOrderNo.Enabled = True
        txtOrderNo.ReadOnly = False
        TextBoxDepart.Enabled = True
        TextBoxDepart.ReadOnly = False

    End Sub
    ''' <summary>
    ''' Locks the header fields. They stay Enabled with ReadOnly set, so their text can still be
    ''' selected rather than greyed out.
    ''' </summary>
    Private Sub Header_WithReadOnly()
        Enable_Disable_Controls(False)
        ' Whatever SINo_Manual_Required holds, the bill number ends up enabled but read-only.
        If Trim(SINo_Manual_Required) = "Y" Then
            TextboxBillNo.Enabled = True
            TextboxBillNo.ReadOnly = True
        Else
            TextboxBillNo.Enabled = True
            TextboxBillNo.ReadOnly = True
        End If
        TextBoxCustomerName.Enabled = True
        TextBoxCustomerName.ReadOnly = True
        TextBoxAddress.Enabled = True
        TextBoxAddress.ReadOnly = True

        TextBoxBranch.Enabled = True
        TextBoxBranch.ReadOnly = True
        txtOrderNo.Enabled = True
        txtOrderNo.ReadOnly = True
        txtContactPerson.Enabled = True
        txtContactPerson.ReadOnly = True
        txtContactNo.Enabled = True
        txtContactNo.ReadOnly = True
        txtOrderNo.Enabled = True
        txtOrderNo.ReadOnly = True
        TextBoxDepart.Enabled = True
        TextBoxDepart.ReadOnly = True

    End Sub


    ''' <summary>
    ''' Shows the process rate column only when ProcessReqd is "Y". The AED process rate column also
    ''' needs an exchange rate other than 1. For example, with "Y" and txtExRate "3.67", both
    ''' columns show, and with "1" only the process rate shows. An empty txtExRate gives Val 0, so
    ''' after ClearText both columns show when ProcessReqd is "Y".
    ''' </summary>
    Private Sub Visible_Proc()
        With GridDetails
            If ProcessReqd = "Y" Then
                .Col = COLProcessRate
                .ColHidden = False
                If Val(txtExRate.Text) = 1 Then
                    .Col = COLProcessRateinAED
                    .ColHidden = True
                Else
                    .Col = COLProcessRateinAED
                    .ColHidden = False
                End If
            Else
                .Col = COLProcessRate
                .ColHidden = True
                If Val(txtExRate.Text) = 1 Then
                    .Col = COLProcessRateinAED
                    .ColHidden = True
                Else
                    .Col = COLProcessRateinAED
                    .ColHidden = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Binds the distinct non-empty payment terms from saved bill headers to the terms combo. When
    ''' no terms exist, the combo is left unbound with its current text. Unlike GetCmpDispatchDtl, a
    ''' failure here is reported in a message box.
    ''' </summary>
    Private Sub LoadPaymentTerms()
        Dim RsPay As New ELMEVEX.WovenServ.WovenService
        Dim SqlString As String
        Dim dsPay As New DataSet
        Dim sRowXml As String
        Dim Lst As String = ""
        Try
            SqlString = " select distinct paymentTerms from elmevex_sales_bill_header where paymentTerms <> '' "

            sRowXml = RsPay.ExecuteQuery(Trim(SqlString)).OuterXml
            dsPay = GetDataSet(sRowXml, "")
            If dsPay Is Nothing Then Exit Sub
            If dsPay.Tables.Count = 0 Then Exit Sub
            If dsPay.Tables(0).Rows.Count = 0 Then Exit Sub
            If dsPay.Tables(0).Rows.Count < 0 Then Exit Sub
            TextBoxPaymentTerms.DataSource = dsPay.Tables(0)
            TextBoxPaymentTerms.ValueMember = "paymentTerms"
            TextBoxPaymentTerms.DisplayMember = ("PaymentTerms")

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the previous-invoice rate labels and grid and hides their panels. Init shows the
    ''' panels again afterwards.
    ''' </summary>
    Private Sub Clear_InvoiceRate()
        Labelinvoice11.Text = ""
        Labelinvoice13.Text = ""
        Labelinvoice21.Text = ""
        Labelinvoice23.Text = ""
        Labelinvoice31.Text = ""
        Labelinvoice33.Text = ""
        Labelinvoice41.Text = ""
        Labelinvoice43.Text = ""
        DataGridPreviousrate.DataSource = Nothing
        PanelInvoice1.Visible = False
        PanelInvoice2.Visible = False
        PanelInvoice3.Visible = False
        PanelInvoice4.Visible = False
    End Sub

    ''' <summary>
    ''' Sets the Enabled state of the header and detail controls from one flag.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxBillNo.Enabled = Enable
        ' The repeat bill number fields follow the flag only for a new bill or no operation. In
        ' other modes they keep their current state.
        If Optype = "New" Or Optype = "" Then
            TextBoxReptBillNo.Enabled = Enable
            LabelReptBillNo.Enabled = Enable
        End If
        DateTimePickerBillDate.Enabled = Enable
        DateTimePickerRefDate.Enabled = Enable
        ' While ReceiptPayment is True, the customer name stays disabled even when Enable is True.
        If ReceiptPayment = True Then
            TextBoxCustomerName.Enabled = False
            LabelName.Enabled = False
        Else
            TextBoxCustomerName.Enabled = Enable
            LabelName.Enabled = Enable
        End If
        LabelBranch.Enabled = Enable
        TextBoxBranch.Enabled = Enable
        TextBoxDepart.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        GridDetails.Enabled = Enable
        ComboBoxPayMode.Enabled = Enable
        ButtonLoadAll.Enabled = Enable
        ' Currency, exchange rate, sales ledger percent, e-invoice, e-way and print format
        ' controls are disabled whatever the flag says.
        txtCurrency.Enabled = False
        TextBoxPaymentTerms.Enabled = Enable
        TxtWarehouse.Enabled = Enable
        txtCommission.Enabled = Enable
        TextBoxSalesMan.Enabled = Enable
        txtOrderNo.Enabled = Enable
        txtAddress.Enabled = Enable
        txtAddresstwo.Enabled = Enable
        txtPobox.Enabled = Enable
        txtCity.Enabled = Enable
        txtCountry.Enabled = Enable
        txtPhone.Enabled = Enable
        txtEmail.Enabled = Enable
        tbContainerNo.Enabled = Enable
        tbSealNo.Enabled = Enable
        tbWeight.Enabled = Enable
        tbCountryOfOrigin.Enabled = Enable
        GrpInvoiceType.Enabled = Enable
        ComboBoxInvoice.Enabled = Enable
        txtSalesMan.Enabled = Enable
        txtExRate.Enabled = False
        txtRoundOff.Enabled = Enable
        cmbRoundOff.Enabled = Enable
        TxtPaymentDetails.Enabled = Enable
        ChckApproval.Enabled = Enable
        txtStateCode2.Enabled = Enable
        txtContactPerson.Enabled = Enable
        txtContactNo.Enabled = Enable
        txtOrderedBy.Enabled = Enable
        txtDispatchedBy.Enabled = Enable
        txtSalesLedger.Enabled = Enable
        txtSalesLedgerPer.Enabled = False
        CheckBoxRoundoff.Enabled = Enable
        txtboxtransid.Enabled = Enable
        txtboxtransmode.Enabled = Enable
        txtboxdocno.Enabled = Enable
        txtboxvehicleno.Enabled = Enable
        txtboxtransname.Enabled = Enable
        txtboxdistance.Enabled = Enable
        Dtptrans.Enabled = Enable
        txtboxvehicletype.Enabled = Enable
        chkboxeinvoice.Enabled = False
        chckEway.Enabled = False
        CmbPrintFormat.Enabled = False
    End Sub
End Class
End Namespace
