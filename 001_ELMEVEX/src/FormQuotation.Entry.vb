' Handles entry, recalculation, saving and lookup of sales quotations. The screen moves between an
' idle state, where Init and ClearText leave the controls locked and Optype empty, and the New or
' Edit state held in Optype. That state gates the customer and CRM searches, and decides whether
' GridCalculation rewrites the round-off. GridCalculation rebuilds line and footer amounts from
' the grid on key, edit and total events. Save runs it once more, then packs header, lines and
' other charges into three DataTables sent as one XML document. Quotation_Help and the step
' buttons load a saved quotation: the header from the search result, lines and charges from
' Retrive_Edit, then a fresh calculation.
Imports System.Globalization

Namespace ELMEVEX
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form

#Region "Initialize"

    ''' <summary>
    ''' Back to the idle screen: everything cleared and locked except the quotation number, from
    ''' which a saved quotation is looked up.
    ''' </summary>
    Private Sub Init()
        ' ClearText disables every entry control, so the number box is turned back on afterwards
        ' for lookups.
        ClearText()
        TextboxQuotationNo.Enabled = True
        ' Shows the login branch; Save and the lookups use gblBranchId whatever this box shows.
        TextBoxBranch.Text = gblBranchDet.Branch_Name
        TextBoxBranch.Tag = gblBranchId
    End Sub

    ''' <summary>
    ''' Blanks the header, the lines, the other charges and the totals, sets the defaults (today,
    ''' local, the company's bank) and leaves the entry controls disabled.
    ''' </summary>
    Private Sub ClearText()
        ' An empty Optype is the idle state. In it GridCalculation keeps the round-off as it
        ' stands, and the customer and CRM searches do nothing.
        Optype = ""
        ' The Tag holds the Quotation_Id. Empty gives Val 0, which Save sends as the id of a new
        ' quotation and Step_Click reads as "nothing shown".
        TextboxQuotationNo.Text = "" : TextboxQuotationNo.Tag = ""
        DateTimePickerQuotationDate.Value = Today
        TextBoxCustomerCode.Text = "" : TextBoxCustomerCode.Tag = ""
        TextBoxCustomerName.Text = "" : TextBoxCustomerName.Tag = ""
        TextBoxCusBranch.Text = "" : TextBoxCusBranch.Tag = ""
        TextBoxSalesMan.Text = "" : TextBoxSalesMan.Tag = ""
        txtCurrency.Text = "" : txtCurrency.Tag = ""
        txtCRMno.Text = "" : txtCRMno.Tag = ""
        txtExRate.Text = ""
        TextBoxDepart.Text = ""
        TextBoxRefNo.Text = ""
        TextBoxRemarks.Text = ""
        TextBoxPayment.Text = ""
        TextBoxDelivery.Text = ""
        TextBoxTax.Text = ""
        txtcontactperson.Text = ""
        txtcontactno.Text = ""
        txtComConPerson.Text = ""
        txtComContactNo.Text = ""
        txtRegType.Text = ""
        txtStateCode.Text = ""
        ' Defaults to the company's bank; Save sends Val of this Tag as Bank_Id.
        TxtBank.Text = gblCompDet.Bank
        TxtBank.Tag = gblCompDet.BankId
        ' With approval off, Save sends "N", the fixed date and approver 0.
        CheckBoxApporve.Checked = False
        DateTimePickerApproveDate.Value = Today
        TextBoxApproveBy.Text = ""
        ' Local by default. GridCalculation applies GST only while Local is checked, apart from
        ' the SEZ IGST case.
        RbtLocal.Checked = True
        CBFromQuotation.Checked = False
        ChckboxIgstapplicable.Checked = False
        ' The round-off box starts ticked only when AutoRoundOff_Reqd is exactly "Y".
        CheckBoxRoundoff.Checked = (AutoRoundOff_Reqd = "Y")
        ' Index 0 means the round-off is added to the net and index 1 that it is taken off, as
        ' GridCalculation applies it.
        cmbRoundOff.SelectedIndex = 0
        txtRoundOff.Text = ""
        txtBillDisc.Text = ""
        TextBoxTotalAmount.Text = ""
        txtDiscAmt.Text = ""
        txtDutyAmt.Text = ""
        txtCGSTAmt.Text = ""
        txtSGSTAmt.Text = ""
        txtIGSTAmt.Text = ""
        TxtOtherCharge.Text = ""
        TxtOtherChargeAct.Text = ""
        TextBoxNetAmount.Text = ""
        txtTotalQty.Text = ""
        ' MaxRows 0 drops every row; the lines grid keeps one blank row, the other charges four.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        GridOtherCharges.MaxRows = 0
        GridOtherCharges.MaxRows = 4
        ' Also unbinds DataGridView1 and hides the four previous-price panels.
        Clear_InvoiceRate()
        PnlPurchaseRate.Visible = False
        TabBill.SelectedIndex = 0
        CurrentRow = 0
        ' The toolbar goes to its load state before the controls are locked below.
        ToolbarWhenLoad(tbrGeneral)
        ' Runs last, so every field set above is also locked until New or Edit enables it.
        Enable_Disable_Controls(False)
    End Sub

    ''' <summary>
    ''' Switches the entry controls together. Currency and exchange rate stay disabled, as they
    ''' come from the base currency.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' The number box follows Enable like the rest; Init turns it back on after ClearText has
        ' disabled it.
        TextboxQuotationNo.Enabled = Enable
        DateTimePickerQuotationDate.Enabled = Enable
        TextBoxCustomerName.Enabled = Enable
        TextBoxCusBranch.Enabled = Enable
        TextBoxDepart.Enabled = Enable
        TextBoxRefNo.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        TextBoxPayment.Enabled = Enable
        TextBoxDelivery.Enabled = Enable
        TextBoxTax.Enabled = Enable
        TextBoxSalesMan.Enabled = Enable
        TxtBank.Enabled = Enable
        txtCRMno.Enabled = Enable
        txtcontactperson.Enabled = Enable
        txtcontactno.Enabled = Enable
        txtComConPerson.Enabled = Enable
        txtComContactNo.Enabled = Enable
        GrpQuoType.Enabled = Enable
        CmbState.Enabled = Enable
        CBFromQuotation.Enabled = Enable
        CheckBoxApporve.Enabled = Enable
        DateTimePickerApproveDate.Enabled = Enable
        ChckboxIgstapplicable.Enabled = Enable
        CheckBoxRoundoff.Enabled = Enable
        cmbRoundOff.Enabled = Enable
        txtRoundOff.Enabled = Enable
        txtBillDisc.Enabled = Enable
        TxtOtherCharge.Enabled = Enable
        GridDetails.Enabled = Enable
        GridOtherCharges.Enabled = Enable
        ButtonAddRow.Enabled = Enable
        ButtonDeleteRow.Enabled = Enable
        ' These two stay off whatever Enable is; their values come only from CurrencyInitial or a
        ' loaded quotation.
        txtCurrency.Enabled = False
        txtExRate.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the header text boxes for typing; the quotation number stays read-only unless
    ''' QuotationNo_Manual_Required is "Y".
    ''' </summary>
    Private Sub Header_WithOut_ReadOnly()
        ' The comparison is exact after trimming, so a setting of "y" still keeps the number
        ' read-only.
        TextboxQuotationNo.ReadOnly = (Trim(QuotationNo_Manual_Required) <> "Y")
        TextBoxCustomerName.ReadOnly = False
        TextBoxCusBranch.ReadOnly = False
        TextBoxDepart.ReadOnly = False
        TextBoxRefNo.ReadOnly = False
        txtcontactperson.ReadOnly = False
        txtcontactno.ReadOnly = False
    End Sub

    ''' <summary>
    ''' The base currency (BaseCurrency 'Y') and its exchange rate.
    ''' </summary>
    Private Sub CurrencyInitial()
        Dim plntDS As DataSet
        Dim Obj As New WovenServ.WovenService
        ' Only the first active base-currency row is used.
        plntDS = GetDataSet(Obj.ExecuteQuery("Select CurrencyId,Currency,EXCHANGE_RATE from CurrencyMaster where BaseCurrency='Y' and Active='1'").OuterXml, "")
        If plntDS.Tables.Count > 0 AndAlso plntDS.Tables(0).Rows.Count > 0 Then
            txtCurrency.Text = Trim(plntDS.Tables(0).Rows(0).Item("Currency"))
            txtCurrency.Tag = Trim(plntDS.Tables(0).Rows(0).Item("CurrencyId"))
            ' The rate is stored as text with two decimals (1.2345 shows as 1.23), and that shown
            ' value is what GridCalculation and Save read back.
            txtExRate.Text = Format(Val(plntDS.Tables(0).Rows(0).Item("EXCHANGE_RATE")), "0.00")
        Else
            ' With no base currency, the Tag becomes empty and Save later stops with "Please
            ' Select Currency".
            txtCurrency.Text = ""
            txtCurrency.Tag = ""
        End If
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Recomputes every line in use (amount = quantity × rate, rate in base currency, discount
    ''' amount from the discount %) and the footer: discounts, duty, GST on the lines that carry a
    ''' tax ledger (CGST and SGST within the company's state, IGST outside it or for SEZ with IGST
    ''' ticked), less the bill discount, plus other charges, with the round-off worked out while a
    ''' quotation is being entered or edited.
    ''' </summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        ' All accumulators start at 0 on each call; totals are rebuilt from the grid, never
        ' adjusted.
        Dim dblAmt, dblRate, dblDis, dblTaxable, dblQty, dblTotAmt, dblTotDis, dblExc, dblCGST, dblSGST, dblIGST As Double
        ' GST applies only to Local quotations whose customer registration is neither SEZ nor
        ' Composition.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
        ' Within the state when the company's state code equals the customer's trimmed state code,
        ' for example both "27".
        Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)
        ' IGST applies when GST applies and the states differ, or for an SEZ customer with IGST
        ' ticked; in this method the SEZ case does not check Local or Export.
        Dim blnIGST As Boolean = (blnGST And Not blnIntra) Or (ChckboxIgstapplicable.Checked And Trim(txtRegType.Text) = "SEZ")
        With GridDetails
            ' Rows whose selection cell is blank or 0 are skipped, as in Save; loaded lines get 1
            ' there from Retrive_Edit.
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                ' Quantity counts toward the total quantity even when the line's amount comes out
                ' as 0.
                .Col = COLQUANTITY : dblQty += Val(.Text) : dblAmt = Val(.Text)
                ' Amount is quantity × rate, formatted to the global format and converted back: 3
                ' at 12.50 gives 37.50.
                .Col = COLRate : dblRate = Val(.Text) : dblAmt = Format(dblAmt * dblRate, Gen_Roundoff_Format)
                ' The rate in base currency is rate × exchange rate: 12.50 at 2.00 gives 25.00.
                .Col = COLRateinAED : .Text = Format(dblRate * Val(txtExRate.Text), Gen_Roundoff_Format)
                .Col = COLAMOUNT
                If dblAmt = 0 Then .Text = "" Else .Text = Format(dblAmt, Gen_Roundoff_Format)
                ' The discount is worked out from the % alone (10% of 37.50 is 3.75) and
                ' overwrites the amount cell. A discount amount with no % becomes 0 unless
                ' Chg_CalcDisc_Ret has filled the % first.
                .Col = COLDisper : dblDis = dblAmt * Val(.Text) / 100
                .Col = COLDisAmt : .Text = Format(dblDis, Gen_Roundoff_Format)
                ' Zero-amount lines still had their cells rewritten above, but add nothing to
                ' totals or taxes.
                If dblAmt = 0 Then Continue For
                dblTotAmt += dblAmt
                dblTotDis += dblDis
                ' Taxable value is the amount less the line discount; 37.50 − 3.75 = 33.75. The
                ' bill discount is not spread over lines, so taxes ignore it.
                dblTaxable = dblAmt - dblDis
                ' Duty accumulates unrounded, here 2% of 33.75 = 0.675, and is rounded once after
                ' the loop.
                .Col = COLDutyPer : dblExc += dblTaxable * Val(.Text) / 100
                If blnIntra Then
                    .Col = COLCGSTDesc
                    ' A tax counts only when its ledger cell carries a non-zero id in CellTag, so
                    ' a % with no ledger is ignored. For example, 9% of 33.75 adds 3.0375.
                    If Val(.CellTag) <> 0 Then .Col = COLCGSTPer : dblCGST += dblTaxable * Val(.Text) / 100
                    .Col = COLSGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLSGSTPer : dblSGST += dblTaxable * Val(.Text) / 100
                ElseIf blnIGST Then
                    .Col = COLIGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLIGSTPer : dblIGST += dblTaxable * Val(.Text) / 100
                End If
            Next
        End With
        ' Each total is rounded once, by formatting and converting back, so rounding happens per
        ' total and not per line.
        dblCGST = Format(dblCGST, Gen_Roundoff_Format) : dblSGST = Format(dblSGST, Gen_Roundoff_Format)
        dblIGST = Format(dblIGST, Gen_Roundoff_Format) : dblExc = Format(dblExc, Gen_Roundoff_Format)
        ' For example, a 37.50 line with a 3.75 discount, a 5.00 bill discount, 3.00 each of CGST
        ' and SGST and 2.00 of other charges gives 37.50 − 3.75 − 5.00 + 3.00 + 3.00 + 2.00 =
        ' 36.75.
        Dim dblNet As Double = dblTotAmt - dblTotDis - Val(txtBillDisc.Text) + dblExc + dblCGST + dblSGST + dblIGST + Val(TxtOtherCharge.Text)
        ' Only in New or Edit is the round-off recomputed; a displayed saved quotation keeps its
        ' stored amount and sign.
        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked Then
                ' Rounds to a whole amount, halves up: 1234.56 gives 0.44 to add (index 0), 1234.40
                ' gives 0.40 to take off (index 1).
                Dim dblRounded As Double = Math.Round(dblNet, MidpointRounding.AwayFromZero)
                txtRoundOff.Text = Format(Math.Abs(dblRounded - dblNet), Gen_Roundoff_Format)
                cmbRoundOff.SelectedIndex = If(dblRounded < dblNet, 1, 0)
            Else
                ' With rounding unticked, the round-off is set to 0, so the net stays exact.
                txtRoundOff.Text = 0
            End If
        End If
        ' Applies the round-off shown, whoever set it: for the 36.75 example the rounded total is
        ' 37, so 0.25 is added and the net is 37.00.
        If cmbRoundOff.SelectedIndex = 0 Then dblNet += Val(txtRoundOff.Text) Else dblNet -= Val(txtRoundOff.Text)
        TextBoxTotalAmount.Text = Format(dblTotAmt, Gen_Roundoff_Format)
        txtDiscAmt.Text = Format(dblTotDis, Gen_Roundoff_Format)
        txtDutyAmt.Text = Format(dblExc, Gen_Roundoff_Format)
        txtCGSTAmt.Text = Format(dblCGST, Gen_Roundoff_Format)
        txtSGSTAmt.Text = Format(dblSGST, Gen_Roundoff_Format)
        txtIGSTAmt.Text = Format(dblIGST, Gen_Roundoff_Format)
        TextBoxNetAmount.Text = Format(dblNet, Gen_Roundoff_Format)
        ' An empty format string gives the general number format, so the total quantity has no
        ' fixed decimals.
        txtTotalQty.Text = Format(dblQty, "")
    End Sub

    ''' <summary>
    ''' Pairs the discount % of each line with its saved discount amount (% = amount / line amount
    ''' × 100) where only the amount is held, so recalculating while editing keeps the discount.
    ''' </summary>
    Private Sub Chg_CalcDisc_Ret()
        Dim dblAmt, dblDis As Double
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                ' Only selected lines are looked at, as in GridCalculation.
                If Val(.Text) = 0 Then Continue For
                .Col = COLAMOUNT : dblAmt = Val(.Text)
                .Col = COLDisAmt : dblDis = Val(.Text)
                .Col = COLDisper
                ' Fills the % only while it is empty or 0, so a typed % wins. A discount of 3.75
                ' on 37.50 gives 10.
                If dblAmt <> 0 And dblDis <> 0 And Val(.Text) = 0 Then .Text = Format(dblDis / dblAmt * 100, Gen_Roundoff_Format)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Picks the excise (cess) ledger of the active line; a duty % already in the line seeds the
    ''' search.
    ''' </summary>
    Private Sub Excise_Help()
        ' Limited to Excise-category ledgers of the login company.
        Dim strHelpCondition As String = " and tc.Company_Id =" & Val(gblCompId) & " and tc.TaxCat in ('Excise')"
        Dim objHelp As New clsGblSearch
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType
        Try
            With GridDetails
                .Row = .ActiveRow
                .Col = COLDutyPer
                ' A non-zero duty % already on the line is passed as the search text; otherwise
                ' the search starts empty.
                If Val(.Text) <> 0 Then
                    GetId = objHelp.ELMEVEX_CustomerHelp_Cess(Val(.Text), strHelpCondition, "")
                Else
                    GetId = objHelp.ELMEVEX_CustomerHelp_Cess("", strHelpCondition, "")
                End If
                If GetId.Ret Then
                    .Row = .ActiveRow
                    ' The ledger id goes into CellTag, which Save sends as ExciseId;
                    ' GridCalculation uses only the duty %.
                    .Col = COLDutyLedger
                    .Text = Trim(GetId.Customer_Name)
                    .CellTag = Val(GetId.Customer_Id)
                    .Col = COLDutyPer
                    ' The line's duty % is replaced by the chosen ledger's rate.
                    .Text = Trim(GetId.TaxPer)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The product's primary and secondary unit ids as "UOM_Id,Snd_UOM", or "" when the product is
    ''' not found.
    ''' </summary>
    Private Function Get_Product_UOM(ByVal ProductId As Integer) As String
        ' The result starts empty, so a missing product or a failed query returns "".
        Get_Product_UOM = ""
        Try
            Dim rptDs As DataSet = ModMain.FillDatasetFromQuery("Select distinct UOM_Id,Snd_UOM from elmevex_Product_Details_Mst where Product_Details_Id=@Product_Details_Id", {
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId}})
            If rptDs Is Nothing OrElse rptDs.Tables.Count = 0 OrElse rptDs.Tables(0).Rows.Count = 0 Then Exit Function
            ' Only the first row is used: units 3 and 7 give "3,7", and a null second unit gives
            ' "3,".
            Get_Product_UOM = rptDs.Tables(0).Rows(0).Item(0).ToString & "," & rptDs.Tables(0).Rows(0).Item(1).ToString
        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Shows the last four sales bills of this customer for the product (bill number, date and
    ''' rate) in the previous-price panels; panels without a bill are hidden.
    ''' </summary>
    Private Sub Get_Previous_InvoiceDtl(ByVal ProductId As Integer)
        Dim Panels() As Panel = {PanelInvoice1, PanelInvoice2, PanelInvoice3, PanelInvoice4}
        Dim Bills() As Label = {Labelinvoice11, Labelinvoice21, Labelinvoice31, Labelinvoice41}
        Dim Rates() As Label = {Labelinvoice13, Labelinvoice23, Labelinvoice33, Labelinvoice43}
        Dim ds As DataSet
        Try
            ' The newest four bills by bill id, with dates in dd/mm/yyyy form (style 103). The
            ' customer comes from the code box's Tag, so with no customer it is 0.
            ds = ModMain.FillDatasetFromQuery("select top 4 H.Sales_Bill_No,convert(varchar(10),H.Sales_Bill_Date,103) as Sales_Bill_Date,D.Act_Rate" &
                " from ELMEVEX_Sales_Bill_Header as H,ELMEVEX_Sales_Bill_Detail as D where H.Sales_Bill_Id=D.Sales_Bill_Id" &
                " and H.Customer_Id=@Customer_Id and D.Product_Details_Id=@Product_Details_Id order by H.Sales_Bill_Id desc", {
                New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCustomerCode.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId}})
            For i As Integer = 0 To 3
                ' Found is judged per slot. With two bills, slots 0 and 1 are shown and slots 2
                ' and 3 are blanked and hidden; a query that returns Nothing hides all four.
                Dim Found As Boolean = ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > i
                Bills(i).Text = If(Found, Trim(ds.Tables(0).Rows(i).Item("Sales_Bill_No")) & " / " & Trim(ds.Tables(0).Rows(i).Item("Sales_Bill_Date")), "")
                ' Rates are shown with two decimals whatever ThreedigitsReqinSales says.
                Rates(i).Text = If(Found, Format(Val(ds.Tables(0).Rows(i).Item("Act_Rate")), "#0.00"), "")
                Panels(i).Visible = Found
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the previous price labels and grid and hides the four panels.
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
        DataGridView1.DataSource = Nothing
        PanelInvoice1.Visible = False
        PanelInvoice2.Visible = False
        PanelInvoice3.Visible = False
        PanelInvoice4.Visible = False
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' The company's settings this screen reads, the states for the place of supply, then the
    ''' idle screen.
    ''' </summary>
    Private Sub FormQuotation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the settings and states are read, ahead of the idle screen.
        WriteTaxLedgers()
        ' Settings are read per company and branch on each load. ProductCodeRequired picks the
        ' code Retrive_Edit shows; ThreedigitsReqinSales picks the rate decimals there.
        ProductCodeRequired = Trim(gblParameterValue("ProductCodeRequired", gblCompDet.CompanyId, gblBranchId))
        ThreedigitsReqinSales = UCase(gblParameterValue("ThreedigitsReqinSales", gblCompDet.CompanyId, gblBranchId))
        OtherDescRequiredForPrint = Trim(gblParameterValue("OtherDescRequiredForPrint", gblCompDet.CompanyId, gblBranchId))
        AddressReq = Trim(gblParameterValue("AddressReq", gblCompDet.CompanyId, gblBranchId))
        ' Upper-cased and trimmed; Save writes tax ledger ids on lines only when this is "Y".
        VatLedAuto = UCase(Trim(gblParameterValue("VatLedAuto", gblCompDet.CompanyId, gblBranchId)))
        StateDS = ModMain.FillDatasetFromQuery("select StateId,StateName,StateCode from StateMst order by StateName", {})
        If StateDS IsNot Nothing AndAlso StateDS.Tables.Count > 0 Then
            ' DisplayMember and ValueMember are set before DataSource, so SelectedValue reads and
            ' sets StateId.
            CmbState.DisplayMember = "StateName" : CmbState.ValueMember = "StateId" : CmbState.DataSource = StateDS.Tables(0)
        End If
        ' Init runs last, so ClearText's defaults apply after the state list is bound.
        Init()
    End Sub

    ''' <summary>
    ''' Picks the customer of a new or edited quotation: its ids, GST registration and place of
    ''' supply.
    ''' </summary>
    Private Sub Customer_Help()
        ' Outside New and Edit the search never opens.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        Dim objHelp As New clsGblSearch
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType
        Try
            ' Customers of the login company, or those marked common.
            GetId = objHelp.ELMEVEX_CustomerHelp(Trim(TextBoxCustomerName.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common='1')", "")
            If Not GetId.Ret Then Exit Sub
            TextBoxCustomerName.Text = Trim(GetId.Customer_Name)
            TextBoxCustomerName.Tag = Val(GetId.Customer_Id)
            TextBoxCustomerCode.Text = Trim(GetId.Customer_Code)
            ' The customer id is kept in both tags; Save and the previous-price lookup read the
            ' code box's Tag.
            TextBoxCustomerCode.Tag = Val(GetId.Customer_Id)
            txtRegType.Text = Trim(GetId.RegType)
            ' Registration type and state code decide the GST split in GridCalculation.
            txtStateCode.Text = Trim(GetId.StateCode)
            ' The place of supply is set only when the state list loaded.
            If CmbState.Items.Count > 0 Then CmbState.SelectedValue = Val(GetId.StateId)
            ' Recalculates because the new customer's state or type can move tax between CGST/SGST
            ' and IGST.
            GridCalculation(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TextBoxCustomerName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomerName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then Customer_Help()
    End Sub

    ''' <summary>
    ''' Enter on the item code, product or unit column opens its help (F1: every unit; F2 also
    ''' the duty ledger's); the amounts follow each key.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        Dim Col As Integer = GridDetails.ActiveCol
        ' Help opens only for Enter, F1 or F2 in the four lookup columns. F1 or F2 is passed by
        ' name as the mode, Enter as "".
        If (e.keyCode = Keys.Return Or e.keyCode = Keys.F1 Or e.keyCode = Keys.F2) And (Col = COLItemCode Or Col = COLProduct Or Col = COLUnit Or Col = COLDutyLedger) Then
            Try
                GridHelp(Col, GridDetails.ActiveRow, IIf(e.keyCode = Keys.Return, "", CType(e.keyCode, Keys).ToString))
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
        ' The whole grid is recalculated after every key, in any column, whether or not help ran.
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' Every edit in any cell recalculates the grid.
        GridCalculation(e.row)
    End Sub

    ''' <summary>Enter or F2 on the CRM number of a new or edited quotation picks the CRM quotation it was made from.</summary>
    Private Sub txtCRMno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCRMno.KeyDown
        ' Acts only on F2 or Enter, and only in New or Edit.
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        ' Limited to CRM quotations of the login company in the current fiscal year.
        Dim Ret As clsGblSearch.ELMEVEX_CRMQuotation = New clsGblSearch().ELMEVEX_CRMQuotationHelp(Trim(txtCRMno.Text), " and PH.COMPANY_ID = " & gblCompDet.CompanyId & " and PH.FISCAL_YEAR = '" & gblFiscalYear & "'")
        If Not Ret.Ret Then Exit Sub
        ' Save sends Val of this Tag as CRMquoId, so the Tag must be set through the search.
        txtCRMno.Text = Ret.CRMQuotation_No : txtCRMno.Tag = Ret.CRMQuotation_Id
    End Sub

    Private Sub txtCRMno_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCRMno.KeyUp
        ' An emptied CRM number drops its id, so Save sends 0.
        If Trim(txtCRMno.Text) = "" Then txtCRMno.Tag = ""
    End Sub

    Private Sub lblCRM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCRM.Click
        ' A click on the label acts as F2, under the same New/Edit rule.
        txtCRMno_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click, Label20.Click

    End Sub

    ''' <summary>The caption of the "Get Product from Quotation" box ticks it, as the box's own text does on the proforma.</summary>
    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click
        ' The box is enabled only in New or Edit, so the caption cannot change a displayed
        ' quotation.
        If CBFromQuotation.Enabled Then CBFromQuotation.Checked = Not CBFromQuotation.Checked
    End Sub

    ''' <summary>The picture's close mark hides it with the product's name.</summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        PanelImage.Visible = False
        Lbproductname.Visible = False
    End Sub

    Private Sub Amount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBillDisc.KeyPress, txtRoundOff.KeyPress
        ' A field showing exactly "0.00" is emptied on the first key, so typing replaces the zero
        ' rather than adding to it.
        If sender.Text = "0.00" Then sender.Text = ""
        ' CheckNumber is given the text and 2 decimals, and its answer decides whether the key is
        ' swallowed.
        e.Handled = New clsGblSearch().CheckNumber(sender.Text, 2, e)
    End Sub

    ''' <summary>
    ''' "&lt;" and "&gt;" (Alt+B and Alt+F in the screen's key list) show the saved quotation before or after the one
    ''' shown, of those the quotation help lists; on an empty screen "&lt;" shows the last one and "&gt;" the first.
    ''' </summary>
    Private Sub Step_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBackward.Click, BtnForward.Click
        ' Stepping is blocked in New or Edit, so unsaved entry is not replaced by a saved
        ' quotation.
        If Optype = "New" Or Optype = "Edit" Then Exit Sub
        ' Filters match Quotation_Help: company, branch, and the creator only for Auth_User "N" (0
        ' means any creator). The direction is true for Forward; the current id comes from the
        ' number's Tag, and is 0 on an empty screen.
        Dim Id As Long = SteppedId("ELMEVEX_Quotation_Header", "Quotation_Id", "Company_Id=@Company_Id and Branch_Id=@Branch_Id and (@Created_by=0 or Created_by=@Created_by)", sender Is BtnForward, Val(TextboxQuotationNo.Tag),
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Created_by", .DbType = WovenServ.DbType.Int64, .Value = IIf(gblUserDet.Auth_User = "N", Val(gblUserId), 0)})
        ' 0 means there is no neighbour and the screen stays as it is; otherwise that single
        ' quotation is loaded through the help.
        If Id <> 0 Then Quotation_Help(Id)
    End Sub

    ''' <summary>The bill discount and the round-off change the totals.</summary>
    Private Sub Totals_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBillDisc.TextChanged, txtRoundOff.TextChanged, CheckBoxRoundoff.CheckedChanged, cmbRoundOff.SelectedIndexChanged
        ' In New or Edit, with rounding ticked, each call rewrites the round-off from the net.
        GridCalculation(1)
    End Sub

#End Region

#Region "Save, Delete, Help"

    ''' <summary>
    ''' Sends header, lines and other charges to the service in one call (QuotationSave). A reply
    ''' that reads as a non-zero number is the saved id; anything else is shown as the error.
    ''' </summary>
    Private Sub Save()
        ' Only the code box's Tag is checked, as that is what Customer_Id is taken from.
        If Val(TextBoxCustomerCode.Tag) = 0 Then
            MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Information, Me.Text)
            If TextBoxCustomerName.Enabled Then TextBoxCustomerName.Focus()
            Exit Sub
        End If
        If Val(txtCurrency.Tag) = 0 Then
            MsgBox("Please Select Currency", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The confirmation is asked only while Update_Visible is False.
        If Update_Visible = False Then
            If MsgBox("Do You Want to Save ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        End If
        ' Recalculated first so the footer boxes read below match the grid.
        GridCalculation(1)
        Dim MyDataSet As New DataSet
        Dim Dt As DataTable
        Dim row As DataRow
        Dim strXMLString As String
        Dim objDispatch As New WovenServ.WovenService
        ' Tax ledger ids are written on lines only when VatLedAuto is "Y". Here the SEZ IGST case
        ' also requires Local.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition" And VatLedAuto = "Y"
        Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)
        Dim blnSEZIGST As Boolean = ChckboxIgstapplicable.Checked And Trim(txtRegType.Text) = "SEZ" And RbtLocal.Checked And VatLedAuto = "Y"

        Dt = New DataTable("ELMEVEX_Quotation_Header")
        ' Each entry is a name, or name:type; an entry without a type becomes a String column.
        For Each Col As String In {"Quotation_Id:Int32", "Quotation_No:Int32", "Quotation_Date", "Company_Id:Int32", "Customer_Id:Int32", "Branch_Id:Int32",
                "RefNo", "Remarks", "Payment", "Delivery", "Tax", "Created_by:Int32", "Created_on", "Modified_by:Int32", "Modified_on", "TotalAmount:Double",
                "VatAmount:Double", "NetAmount:Double", "SalesMan_Id:Int32", "EXCHANGE_RATE:Double", "Approve", "ApproveDate", "Approve_By:Int32", "Bank_Id:Int32",
                "OpType", "CurrencyId:Int32", "OtherChargers:Double", "OtherChargersAED:Double", "Discount_Amount:Double", "ExciseAmt:Double", "QuoType",
                "BillDisc:Double", "StateId:Int32", "PlaceofSupply", "StateCode", "SGSTAmt:Double", "IGSTAmt:Double", "CusBranchId:Int32", "department",
                "CRMquoId:Int32", "RoundOff", "RoundOffAmt:Double", "ContactPerson", "ContactNo", "ComContactPerson", "ComContactNo", "IGSTApplicable"}
            ' "Quotation_No:Int32" becomes Quotation_No of System.Int32, and "RefNo" becomes
            ' System.String. Any type named must be a System type that Type.GetType resolves.
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' 0 for a new quotation; the service's reply then gives the id.
        row("Quotation_Id") = Val(TextboxQuotationNo.Tag)
        row("Quotation_No") = Val(TextboxQuotationNo.Text)
        row("Quotation_Date") = DtToYMD(DateTimePickerQuotationDate.Value)
        row("Company_Id") = Val(gblCompDet.CompanyId)
        row("Customer_Id") = Val(TextBoxCustomerCode.Tag)
        row("Branch_Id") = Val(gblBranchId)
        row("RefNo") = Trim(TextBoxRefNo.Text)
        row("Remarks") = Trim(TextBoxRemarks.Text)
        row("Payment") = Trim(TextBoxPayment.Text)
        row("Delivery") = Trim(TextBoxDelivery.Text)
        row("Tax") = Trim(TextBoxTax.Text)
        ' Created and Modified are both filled with the current user and today on every save, new
        ' or edit.
        row("Created_by") = gblUserId
        row("Created_on") = DtToYMD(Today)
        row("Modified_by") = gblUserId
        row("Modified_on") = DtToYMD(Today)
        ' Footer values come from the text boxes, so they depend on the recalculation at the top
        ' of Save.
        row("TotalAmount") = Val(TextBoxTotalAmount.Text)
        row("VatAmount") = Val(txtCGSTAmt.Text)
        row("NetAmount") = Val(TextBoxNetAmount.Text)
        row("SalesMan_Id") = Val(TextBoxSalesMan.Tag)
        row("EXCHANGE_RATE") = Val(txtExRate.Text)
        ' Unapproved quotations carry the fixed date "19000101" and approver 0.
        row("Approve") = IIf(CheckBoxApporve.Checked, "Y", "N")
        row("ApproveDate") = IIf(CheckBoxApporve.Checked, DtToYMD(DateTimePickerApproveDate.Value), "19000101")
        row("Approve_By") = IIf(CheckBoxApporve.Checked, gblUserId, 0)
        row("Bank_Id") = Val(TxtBank.Tag)
        row("OpType") = Trim(Optype)
        row("CurrencyId") = Val(txtCurrency.Tag)
        row("OtherChargers") = Val(TxtOtherCharge.Text)
        row("OtherChargersAED") = Val(TxtOtherChargeAct.Text)
        row("Discount_Amount") = Val(txtDiscAmt.Text)
        row("ExciseAmt") = Val(txtDutyAmt.Text)
        ' Anything not marked Export is sent as Local.
        row("QuoType") = IIf(RbtExport.Checked, "Export", "Local")
        row("BillDisc") = Val(txtBillDisc.Text)
        row("StateId") = Val(CmbState.SelectedValue)
        row("PlaceofSupply") = Trim(CmbState.Text)
        row("StateCode") = Trim(txtStateCode.Text)
        row("SGSTAmt") = Val(txtSGSTAmt.Text)
        row("IGSTAmt") = Val(txtIGSTAmt.Text)
        row("CusBranchId") = Val(TextBoxCusBranch.Tag)
        row("department") = Trim(TextBoxDepart.Text)
        row("CRMquoId") = Val(txtCRMno.Tag)
        ' The round-off sign goes as the combo's text; Quotation_Help reads "-" back as index 1
        ' and anything else as 0.
        row("RoundOff") = Trim(cmbRoundOff.Text)
        row("RoundOffAmt") = Val(txtRoundOff.Text)
        row("ContactPerson") = Trim(txtcontactperson.Text)
        row("ContactNo") = Trim(txtcontactno.Text)
        row("ComContactPerson") = Trim(txtComConPerson.Text)
        row("ComContactNo") = Trim(txtComContactNo.Text)
        row("IGSTApplicable") = IIf(ChckboxIgstapplicable.Checked, "Y", "N")
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_Quotation_Detail")
        For Each Col As String In {"Quotation_Id:Int32", "Product_Details_Id:Int32", "UOM_Id:Int32", "UOMtype", "Quantity:Double", "Rate:Double",
                "RateinAED:Double", "OtherDesc", "DisPer:Double", "DisAmt:Double", "ExciseId:Int32", "ExcisePer:Double", "GSTPer:Double", "TaxId:Int32",
                "Vat_Percentage:Double", "SGSTId:Int32", "SGSTPer:Double", "IGSTId:Int32", "IGSTPer:Double", "Amount:Double", "MRP_Rate:Double", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With GridDetails
            ' A line is saved only when column 1 holds a non-zero value; blank rows are skipped.
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                row = Dt.NewRow
                row("Quotation_Id") = Val(TextboxQuotationNo.Tag)
                ' The product id is read from the product cell's CellTag, not from its text.
                .Col = COLProduct : row("Product_Details_Id") = Val(.CellTag)
                ' The secondary unit id is read from the amount cell's CellTag. Unit 7 against
                ' secondary 7 gives "S"; a secondary of 0 gives "P" for every line.
                .Col = COLAMOUNT : Dim SecUOM As Double = Val(.CellTag)
                ' The amount cell keeps the secondary unit id, so a line in that unit is "S".
                .Col = COLUnit : row("UOM_Id") = Val(.CellTag) : row("UOMtype") = IIf(Val(.CellTag) = SecUOM And SecUOM <> 0, "S", "P")
                .Col = COLQUANTITY : row("Quantity") = Val(.Text)
                .Col = COLRate : row("Rate") = Val(.Text)
                .Col = COLRateinAED : row("RateinAED") = Val(.Text)
                .Col = COLOtherDesc : row("OtherDesc") = Trim(.Text)
                .Col = COLDisper : row("DisPer") = Val(.Text)
                .Col = COLDisAmt : row("DisAmt") = Val(.Text)
                .Col = COLDutyLedger : row("ExciseId") = Val(.CellTag)
                .Col = COLDutyPer : row("ExcisePer") = Val(.Text)
                .Col = COLGSTPer : row("GSTPer") = Val(.Text)
                ' GST split as on the proforma invoice: same state CGST + SGST, other state or SEZ
                ' with IGST ticked IGST only, otherwise no tax.
                row("TaxId") = 0 : row("Vat_Percentage") = 0 : row("SGSTId") = 0 : row("SGSTPer") = 0 : row("IGSTId") = 0 : row("IGSTPer") = 0
                ' Unlike GridCalculation, blnIntra here also requires VatLedAuto "Y", so without
                ' it every tax id and % stays 0.
                If blnIntra Then
                    .Col = COLCGSTPer : row("Vat_Percentage") = Val(.Text)
                    .Col = COLCGSTDesc : row("TaxId") = Val(.CellTag)
                    .Col = COLSGSTPer : row("SGSTPer") = Val(.Text)
                    .Col = COLSGSTDesc : row("SGSTId") = Val(.CellTag)
                ElseIf blnGST Or blnSEZIGST Then
                    .Col = COLIGSTPer : row("IGSTPer") = Val(.Text)
                    .Col = COLIGSTDesc : row("IGSTId") = Val(.CellTag)
                End If
                ' The amount is the one GridCalculation just wrote, not recomputed here.
                .Col = COLAMOUNT : row("Amount") = Val(.Text)
                .Col = COLMRP : row("MRP_Rate") = Val(.Text)
                row("OpType") = Trim(Optype)
                Dt.Rows.Add(row)
            Next
        End With
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_Quotation_OtherCharges")
        Dt.Columns.Add("Quotation_Id", Type.GetType("System.Int32"))
        Dt.Columns.Add("LedgerId", Type.GetType("System.Int32"))
        Dt.Columns.Add("Amount", Type.GetType("System.Double"))
        Dt.Columns.Add("OpType", Type.GetType("System.String"))
        With GridOtherCharges
            ' Column 2's tag is the ledger id and column 3 the amount.
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLOSel
                ' This grid's selection is read through Value, not Text.
                If Val(.Value) = 0 Then Continue For
                row = Dt.NewRow
                row("Quotation_Id") = Val(TextboxQuotationNo.Tag)
                .Col = COLLedger : row("LedgerId") = Val(.CellTag)
                .Col = COLOAmount : row("Amount") = Val(.Text)
                row("OpType") = Trim(Optype)
                Dt.Rows.Add(row)
            Next
        End With
        MyDataSet.Tables.Add(Dt)

        Me.Cursor = Cursors.WaitCursor
        Try
            ' GetXMLDoc turns the three tables into one document, and the reply comes back as a
            ' string.
            strXMLString = objDispatch.QuotationSave(GetXMLDoc(MyDataSet))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' Val of the reply: "123" is taken as the saved id, while a message that does not start
        ' with a number gives 0 and is shown as an error.
        If Val(strXMLString) <> 0 Then
            ' On Edit the existing id is kept, and only a new quotation takes the returned one.
            If Optype = "New" Then TextboxQuotationNo.Tag = Val(strXMLString)
            Call GetInvoiceno(Val(TextboxQuotationNo.Tag))
            ' The number shown is read from InvoiceNo after GetInvoiceno is called for the saved
            ' id.
            TextboxQuotationNo.Text = InvoiceNo
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                FormName = "Quotation"
                ' FormName is set before printing, and the print is asked for by quotation id.
                Call Crystal_Print(Val(TextboxQuotationNo.Tag))
            End If
            ' The screen is reset before any automatic New, so the next quotation starts clean.
            Call Init()
            ' With DefaultNewmode "Y" the next quotation is started at once, as a click on New.
            If DefaultNewmode = "Y" AndAlso tbrGeneral.Buttons(0).Visible Then
                ' Sends a click on toolbar button 0, and only while that button is visible.
                tbrGeneral_ButtonClick(Nothing, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0)))
            End If
        Else
            MsgBox(strXMLString, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the quotation on screen. An empty reply means it was deleted; any other text is the
    ''' service's message and the screen is left as it is.
    ''' </summary>
    Private Sub Delete()
        Dim Message As String
        Dim objGen As New WovenServ.WovenService
        Me.Cursor = Cursors.AppStarting
        Try
            ' Val of the Tag, so with nothing loaded the id sent is 0.
            Message = objGen.QuotationDelete(Val(TextboxQuotationNo.Tag))
        Catch excep As Exception
            Me.Cursor = Cursors.Default
            MsgBox(excep.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' Only an empty reply counts as deleted; any text is the service's message and the screen
        ' keeps its data.
        If Message = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Call Init()
        Else
            MsgBox(Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Looks up a saved quotation of this company and branch (users whose Auth_User is "N" see
    ''' only their own) and shows it: the header from the help, the lines and other charges from
    ''' Retrive_Edit. Given a QuotationId, that quotation alone (the help takes a single row without showing).
    ''' </summary>
    Private Sub Quotation_Help(Optional ByVal QuotationId As Long = 0)
        Dim objHelp As New clsGblSearch
        Dim Getid As clsGblSearch.ELMEVEX_QuotationType
        ' Values are built into the condition text through Val, so only numbers reach it.
        Dim StrCond As String = " and qh.Company_Id=" & Val(gblCompId) & " and qh.Branch_Id=" & Val(gblBranchId)
        If gblUserDet.Auth_User = "N" Then StrCond &= " and qh.Created_by=" & Val(gblUserId)
        ' With an id, the condition narrows to that one quotation and no search text is passed.
        If QuotationId <> 0 Then StrCond &= " and qh.Quotation_Id=" & QuotationId
        Try
            Getid = objHelp.ELMEVEX_QuotationHelp(IIf(QuotationId = 0, Trim(TextboxQuotationNo.Text), ""), StrCond)
            ' With nothing picked, the screen stays as it was.
            If Not Getid.Ret Then Exit Sub
            ' Cleared before filling, which also empties Optype and locks the controls, so the
            ' quotation is shown read-only.
            ClearText()
            TextboxQuotationNo.Text = Getid.Quotation_No
            TextboxQuotationNo.Tag = Getid.Quotation_Id
            ' Dates from the help must read as dd/MM/yyyy; any other shape throws and is reported
            ' by the Catch below.
            DateTimePickerQuotationDate.Value = Date.ParseExact(Trim(Getid.Quotation_Date), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            TextBoxCustomerCode.Text = Getid.Customer_Code
            TextBoxCustomerCode.Tag = Getid.Customer_Id
            TextBoxCustomerName.Text = Getid.Customer_Name
            TextBoxCustomerName.Tag = Getid.Customer_Id
            TextBoxRefNo.Text = Getid.RefNo
            TextBoxRemarks.Text = Getid.Remarks
            TextBoxPayment.Text = Getid.Payment
            TextBoxDelivery.Text = Getid.Delivery
            TextBoxTax.Text = Getid.Tax
            txtCurrency.Text = Getid.Currency
            txtCurrency.Tag = Getid.CurrencyId
            txtExRate.Text = Format(Getid.EXCHANGE_RATE, "0.00")
            TextBoxSalesMan.Text = Getid.User_Name
            TextBoxSalesMan.Tag = Getid.User_Id
            CheckBoxApporve.Checked = (Getid.Approve = "Y"c)
            ' The approval date is parsed only for approved quotations; otherwise it keeps today
            ' from ClearText.
            If CheckBoxApporve.Checked Then DateTimePickerApproveDate.Value = Date.ParseExact(Trim(Getid.ApproveDate), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            TxtBank.Text = Getid.BankName
            TxtBank.Tag = Getid.BankID
            TxtOtherCharge.Text = Getid.OtherChargers
            TxtOtherChargeAct.Text = Getid.OtherChargersAed
            RbtExport.Checked = (Trim(Getid.QuoType) = "Export")
            ' Local is set as the opposite of Export, so the pair never contradicts the saved
            ' QuoType.
            RbtLocal.Checked = Not RbtExport.Checked
            TextBoxCusBranch.Text = Getid.CusBranchName
            TextBoxCusBranch.Tag = Getid.CusBranchid
            TextBoxDepart.Text = Getid.department
            ' A CRM id of 0 shows an empty number.
            txtCRMno.Text = IIf(Getid.CRMquoId = 0, "", Getid.CRMQuoNo)
            txtCRMno.Tag = Getid.CRMquoId
            cmbRoundOff.SelectedIndex = IIf(Trim(Getid.RoundOff) = "-", 1, 0)
            txtRoundOff.Text = Getid.RoundoffAmt
            txtcontactperson.Text = Getid.ContactPerson
            txtcontactno.Text = Getid.ContactNo
            txtComConPerson.Text = Getid.ComContactPerson
            txtComContactNo.Text = Getid.ComContactNo
            txtBillDisc.Text = Getid.BillDisc
            ChckboxIgstapplicable.Checked = (Trim(Getid.IgstApplicable) = "Y")
            txtRegType.Text = Getid.registertype
            ' Retrive_Edit fills the state code and both grids. GridCalculation then runs with
            ' Optype empty, so the saved round-off is kept.
            Retrive_Edit(Getid.Quotation_Id)
            GridCalculation(1)
            ToolbarWhenDisplay(tbrGeneral)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the place of supply, the lines and the other charges of a saved quotation. Each line
    ''' gets the texts and tags that the product help gives a new line.
    ''' </summary>
    Private Sub Retrive_Edit(ByVal QuotationId As Long)
        Dim Param() As WovenServ.SqlParameter = {New WovenServ.SqlParameter With {.ParameterName = "@Quotation_Id", .DbType = WovenServ.DbType.Int64, .Value = QuotationId}}
        ' The place of supply and state code come from the header row; GridCalculation compares
        ' this state code with the company's.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select StateId,StateCode from ELMEVEX_Quotation_Header where Quotation_Id=@Quotation_Id", Param)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            If CmbState.Items.Count > 0 Then CmbState.SelectedValue = Val(ds.Tables(0).Rows(0).Item("StateId"))
            txtStateCode.Text = Trim(ds.Tables(0).Rows(0).Item("StateCode").ToString)
        End If
        ' Lines are joined to the product view in the WHERE clause, so a line whose product is
        ' missing from the view is not loaded. Lines come back in entry order by detail id.
        ds = ModMain.FillDatasetFromQuery("select distinct QD.Quotation_Detail_Id,QD.Product_Details_Id,V.ItemCode,V.Product_Details_Code,V.Product_Details_Description," &
            "V.Category_Id,V.Category_Description,isnull(V.Brand,'') as Brand,V.PHSNCode,V.ConQty,V.Snd_UOM,V.Sales_Rate,QD.UOM_Id,UM.UOM_Description,QD.MRP_Rate," &
            "QD.Quantity,QD.Rate,QD.RateinAED,isnull(QD.OtherDesc,'') as OtherDesc,QD.DisPer,QD.DisAmt,QD.ExciseId,QD.ExcisePer,isnull(EM.Customer_Name,'') as ExciseLedger," &
            "QD.GSTPer,QD.TaxId,QD.Vat_Percentage,isnull(CM.Customer_Name,'') as CGSTLedger,QD.SGSTId,QD.SGSTPer,isnull(SM.Customer_Name,'') as SGSTLedger," &
            "QD.IGSTId,QD.IGSTPer,isnull(IM.Customer_Name,'') as IGSTLedger,QD.Amount from ELMEVEX_Quotation_Detail as QD" &
            " left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id=QD.UOM_Id left outer join ELMEVEX_CUSTOMER_MST as EM on EM.Customer_Id=QD.ExciseId" &
            " left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=QD.TaxId left outer join ELMEVEX_CUSTOMER_MST as SM on SM.Customer_Id=QD.SGSTId" &
            " left outer join ELMEVEX_CUSTOMER_MST as IM on IM.Customer_Id=QD.IGSTId,ELMEVEX_View_Product_Details_ForAllTrans as V" &
            " where V.Product_Details_Id=QD.Product_Details_Id and QD.Quotation_Id=@Quotation_Id order by QD.Quotation_Detail_Id", Param)
        ' Emptied first, so no line of the previous quotation can survive.
        GridDetails.MaxRows = 0
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' Three decimals on rates when ThreedigitsReqinSales is "Y", two otherwise.
            Dim Fmt As String = IIf(ThreedigitsReqinSales = "Y", "#0.000", "#0.00")
            GridDetails.MaxRows = ds.Tables(0).Rows.Count
            With GridDetails
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Dim r As DataRow = ds.Tables(0).Rows(i)
                    .Row = i + 1
                    ' Loaded lines are marked as selected, so GridCalculation and Save include
                    ' them.
                    .Col = COLSel : .Text = 1
                    .Col = COLCategory : .Text = Trim(r("Category_Description").ToString) : .CellTag = Val(r("Category_Id"))
                    ' Shows the product code or the item code according to ProductCodeRequired.
                    ' Both this cell and the product cell carry the product id in CellTag.
                    .Col = COLItemCode : .Text = Trim(IIf(ProductCodeRequired = "Y", r("Product_Details_Code"), r("ItemCode")).ToString) : .CellTag = Val(r("Product_Details_Id"))
                    .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Details_Id"))
                    .Col = COLBrand : .Text = Trim(r("Brand").ToString) & "/" & Trim(r("Category_Description").ToString)
                    ' The HSN cell's CellTag holds the conversion quantity.
                    .Col = COLHSNCode : .Text = Trim(r("PHSNCode").ToString) : .CellTag = Val(r("ConQty"))
                    .Col = COLOtherDesc : .Text = Trim(r("OtherDesc").ToString)
                    .Col = COLUnit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id"))
                    .Col = COLMRP : .Text = Format(Val(r("MRP_Rate")), "#0.00")
                    .Col = COLQUANTITY : .Text = Val(r("Quantity"))
                    ' The rate cell's CellTag holds the unit id.
                    .Col = COLRate : .Text = Format(Val(r("Rate")), Fmt) : .CellTag = Val(r("UOM_Id"))
                    .Col = COLRateinAED : .Text = Format(Val(r("RateinAED")), Gen_Roundoff_Format)
                    .Col = COLDisper : .Text = Val(r("DisPer"))
                    ' The discount-amount cell's CellTag holds the secondary unit id.
                    .Col = COLDisAmt : .Text = Format(Val(r("DisAmt")), Gen_Roundoff_Format) : .CellTag = Val(r("Snd_UOM"))
                    .Col = COLDutyLedger : .Text = Trim(r("ExciseLedger").ToString) : .CellTag = Val(r("ExciseId"))
                    .Col = COLGSTPer : .Text = Format(Val(r("GSTPer")), Gen_Roundoff_Format)
                    .Col = COLDutyPer : .Text = Val(r("ExcisePer"))
                    .Col = COLCGSTDesc : .Text = Trim(r("CGSTLedger").ToString) : .CellTag = Val(r("TaxId"))
                    .Col = COLCGSTPer : .Text = Format(Val(r("Vat_Percentage")), Gen_Roundoff_Format)
                    .Col = COLSGSTDesc : .Text = Trim(r("SGSTLedger").ToString) : .CellTag = Val(r("SGSTId"))
                    .Col = COLSGSTPer : .Text = Format(Val(r("SGSTPer")), Gen_Roundoff_Format)
                    .Col = COLIGSTDesc : .Text = Trim(r("IGSTLedger").ToString) : .CellTag = Val(r("IGSTId"))
                    .Col = COLIGSTPer : .Text = Format(Val(r("IGSTPer")), Gen_Roundoff_Format)
                    ' The amount cell keeps the secondary unit id, as the product help leaves it.
                    .Col = COLAMOUNT : .Text = Format(Val(r("Amount")), Gen_Roundoff_Format) : .CellTag = Val(r("Snd_UOM"))
                    .Col = ColProductSalesRate : .Text = Val(r("Sales_Rate"))
                Next
            End With
        End If
        ' One blank row is added after the lines for a new line; with no lines the grid has just
        ' that row.
        GridDetails.MaxRows = GridDetails.MaxRows + 1
        ds = ModMain.FillDatasetFromQuery("select OC.LedgerId,CM.Customer_Name,OC.Amount from ELMEVEX_Quotation_OtherCharges as OC" &
            " left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=OC.LedgerId where OC.Quotation_Id=@Quotation_Id", Param)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' At least four rows: 6 charges give 6 rows and 2 give 4.
            GridOtherCharges.MaxRows = Math.Max(4, ds.Tables(0).Rows.Count)
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                With GridOtherCharges
                    .Row = i + 1
                    .Col = COLOSel : .Text = 1
                    .Col = COLLedger : .Text = Trim(ds.Tables(0).Rows(i).Item("Customer_Name").ToString) : .CellTag = Val(ds.Tables(0).Rows(i).Item("LedgerId"))
                    .Col = COLOAmount : .Text = Format(Val(ds.Tables(0).Rows(i).Item("Amount")), Gen_Roundoff_Format)
                End With
            Next
        End If
    End Sub

    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' Releases the COM reference, then forces a garbage collection in every case.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
End Namespace
