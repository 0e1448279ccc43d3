' Enters, displays, deletes, prints and exports proforma invoices: a header, product lines in
' GridDetails, other charges in GridOtherCharges, and totals with GST split by the customer's
' state and registration. Optype ("", "New", "Edit" or "Delete") decides what the customer help
' and the round-off calculation may do. getId holds the comma-separated delivery challan ids
' behind the lines; Retrive_New and Retrive_Edit fill it and Duplicate_Validation checks it. All
' footer totals come from GridCalculation, which runs after any change to a line, the customer or
' the loaded data, and reads the registration type, state code and IGST box, so these must be set
' first. A saved invoice comes back through PI_Help, which fills the header and then runs
' Retrive_Edit, GridCalc_Other and GridCalculation in that order, because the net amount adds the
' other charges total.
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace ELMEVEX
Partial Public Class FormProformaInvoice
    Inherits System.Windows.Forms.Form

#Region "Initialize"

    ''' <summary>
    ''' Back to the idle screen: everything cleared and locked except the invoice number, from
    ''' which a saved proforma invoice is looked up.
    ''' </summary>
    Private Sub Init()
        ' ClearText leaves every entry control disabled; the lines after it reopen only the number
        ' box for lookup and put back the login's branch.
        ClearText()
        TextboxQuotationNo.Enabled = True
        TextboxQuotationNo.ReadOnly = False
        TextBoxBranch.Text = gblBranchDet.Branch_Name
        TextBoxBranch.Tag = gblBranchId
    End Sub

    ''' <summary>
    ''' Blanks the header, the lines, the other charges and the totals, sets the defaults (today,
    ''' local, general invoice, the company's bank) and leaves the entry controls disabled.
    ''' </summary>
    Private Sub ClearText()
        Optype = ""
        getId = ""
        ' Pro_frm_Id goes back to 0; PI_Help sets it to the id of a loaded invoice.
        Pro_frm_Id = 0
        TextboxQuotationNo.Text = "" : TextboxQuotationNo.Tag = ""
        DateTimePickerQuotationDate.Value = Today
        TextBoxCustomerCode.Text = "" : TextBoxCustomerCode.Tag = ""
        TextBoxCustomerName.Text = "" : TextBoxCustomerName.Tag = ""
        TextCusBranch.Text = "" : TextCusBranch.Tag = ""
        TextBoxSalesMan.Text = "" : TextBoxSalesMan.Tag = ""
        txtCurrency.Text = "" : txtCurrency.Tag = ""
        TxtWarehouse.Text = "" : TxtWarehouse.Tag = ""
        txtExRate.Text = ""
        TextBoxDepart.Text = ""
        TextBoxRefNo.Text = ""
        TextBoxRemarks.Text = ""
        TextBoxPayment.Text = ""
        TextBoxDelivery.Text = ""
        TextBoxTax.Text = ""
        txtLPONo.Text = ""
        DtpLpo.Value = Today
        txtRegType.Text = ""
        txtStateCode.Text = ""
        TxtPaymentDetails.Text = ""
        ' The company's default bank, with its id in the Tag.
        TxtBank.Text = gblCompDet.Bank
        TxtBank.Tag = gblCompDet.BankId
        CheckBoxApporve.Checked = False
        DateTimePickerApproveDate.Value = Today
        TextBoxApproveBy.Text = ""
        RbtLocal.Checked = True
        CBFromQuotation.Checked = False
        ChckboxIgstapplicable.Checked = False
        ComboBoxInvoice.SelectedIndex = 0
        ' Index 3 is Credit, for which no payment details are asked.
        CmbPaymentMode.SelectedIndex = 3
        LblPaydetails.Visible = False
        Lbpaymentdetails.Visible = False
        TxtPaymentDetails.Visible = False
        ' Whether round-off starts ticked comes from the AutoRoundOff_Reqd setting.
        CheckBoxRoundoff.Checked = (AutoRoundOff_Reqd = "Y")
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
        PanelForCreditAccess.Visible = False
        TextBoxUserPsw.Text = ""
        TabBill.SelectedIndex = 0
        CurrentRow = 0
        ' The toolbar is set to its idle state before the controls are locked.
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub

    ''' <summary>
    ''' Switches the entry controls together. Currency and exchange rate stay disabled, as they
    ''' come from the base currency.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxQuotationNo.Enabled = Enable
        DateTimePickerQuotationDate.Enabled = Enable
        TextBoxCustomerName.Enabled = Enable
        TextCusBranch.Enabled = Enable
        TextBoxDepart.Enabled = Enable
        TextBoxRefNo.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        TextBoxPayment.Enabled = Enable
        TextBoxDelivery.Enabled = Enable
        TextBoxTax.Enabled = Enable
        TextBoxSalesMan.Enabled = Enable
        TxtBank.Enabled = Enable
        TxtWarehouse.Enabled = Enable
        txtLPONo.Enabled = Enable
        DtpLpo.Enabled = Enable
        GrpQuoType.Enabled = Enable
        CmbState.Enabled = Enable
        CBFromQuotation.Enabled = Enable
        ComboBoxInvoice.Enabled = Enable
        CmbPaymentMode.Enabled = Enable
        TxtPaymentDetails.Enabled = Enable
        CheckBoxApporve.Enabled = Enable
        DateTimePickerApproveDate.Enabled = Enable
        ChckboxIgstapplicable.Enabled = Enable
        CheckBoxRoundoff.Enabled = Enable
        cmbRoundOff.Enabled = Enable
        txtRoundOff.Enabled = Enable
        txtBillDisc.Enabled = Enable
        GridDetails.Enabled = Enable
        GridOtherCharges.Enabled = Enable
        ' Currency and exchange rate are disabled whatever Enable says.
        txtCurrency.Enabled = False
        txtExRate.Enabled = False
    End Sub

    ''' <summary>
    ''' The base currency (BaseCurrency 'Y') and its exchange rate.
    ''' </summary>
    Private Sub CurrencyInitial()
        Dim plntDS As DataSet
        Dim Obj As New WovenServ.WovenService
        ' Only the first base currency row is used. With no row the currency is blanked, and
        ' Validate_ToSave then stops the save with "Please Select Currency".
        plntDS = GetDataSet(Obj.ExecuteQuery("Select CurrencyId,Currency,EXCHANGE_RATE from CurrencyMaster where BaseCurrency='Y' and Active='1'").OuterXml, "")
        If plntDS.Tables.Count > 0 AndAlso plntDS.Tables(0).Rows.Count > 0 Then
            txtCurrency.Text = Trim(plntDS.Tables(0).Rows(0).Item("Currency"))
            txtCurrency.Tag = Trim(plntDS.Tables(0).Rows(0).Item("CurrencyId"))
            txtExRate.Text = Format(Val(plntDS.Tables(0).Rows(0).Item("EXCHANGE_RATE")), "0.00")
        Else
            txtCurrency.Text = ""
            txtCurrency.Tag = ""
        End If
    End Sub

#End Region

#Region "Toolbar"

    ''' <summary>
    ''' The case is chosen by the button's Tag, as on the quotation screen.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                TextBoxBranch.Text = gblBranchDet.Branch_Name
                TextBoxBranch.Tag = gblBranchId
                ' A manual invoice number keeps the number box open.
                TextboxQuotationNo.Enabled = (Trim(Prof_InvNo_Manual_Required) = "Y")
                Optype = "New"
                WarehouseInitial()
                ToolbarWhenAdd(tbrGeneral)
                ' The user's rights are copied again from gblUserDet on each Add.
                Special_User = gblUserDet.Special_User
                User_Active = gblUserDet.User_Active
                SalesMan = gblUserDet.SalesMan
                If Trim(SalesManTrack) = "N" Then
                    LabelSalesMan.Visible = False
                    LblCompSalesman.Visible = False
                    TextBoxSalesMan.Visible = False
                End If
                ' A special user may choose the salesman; any other user is fixed as the salesman,
                ' with their user id in the Tag.
                If Trim(Special_User) = "Y" Then
                    LabelSalesMan.Enabled = True
                    TextBoxSalesMan.Enabled = True
                Else
                    LabelSalesMan.Enabled = False
                    TextBoxSalesMan.Text = gblUserDet.strUserName
                    TextBoxSalesMan.Tag = Val(gblUserDet.User_Id)
                    TextBoxSalesMan.Enabled = False
                End If
                ' Each new invoice takes the base currency and its rate, which GridCalculationRows
                ' uses for the base-currency rate.
                CurrencyInitial()
                TextBoxCustomerName.Focus()

            Case "Edit"
                Optype = "Edit"
                Enable_Disable_Controls(True)
                ' An edited invoice keeps its number, so the box stays closed.
                TextboxQuotationNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
                GridFocus()

            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Optype is set to "Delete" before the call; on success Delete runs Init, which
                ' clears it again.
                Optype = "Delete"
                Call Delete()

            Case "Exit"
                Me.Close()

            Case "Save"
                Save()

            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' CheckType is cleared along with the screen.
                CheckType = ""
                Init()

            Case "Help"
                Optype = ""
                Call PI_Help()

            Case "Print"
                If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                FormName = "PI"
                ' The invoice id comes from the number box's Tag; 0 means nothing is loaded, and
                ' Profoma_Print then returns at once.
                Call Profoma_Print(Val(TextboxQuotationNo.Tag))

            Case "Excel"
                If MsgBox(Global_eXPORT_Message, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    Call Export_excel()
                End If
        End Select
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' The company's settings this screen reads, the states for the place of supply, then the
    ''' idle screen.
    ''' </summary>
    Private Sub FormProformaInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteTaxLedgers()
        ' Settings are read per company and branch. ThreedigitsReqinSales is upper-cased and
        ' VatLedAuto trimmed and upper-cased, so later tests can compare them with "Y" directly.
        ProductCodeRequired = Trim(gblParameterValue("ProductCodeRequired", gblCompDet.CompanyId, gblBranchId))
        ThreedigitsReqinSales = UCase(gblParameterValue("ThreedigitsReqinSales", gblCompDet.CompanyId, gblBranchId))
        DCPendingForPIRequired = Trim(gblParameterValue("DCPendingForPIRequired", gblCompDet.CompanyId, gblBranchId))
        VatLedAuto = UCase(Trim(gblParameterValue("VatLedAuto", gblCompDet.CompanyId, gblBranchId)))
        StateDS = ModMain.FillDatasetFromQuery("select StateId,StateName,StateCode from StateMst order by StateName", {})
        If StateDS IsNot Nothing AndAlso StateDS.Tables.Count > 0 Then
            ' DisplayMember and ValueMember are set before DataSource, so the box lists state
            ' names and SelectedValue works with StateId.
            CmbState.DisplayMember = "StateName" : CmbState.ValueMember = "StateId" : CmbState.DataSource = StateDS.Tables(0)
        End If
        Init()
    End Sub

    ''' <summary>
    ''' Picks the customer of a new or edited invoice: its ids, GST registration and place of
    ''' supply.
    ''' </summary>
    Private Sub Customer_Help()
        ' Outside New and Edit the help does nothing, so a displayed invoice cannot have its
        ' customer changed.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        Dim objHelp As New clsGblSearch
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType
        Try
            ' The extra condition offers only customers of this company or those marked common.
            GetId = objHelp.ELMEVEX_CustomerHelp(Trim(TextBoxCustomerName.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common='1')", "")
            If Not GetId.Ret Then Exit Sub
            TextBoxCustomerName.Text = Trim(GetId.Customer_Name)
            TextBoxCustomerName.Tag = Val(GetId.Customer_Id)
            TextBoxCustomerCode.Text = Trim(GetId.Customer_Code)
            TextBoxCustomerCode.Tag = Val(GetId.Customer_Id)
            txtRegType.Text = Trim(GetId.RegType)
            txtStateCode.Text = Trim(GetId.StateCode)
            ' The state is set only when the state list is loaded, and it is chosen by StateId.
            If CmbState.Items.Count > 0 Then CmbState.SelectedValue = Val(GetId.StateId)
            ' Every line is recalculated, since the CGST/SGST or IGST split depends on the
            ' customer's registration and state just set.
            GridCalculation(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormProformaInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    ''' <summary>
    ''' Alt + a letter presses the toolbar's button at its place: N New, E Edit, D Delete, S Save, C Cancel, X Exit,
    ''' H Search, P Print, W Excel; Enter moves on, except in the boxes and the grid whose help it opens.
    ''' </summary>
    Private Sub FormProformaInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt = False Then
            Talt = 0
            ' SendKeys posts a Tab, so Enter moves to the next control, except in the customer
            ' box, the warehouse box and the grid.
            If e.KeyCode = Keys.Enter AndAlso Not (TextBoxCustomerName.Focused Or TxtWarehouse.Focused Or GridDetails.ContainsFocus) Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Array positions are toolbar button indexes. Positions 3 and 6 hold F1 only as
        ' placeholders for buttons with no Alt key and are skipped, as is any hidden button, so a
        ' shortcut can't do what the toolbar doesn't offer in the current mode.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P, Keys.W}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub FormProformaInvoice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub FormProformaInvoice_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub TextBoxCustomerName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomerName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then Customer_Help()
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the help of the active column (product, unit, challan); the amounts follow
    ''' each key.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Keys.Return Or e.keyCode = Keys.F2 Then
            Try
                ' The last argument tells the help whether F2 ("F2") or Enter ("") opened it.
                GridHelp(GridDetails.ActiveCol, GridDetails.ActiveRow, "", IIf(e.keyCode = Keys.F2, "F2", ""))
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
        ' The totals are worked out after every key in the grid, whether or not a help opened.
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' Each keystroke in a cell recalculates the totals, so the footer follows the typing.
        GridCalculation(e.row)
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' One line in use: amount = quantity × rate (a zero amount leaves the cell blank), the rate
    ''' in base currency, and the discount amount from the discount %.
    ''' </summary>
    Private Sub GridCalculationRows(ByVal IntActRow As Integer)
        Dim dblAmt, dblRate As Double
        With GridDetails
            .Row = IntActRow : .Col = COLSel
            ' Rows whose selection cell is 0 are not in use and keep whatever their cells hold.
            If Val(.Text) = 0 Then Exit Sub
            .Col = COLQUANTITY : dblAmt = Val(.Text)
            ' dblAmt first holds the quantity and then the amount: 5 × 120.50 gives 602.50.
            .Col = COLRate : dblRate = Val(.Text) : dblAmt = Format(dblAmt * dblRate, Gen_Roundoff_Format)
            ' The rate in base currency is the rate times the exchange rate: 120.50 at 1.00 stays
            ' 120.50.
            .Col = COLRateinAED : .Text = Format(dblRate * Val(txtExRate.Text), Gen_Roundoff_Format)
            .Col = COLAMOUNT
            If dblAmt = 0 Then .Text = "" Else .Text = Format(dblAmt, Gen_Roundoff_Format)
            ' dblAmt is reused for the discount: 602.50 at 10% gives 60.25.
            .Col = COLDisper : dblAmt = dblAmt * Val(.Text) / 100
            .Col = COLDisAmt : .Text = Format(dblAmt, Gen_Roundoff_Format)
        End With
    End Sub

    ''' <summary>
    ''' Recomputes every line in use and the footer: discounts, duty, GST on the lines that carry a
    ''' tax ledger (CGST and SGST within the company's state, IGST outside it or for SEZ with IGST
    ''' ticked), less the bill discount, plus other charges, with the round-off worked out while an
    ''' invoice is being entered or edited.
    ''' </summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        Dim dblAmt, dblDis, dblTaxable, dblQty, dblTotAmt, dblTotDis, dblExc, dblCGST, dblSGST, dblIGST As Double
        ' GST applies only to a local invoice for a customer who is neither SEZ nor Composition.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
        ' The supply is within the state when the company's state code equals the customer's.
        Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)
        ' IGST applies to a local invoice outside the state, or to an SEZ customer with the IGST
        ' box ticked; for SEZ, blnGST is False, so blnIntra is too.
        Dim blnIGST As Boolean = (blnGST And Not blnIntra) Or (ChckboxIgstapplicable.Checked And Trim(txtRegType.Text) = "SEZ")
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                GridCalculationRows(IntRow)
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                .Col = COLQUANTITY : dblQty += Val(.Text)
                .Col = COLAMOUNT : dblAmt = Val(.Text)
                ' A line with a zero amount still counts in the total quantity but adds nothing to
                ' the amounts or taxes.
                If dblAmt = 0 Then Continue For
                .Col = COLDisAmt : dblDis = Val(.Text)
                dblTotAmt += dblAmt
                dblTotDis += dblDis
                dblTaxable = dblAmt - dblDis
                ' Duty is charged on the taxable value: 542.25 at 2% adds 10.85.
                .Col = COLDutyPer : dblExc += dblTaxable * Val(.Text) / 100
                If blnIntra Then
                    .Col = COLCGSTDesc
                    ' A tax is added only when its ledger id sits in the description cell's tag;
                    ' 542.25 at 9% CGST adds 48.80. A line with no ledger found carries no tax.
                    If Val(.CellTag) <> 0 Then .Col = COLCGSTPer : dblCGST += dblTaxable * Val(.Text) / 100
                    .Col = COLSGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLSGSTPer : dblSGST += dblTaxable * Val(.Text) / 100
                ElseIf blnIGST Then
                    .Col = COLIGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLIGSTPer : dblIGST += dblTaxable * Val(.Text) / 100
                End If
            Next
        End With
        ' Format to Gen_Roundoff_Format and back to Double rounds each tax total before it enters
        ' the net amount.
        dblCGST = Format(dblCGST, Gen_Roundoff_Format) : dblSGST = Format(dblSGST, Gen_Roundoff_Format)
        dblIGST = Format(dblIGST, Gen_Roundoff_Format) : dblExc = Format(dblExc, Gen_Roundoff_Format)
        ' Net amount = amount − line discounts − bill discount + duty + taxes + other charges:
        ' 602.50 − 60.25 − 0 + 10.85 + 48.80 + 48.80 + 0 = 650.70.
        Dim dblNet As Double = dblTotAmt - dblTotDis - Val(txtBillDisc.Text) + dblExc + dblCGST + dblSGST + dblIGST + Val(TxtOtherCharge.Text)
        ' Outside New and Edit, the round-off stored with the invoice (set by PI_Help) is kept and
        ' applied as it is.
        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked Then
                ' Rounds to a whole amount, halves up: 1234.56 gives 0.44 to add (index 0), 1234.40
                ' gives 0.40 to take off (index 1).
                Dim dblRounded As Double = Math.Round(dblNet, MidpointRounding.AwayFromZero)
                txtRoundOff.Text = Format(Math.Abs(dblRounded - dblNet), Gen_Roundoff_Format)
                cmbRoundOff.SelectedIndex = If(dblRounded < dblNet, 1, 0)
            Else
                ' With round-off off, the difference is 0, so the net stays unrounded.
                txtRoundOff.Text = 0
            End If
        End If
        ' Index 0 adds the round-off and index 1 takes it off, whether it was just worked out or
        ' came with a saved invoice.
        If cmbRoundOff.SelectedIndex = 0 Then dblNet += Val(txtRoundOff.Text) Else dblNet -= Val(txtRoundOff.Text)
        TextBoxTotalAmount.Text = Format(dblTotAmt, Gen_Roundoff_Format)
        txtDiscAmt.Text = Format(dblTotDis, Gen_Roundoff_Format)
        txtDutyAmt.Text = Format(dblExc, Gen_Roundoff_Format)
        txtCGSTAmt.Text = Format(dblCGST, Gen_Roundoff_Format)
        txtSGSTAmt.Text = Format(dblSGST, Gen_Roundoff_Format)
        txtIGSTAmt.Text = Format(dblIGST, Gen_Roundoff_Format)
        TextBoxNetAmount.Text = Format(dblNet, Gen_Roundoff_Format)
        ' An empty format gives the quantity in its general form, with no fixed decimals.
        txtTotalQty.Text = Format(dblQty, "")
    End Sub

    ''' <summary>
    ''' Sums the amounts (column 3) of the other charges rows in use into both charge boxes.
    ''' </summary>
    Private Sub GridCalc_Other()
        Dim Total As Double = 0
        With GridOtherCharges
            For SNO As Integer = 1 To .MaxRows
                .Row = SNO : .Col = COLOSel
                If Val(.Text) = 0 Then Continue For
                .Col = COLOAmount : Total += Val(.Text)
            Next
        End With
        ' Both boxes get the same total; GridCalculation adds TxtOtherCharge into the net amount,
        ' so GridCalculation has to run after this.
        TxtOtherCharge.Text = Format(Total, Gen_Roundoff_Format)
        TxtOtherChargeAct.Text = Format(Total, Gen_Roundoff_Format)
    End Sub

    ''' <summary>
    ''' The latest quotation line of this customer for each product in the comma-separated id list:
    ''' units, conversion, rate, quantity, discount, excise, MRP and other description.
    ''' </summary>
    Private Function Get_Quotation_Rate_UOM(ByVal ProductId As String) As DataSet
        Dim Ids As New List(Of String)
        Dim Params As New List(Of WovenServ.SqlParameter)
        Params.Add(New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCustomerCode.Tag)})
        ' Each id gets its own parameter: "12,15" gives @P0 = 12 and @P1 = 15, and only the
        ' parameter names are joined into the SQL.
        For Each Id As String In ProductId.Split(","c)
            Ids.Add("@P" & Ids.Count)
            Params.Add(New WovenServ.SqlParameter With {.ParameterName = Ids(Ids.Count - 1), .DbType = WovenServ.DbType.Int64, .Value = Val(Id)})
        Next
        Try
            ' The highest Quotation_Detail_Id per product picks the latest quotation line among
            ' this customer's quotations.
            Return ModMain.FillDatasetFromQuery(" select distinct V.Product_Details_Id,QD.UOM_Id as PriUOM_Id,UOM_Description as PriUOM_Description,Snd_UOM as UOM_Id," &
                "SUOM_Description as UOM_Description,ConQty,Tax_Percentage,QD.Rate,QD.Quantity,QD.ExcisePer,QD.DisPer,QD.ExciseId,V.MRP_Rate,isnull(QD.OtherDesc,'') as OtherDesc " &
                " from ELMEVEX_Quotation_Detail as QD,ELMEVEX_View_Product_Details_ForAllTrans as V where QD.Product_Details_Id=V.Product_Details_Id and QD.Quotation_Detail_Id in " &
                " (select max(QD.Quotation_Detail_Id) from ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD where QH.Quotation_Id=QD.Quotation_Id" &
                " and QH.Customer_Id=@Customer_Id and QD.Product_Details_Id in (" & String.Join(",", Ids) & ") group by QD.Product_Details_Id)", Params.ToArray)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' On error the message is shown and Nothing is returned, so callers get no DataSet.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The product's primary and secondary unit ids as "UOM_Id,Snd_UOM", or "" when the product is
    ''' not found.
    ''' </summary>
    Private Function Get_Product_UOM(ByVal ProductId As Integer) As String
        Get_Product_UOM = ""
        Try
            Dim rptDs As DataSet = ModMain.FillDatasetFromQuery("Select distinct UOM_Id,Snd_UOM from elmevex_Product_Details_Mst where Product_Details_Id=@Product_Details_Id", {
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId}})
            If rptDs Is Nothing OrElse rptDs.Tables.Count = 0 OrElse rptDs.Tables(0).Rows.Count = 0 Then Exit Function
            ' Only the first row is read; its two columns are joined with a comma.
            Get_Product_UOM = rptDs.Tables(0).Rows(0).Item(0).ToString & "," & rptDs.Tables(0).Rows(0).Item(1).ToString
        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Loads the open delivery challan lines that match Strcond into the grid, from the active row
    ''' on (rows in use are passed over), leaving out lines already present. Each line gets the
    ''' texts and tags a product line gets, plus the challan number and detail id (column 3) and the
    ''' challan id (column 8 tag); the challans' ids are kept in getId for the save-time lock check.
    ''' </summary>
    Private Sub Retrive_New(ByVal Strcond As String)
        Try
            Dim Strvou As String = ""
            ' The challan detail ids already in the grid are gathered from the challan number
            ' cells' tags.
            For IntRow As Integer = 1 To GridDetails.MaxRows
                GridDetails.Row = IntRow : GridDetails.Col = COLDCNo
                If Val(GridDetails.CellTag) <> 0 Then Strvou = Strvou & Val(GridDetails.CellTag) & ","
            Next
            ' Lines already present are left out by adding an exclusion to the caller's condition:
            ' ids 41 and 42 add " And DC.Delivery_Chellan_Detail_Id Not in (41,42)". The whole
            ' condition goes to the procedure as one @Strcond parameter.
            If Strvou <> "" Then Strcond = Strcond & " And DC.Delivery_Chellan_Detail_Id Not in (" & Strvou.TrimEnd(","c) & ")"
            Dim Param() As WovenServ.SqlParameter = {New WovenServ.SqlParameter With {.ParameterName = "@Strcond", .DbType = WovenServ.DbType.String, .Value = Strcond}}
            Dim objWs As New WovenServ.WovenService
            DS = GetDataSet(objWs.FillDatasetFromProcedure("USP_MultipleDeliveryChellan_Retrive_DC", Param).OuterXml, "")
            ' No rows, which includes the case where every matching line is already in the grid,
            ' gives the message and puts focus back on the customer.
            If DS Is Nothing OrElse DS.Tables.Count < 1 OrElse DS.Tables(0).Rows.Count = 0 Then
                MsgBox("DC Not available For This Ledger", MsgBoxStyle.Information, Me.Text)
                TextBoxCustomerName.Focus()
                Exit Sub
            End If
            Dim DSTaxLedger As New DataSet
            ' The tax ledger table is read from Taxledgetdetails.Xml in the start-up folder on
            ' each call; its first table is searched below.
            DSTaxLedger.ReadXml(Application.StartupPath + "\Taxledgetdetails.Xml")
            ' Rates get three decimals when ThreedigitsReqinSales is "Y", otherwise two.
            Dim Fmt As String = IIf(ThreedigitsReqinSales = "Y", "#0.000", "#0.00")
            Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
            Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)
            Dim blnIGST As Boolean = (blnGST And Not blnIntra) Or (ChckboxIgstapplicable.Checked And Trim(txtRegType.Text) = "SEZ")
            ' DCIds starts and ends with commas, so Contains(",7,") matches only the whole id 7
            ' and not 17.
            Dim DCIds As String = ","
            Dim DCRefId As Long = 0
            ' Filling starts at the grid's active row.
            Dim k As Integer = GridDetails.ActiveRow
            With GridDetails
                For Each r As DataRow In DS.Tables(0).Rows
                    ' Rows already in use are passed over, so the challan lines go into the next
                    ' free rows.
                    Do
                        If k > .MaxRows Then .MaxRows = k
                        .Row = k : .Col = COLSel
                        If Val(.Text) = 0 Then Exit Do
                        k += 1
                    Loop
                    ' Setting the selection cell to 1 marks the row in use, the only rows that
                    ' GridCalculation and GridValidation look at.
                    .Col = COLSel : .Text = 1
                    .Col = COLCategory : .Text = Trim(r("Category_Description").ToString) : .CellTag = Val(r("Category_Id"))
                    .Col = COLDCNo : .Text = Trim(r("Delivery_Chellan_No").ToString) : .CellTag = Val(r("Delivery_Chellan_Detail_Id"))
                    ' The code tag is "P" for a line in the primary unit and "S" otherwise.
                    .Col = COLItemCode : .Text = Trim(IIf(ProductCodeRequired = "Y", r("Product_Details_Code"), r("ItemCode")).ToString)
                    .CellTag = IIf(Val(r("Act_UOM")) = Val(r("PriUOM_Id")), "P", "S")
                    .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Details_Id"))
                    .Col = COLBrand : .Text = Trim(r("Brand").ToString) & "/" & Trim(r("Category_Description").ToString)
                    ' The HSN cell's tag keeps the unit conversion quantity.
                    .Col = COLHSNCode : .Text = Trim(r("PHSNCode").ToString) : .CellTag = Val(r("ConQty"))
                    .Col = COLOtherDesc : .Text = Trim(r("OtherDesc").ToString) : .CellTag = Val(r("Delivery_Chellan_Id"))
                    .Col = COLUnit : .Text = Trim(r("Act_UOMDesc").ToString) : .CellTag = Val(r("Act_UOM"))
                    .Col = COLMRP : .Text = Format(Val(IIf(MrpFromProduct = "Y", r("ProductMRP"), r("MRP_Rate"))), "#0.00")
                    ' The quantity is the challan line's balance quantity, not its full quantity.
                    .Col = COLQUANTITY : .Text = Val(r("BalQty"))
                    ' The rate cell's tag keeps the unit the challan line was made in; the
                    ' discount and amount cells' tags keep the product's UOM_Id.
                    .Col = COLRate : .Text = Format(Val(r("Act_Rate")), Fmt) : .CellTag = Val(r("Act_UOM"))
                    .Col = COLDisper : .Text = Val(r("Discount"))
                    .Col = COLDisAmt : .CellTag = Val(r("UOM_Id"))
                    .Col = COLAMOUNT : .CellTag = Val(r("UOM_Id"))
                    .Col = COLGSTPer : .Text = Format(Val(r("Tax_Percentage")), Gen_Roundoff_Format)
                    ' The GST split and its ledgers from Taxledgetdetails.Xml, as for a product
                    ' line: same state CGST + SGST, other state or SEZ with IGST ticked IGST.
                    Dim Taxes As New List(Of Object())
                    If blnIntra Then
                        Taxes.Add({COLCGSTDesc, COLCGSTPer, "CGST", Val(r("CGSTPer"))})
                        Taxes.Add({COLSGSTDesc, COLSGSTPer, "SGST", Val(r("SGSTPer"))})
                    ElseIf blnIGST Then
                        Taxes.Add({COLIGSTDesc, COLIGSTPer, "IGST", Val(r("Tax_Percentage"))})
                    End If
                    For Each Tax As Object() In Taxes
                        .Col = Tax(1) : .Text = Format(Tax(3), Gen_Roundoff_Format)
                        ' A ledger is looked up only for a non-zero rate when VatLedAuto is "Y";
                        ' otherwise the ledger cell stays empty.
                        If Tax(3) <> 0 And VatLedAuto = "Y" Then
                            ' CSng turns the rate into text for the filter: a 9% rate looks for
                            ' TaxPer '9' with TaxCat 'CGST'.
                            Dim Found() As DataRow = DSTaxLedger.Tables(0).Select(" TaxPer ='" & CSng(Tax(3)) & "' AND TaxCat = '" & Tax(2) & "' ")
                            If Found.Length > 0 Then
                                .Col = Tax(0) : .Text = Trim(Found(0).Item("Customer_Name")) : .CellTag = Val(Found(0).Item("Customer_Id"))
                            Else
                                ' When no ledger matches, the line keeps its rate but no ledger
                                ' id, so GridCalculation adds no tax for it.
                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                            End If
                        End If
                    Next
                    ' DCRefId ends up as the last row's challan, whose reference details
                    ' GetDCRefDetails then loads.
                    DCRefId = Val(r("Delivery_Chellan_Id"))
                    If Not DCIds.Contains("," & DCRefId & ",") Then DCIds &= DCRefId & ","
                    k += 1
                Next
                ' A blank row is kept after the last line for the next entry.
                If k > .MaxRows Then .MaxRows = k
            End With
            ' Mid from position 2 drops the leading comma and TrimEnd the trailing one: ",5,9,"
            ' becomes "5,9".
            getId = Mid(DCIds, 2).TrimEnd(","c)
            GridCalculation(1)
            Call GetDCRefDetails(DCRefId)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region "Save, Delete, Help"

    ''' <summary>
    ''' Customer, warehouse and currency must be chosen, CGST and SGST must match, and a manual
    ''' invoice number may not be 0.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        ' Each Exit Function returns False, the function's default; only a pass through every
        ' check reaches True.
        If Val(TextBoxCustomerCode.Tag) = 0 Then
            MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            If TextBoxCustomerName.Enabled = True Then TextBoxCustomerName.Focus()
            Exit Function
        End If
        If Val(TxtWarehouse.Tag) = 0 Then
            MsgBox(Global_SelectWarehouse_Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            TxtWarehouse.Focus()
            Exit Function
        End If
        If Val(txtCurrency.Tag) = 0 Then
            MsgBox("Please Select Currency", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' Within the state the tax splits equally into CGST and SGST, so the two totals must match.
        If Val(txtCGSTAmt.Text) <> Val(txtSGSTAmt.Text) Then
            MsgBox("Tax Amount does not match", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' The check is for the text "0" exactly, and only while a manual number is being entered
        ' or edited.
        If Trim(Prof_InvNo_Manual_Required) = "Y" And (Optype = "New" Or Optype = "Edit") And Trim(TextboxQuotationNo.Text) = "0" Then
            MsgBox("Invoice No Should Be Greater Than 0", MsgBoxStyle.Critical, Me.Text)
            TextboxQuotationNo.Focus()
            Exit Function
        End If
        Validate_ToSave = True
    End Function

    ''' <summary>
    ''' At least one line, and every line in use has a product, a unit and a quantity above 0.
    ''' </summary>
    Private Function GridValidation() As Boolean
        Dim Lines As Integer = 0
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                Lines += 1
                .Col = COLProduct
                ' The product id is kept in the product cell's tag; 0 means no product was picked.
                If Val(.CellTag) = 0 Then
                    MsgBox("Please Select the Product in Row " & IntRow, MsgBoxStyle.Information, Me.Text)
                    .SetActiveCell(COLProduct, IntRow) : .Focus()
                    Return False
                End If
                .Col = COLUnit
                If Val(.CellTag) = 0 Then
                    MsgBox("Please Select the Unit in Row " & IntRow, MsgBoxStyle.Information, Me.Text)
                    .SetActiveCell(COLUnit, IntRow) : .Focus()
                    Return False
                End If
                .Col = COLQUANTITY
                If Val(.Text) <= 0 Then
                    MsgBox("Please Enter the Quantity in Row " & IntRow, MsgBoxStyle.Information, Me.Text)
                    .SetActiveCell(COLQUANTITY, IntRow) : .Focus()
                    Return False
                End If
            Next
        End With
        If Lines = 0 Then
            MsgBox("Please Enter the Product Details", MsgBoxStyle.Information, Me.Text)
            GridDetails.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' For an invoice made from delivery challans: a challan still open in some login
    ''' (TblTransHistory row for screen "DC") blocks the save, and its lines are taken off the grid.
    ''' </summary>
    Private Function Duplicate_Validation() As Boolean
        ' The check runs only when challans are loaded and the invoice type is index 1, which
        ' Retrive_Edit maps to "From DN".
        If getId = "" Or ComboBoxInvoice.SelectedIndex <> 1 Then Return True
        Try
            Dim Ids As New List(Of String)
            Dim Params As New List(Of WovenServ.SqlParameter)
            Params.Add(New WovenServ.SqlParameter With {.ParameterName = "@CompanyId", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)})
            ' Each challan id is bound as its own parameter, as in Get_Quotation_Rate_UOM.
            For Each Id As String In getId.Split(","c)
                Ids.Add("@P" & Ids.Count)
                Params.Add(New WovenServ.SqlParameter With {.ParameterName = Ids(Ids.Count - 1), .DbType = WovenServ.DbType.Int64, .Value = Val(Id)})
            Next
            Dim dsval As DataSet = ModMain.FillDatasetFromQuery("select Transid,TransNo,createdBy from TblTransHistory WHERE Transid in (" & String.Join(",", Ids) &
                ") and companyid=@CompanyId AND TranScreen='DC'", Params.ToArray)
            If dsval IsNot Nothing AndAlso dsval.Tables.Count > 0 AndAlso dsval.Tables(0).Rows.Count > 0 Then
                ' Only the first open challan found is reported.
                If Val(dsval.Tables(0).Rows(0).Item("Transid")) > 0 Then
                    MsgBox("Transaction (DC:" & dsval.Tables(0).Rows(0).Item("TransNo") & " ) is active in the " & dsval.Tables(0).Rows(0).Item("createdBy") & " login.You are not allowed to save this record unless the transaction is saved.", MsgBoxStyle.Information, Me.Text)
                    Duplicate_Validate_Clear(dsval.Tables(0).Rows(0).Item("TransNo"))
                    Return False
                End If
            End If
            Return True
        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A failed check blocks the save.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the number of the saved invoice whose id is in the number box's Tag.
    ''' </summary>
    Private Sub DispPO()
        Try
            Dim Ds As DataSet = ModMain.FillDatasetFromQuery("Select Quotation_No from ELMEVEX_ProformaInvoice_Header where Quotation_Id=@Quotation_Id", {
                New WovenServ.SqlParameter With {.ParameterName = "@Quotation_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextboxQuotationNo.Tag)}})
            ' Errors are ignored, and the number box keeps its text.
            If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count > 0 Then TextboxQuotationNo.Text = Trim(Ds.Tables(0).Rows(0).Item("Quotation_No").ToString)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the invoice on screen. An empty reply means it was deleted; any other text is the
    ''' service's message and the screen is left as it is.
    ''' </summary>
    Private Sub Delete()
        Dim Message As String
        Dim objGen As New WovenServ.WovenService
        ' The cursor is set back to default on both the error path and the normal path.
        Me.Cursor = Cursors.AppStarting
        Try
            Message = objGen.ProformaDelete(Val(TextboxQuotationNo.Tag))
        Catch excep As Exception
            Me.Cursor = Cursors.Default
            MsgBox(excep.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        If Message = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Call Init()
        Else
            MsgBox(Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Looks up a saved proforma invoice of this company and branch (users whose Auth_User is "N"
    ''' see only their own) and shows it: the header from the help, the lines and other charges
    ''' from Retrive_Edit.
    ''' </summary>
    Private Sub PI_Help()
        Dim objHelp As New clsGblSearch
        Dim Getid As clsGblSearch.ELMEVEX_PIType
        ' The ids go through Val, so only numbers enter the condition.
        Dim StrCond As String = " and QH.Company_Id=" & Val(gblCompId) & " and QH.Branch_Id=" & Val(gblBranchId)
        ' Users whose Auth_User is "N" are limited to invoices they created.
        If gblUserDet.Auth_User = "N" Then StrCond &= " and QH.Created_by=" & Val(gblUserId)
        Try
            Getid = objHelp.ELMEVEX_PIHelp(Trim(TextboxQuotationNo.Text), StrCond)
            If Not Getid.Ret Then Exit Sub
            ' ClearText also resets Optype, getId and the grids before the invoice is filled in,
            ' and leaves the controls locked.
            ClearText()
            TextboxQuotationNo.Text = Getid.Quotation_No
            TextboxQuotationNo.Tag = Getid.Quotation_Id
            Pro_frm_Id = Getid.Quotation_Id
            ' The help returns dates as dd/MM/yyyy text; the invariant culture keeps the parsing
            ' the same on any machine.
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
            ' The approval date is parsed only for an approved invoice; otherwise it stays today
            ' from ClearText.
            If CheckBoxApporve.Checked Then DateTimePickerApproveDate.Value = Date.ParseExact(Trim(Getid.ApproveDate), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            TxtBank.Text = Getid.BankName
            TxtBank.Tag = Getid.BankID
            RbtExport.Checked = (Trim(Getid.QuoType) = "Export")
            ' Local is set as the opposite of Export, so exactly one of the two is checked.
            RbtLocal.Checked = Not RbtExport.Checked
            txtLPONo.Text = Getid.Lpono
            ' An empty LPO date leaves today's date from ClearText.
            If Trim(Getid.LpoDate) <> "" Then DtpLpo.Value = Date.ParseExact(Trim(Getid.LpoDate), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            TextCusBranch.Text = Getid.CusBranch
            TextCusBranch.Tag = Getid.CusBranchid
            TextBoxDepart.Text = Getid.department
            ' A stored "-" means the round-off was taken off (index 1); anything else means it was
            ' added (index 0).
            cmbRoundOff.SelectedIndex = IIf(Trim(Getid.RoundOff) = "-", 1, 0)
            txtRoundOff.Text = Getid.RoundoffAmt
            CmbPaymentMode.Text = Getid.PayMode
            TxtPaymentDetails.Text = Getid.Paydetails
            ' Payment details are shown only for payment mode index 1 or 2.
            TxtPaymentDetails.Visible = (CmbPaymentMode.SelectedIndex = 1 Or CmbPaymentMode.SelectedIndex = 2)
            LblPaydetails.Visible = TxtPaymentDetails.Visible
            Lbpaymentdetails.Visible = TxtPaymentDetails.Visible
            TxtWarehouse.Text = Getid.Warehouse_Name
            TxtWarehouse.Tag = Getid.Warehouse_id
            ChckboxIgstapplicable.Checked = (Trim(Getid.igstapplicable) = "Y")
            txtRegType.Text = Getid.RegisterType
            ' Optype is "" here, so GridCalculation applies the stored round-off instead of
            ' working out a new one.
            Retrive_Edit(Getid.Quotation_Id)
            GridCalc_Other()
            GridCalculation(1)
            ToolbarWhenDisplay(tbrGeneral)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the place of supply, bill discount, invoice type, the lines and the other charges of
    ''' a saved invoice. Each line gets the texts and tags that the product or challan help gives a
    ''' new line.
    ''' </summary>
    Private Sub Retrive_Edit(ByVal QuotationId As Long)
        Dim Param() As WovenServ.SqlParameter = {New WovenServ.SqlParameter With {.ParameterName = "@Quotation_Id", .DbType = WovenServ.DbType.Int64, .Value = QuotationId}}
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select StateId,StateCode,isnull(BillDisc,0) as BillDisc,DiscId,ProfomaInvoice,Round_off_status" &
            " from ELMEVEX_ProformaInvoice_Header where Quotation_Id=@Quotation_Id", Param)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim h As DataRow = ds.Tables(0).Rows(0)
            ' The place of supply is set by StateId, as in Customer_Help.
            If CmbState.Items.Count > 0 Then CmbState.SelectedValue = Val(h("StateId"))
            txtStateCode.Text = Trim(h("StateCode").ToString)
            txtBillDisc.Text = Val(h("BillDisc"))
            lblBillDisc.Tag = Val(h("DiscId"))
            ' "From DN" gives index 1, the type Duplicate_Validation checks; any other value gives
            ' 0.
            ComboBoxInvoice.SelectedIndex = IIf(Trim(h("ProfomaInvoice").ToString) = "From DN", 1, 0)
            CheckBoxRoundoff.Checked = (Trim(h("Round_off_status").ToString) = "Y")
        End If
        ds = ModMain.FillDatasetFromQuery("select distinct PD.Quotation_Detail_Id,PD.Product_Details_Id,V.ItemCode,V.Product_Details_Code,V.Product_Details_Description," &
            "V.Category_Id,V.Category_Description,isnull(V.Brand,'') as Brand,V.PHSNCode,V.ConQty,V.Snd_UOM,PD.UOM_Id,UM.UOM_Description,PD.UOMtype,PD.MRP_Rate," &
            "PD.Quantity,PD.Rate,PD.RateinAED,isnull(PD.OtherDesc,'') as OtherDesc,PD.DisPer,PD.DisAmt,PD.Duty_Id,PD.DutyPer,isnull(EM.Customer_Name,'') as DutyLedger," &
            "PD.GSTPer,PD.TaxId,PD.Vat_Percentage,isnull(CM.Customer_Name,'') as CGSTLedger,PD.SGSTId,PD.SGSTPer,isnull(SM.Customer_Name,'') as SGSTLedger," &
            "PD.IGSTId,PD.IGSTPer,isnull(IM.Customer_Name,'') as IGSTLedger,PD.Amount,PD.Delivery_Chellan_Detail_Id,PD.Delivery_Chellan_Id,isnull(PD.RefDC_No,'') as RefDC_No" &
            " from ELMEVEX_ProformaInvoice_Detail as PD left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id=PD.UOM_Id" &
            " left outer join ELMEVEX_CUSTOMER_MST as EM on EM.Customer_Id=PD.Duty_Id left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=PD.TaxId" &
            " left outer join ELMEVEX_CUSTOMER_MST as SM on SM.Customer_Id=PD.SGSTId left outer join ELMEVEX_CUSTOMER_MST as IM on IM.Customer_Id=PD.IGSTId," &
            "ELMEVEX_View_Product_Details_ForAllTrans as V where V.Product_Details_Id=PD.Product_Details_Id and PD.Quotation_Id=@Quotation_Id order by PD.Quotation_Detail_Id", Param)
        GridDetails.MaxRows = 0
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            Dim Fmt As String = IIf(ThreedigitsReqinSales = "Y", "#0.000", "#0.00")
            Dim DCIds As String = ","
            ' The grid is sized to the saved lines; one blank row is added after the loop.
            GridDetails.MaxRows = ds.Tables(0).Rows.Count
            With GridDetails
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Dim r As DataRow = ds.Tables(0).Rows(i)
                    .Row = i + 1
                    .Col = COLSel : .Text = 1
                    .Col = COLCategory : .Text = Trim(r("Category_Description").ToString) : .CellTag = Val(r("Category_Id"))
                    .Col = COLDCNo : .Text = Trim(r("RefDC_No").ToString) : .CellTag = Val(r("Delivery_Chellan_Detail_Id"))
                    ' The item code's tag gets the stored unit type, "P" or "S".
                    .Col = COLItemCode : .Text = Trim(IIf(ProductCodeRequired = "Y", r("Product_Details_Code"), r("ItemCode")).ToString) : .CellTag = Trim(r("UOMtype").ToString)
                    .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Details_Id"))
                    .Col = COLBrand : .Text = Trim(r("Brand").ToString) & "/" & Trim(r("Category_Description").ToString)
                    .Col = COLHSNCode : .Text = Trim(r("PHSNCode").ToString) : .CellTag = Val(r("ConQty"))
                    .Col = COLOtherDesc : .Text = Trim(r("OtherDesc").ToString) : .CellTag = Val(r("Delivery_Chellan_Id"))
                    .Col = COLUnit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id"))
                    .Col = COLMRP : .Text = Format(Val(r("MRP_Rate")), "#0.00")
                    .Col = COLQUANTITY : .Text = Val(r("Quantity"))
                    .Col = COLRate : .Text = Format(Val(r("Rate")), Fmt) : .CellTag = Val(r("UOM_Id"))
                    .Col = COLRateinAED : .Text = Format(Val(r("RateinAED")), Gen_Roundoff_Format)
                    .Col = COLDisper : .Text = Val(r("DisPer"))
                    ' The discount cell's tag takes the secondary unit id, like the amount cell
                    ' below.
                    .Col = COLDisAmt : .Text = Format(Val(r("DisAmt")), Gen_Roundoff_Format) : .CellTag = Val(r("Snd_UOM"))
                    .Col = COLDutyLedger : .Text = Trim(r("DutyLedger").ToString) : .CellTag = Val(r("Duty_Id"))
                    .Col = COLGSTPer : .Text = Format(Val(r("GSTPer")), Gen_Roundoff_Format)
                    .Col = COLDutyPer : .Text = Val(r("DutyPer"))
                    .Col = COLCGSTDesc : .Text = Trim(r("CGSTLedger").ToString) : .CellTag = Val(r("TaxId"))
                    .Col = COLCGSTPer : .Text = Format(Val(r("Vat_Percentage")), Gen_Roundoff_Format)
                    .Col = COLSGSTDesc : .Text = Trim(r("SGSTLedger").ToString) : .CellTag = Val(r("SGSTId"))
                    .Col = COLSGSTPer : .Text = Format(Val(r("SGSTPer")), Gen_Roundoff_Format)
                    .Col = COLIGSTDesc : .Text = Trim(r("IGSTLedger").ToString) : .CellTag = Val(r("IGSTId"))
                    .Col = COLIGSTPer : .Text = Format(Val(r("IGSTPer")), Gen_Roundoff_Format)
                    ' The amount cell keeps the secondary unit id, as the product help leaves it.
                    .Col = COLAMOUNT : .Text = Format(Val(r("Amount")), Gen_Roundoff_Format) : .CellTag = Val(r("Snd_UOM"))
                    ' Only non-zero challan ids are collected, each once, for getId.
                    If Val(r("Delivery_Chellan_Id")) <> 0 And Not DCIds.Contains("," & Val(r("Delivery_Chellan_Id")) & ",") Then DCIds &= Val(r("Delivery_Chellan_Id")) & ","
                Next
            End With
            getId = Mid(DCIds, 2).TrimEnd(","c)
        End If
        ' Even with no lines returned, the grid ends with one blank row for entry.
        GridDetails.MaxRows = GridDetails.MaxRows + 1
        ds = ModMain.FillDatasetFromQuery("select OC.LedgerId,CM.Customer_Name,OC.Amount from ELMEVEX_ProformaInvoice_OtherCharges as OC" &
            " left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=OC.LedgerId where OC.Sales_Bill_Id=@Quotation_Id", Param)
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' The other charges grid keeps at least four rows, as ClearText leaves it.
            GridOtherCharges.MaxRows = Math.Max(4, ds.Tables(0).Rows.Count)
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                With GridOtherCharges
                    .Row = i + 1
                    .Col = COLOSel : .Text = 1
                    ' The charge ledger's id is kept in the ledger cell's tag.
                    .Col = COLLedger : .Text = Trim(ds.Tables(0).Rows(i).Item("Customer_Name").ToString) : .CellTag = Val(ds.Tables(0).Rows(i).Item("LedgerId"))
                    .Col = COLOAmount : .Text = Format(Val(ds.Tables(0).Rows(i).Item("Amount")), Gen_Roundoff_Format)
                End With
            Next
        End If
    End Sub

#End Region

#Region "Print, Excel"

    ''' <summary>
    ''' Prints the proforma invoice QuotationId (0 means none is loaded) from
    ''' USP_ProfomaInvoice_Print on the ProfomaInvoice layout, logged on to the service's database
    ''' like the quotation print, and shows it.
    ''' </summary>
    Private Function Profoma_Print(ByVal QuotationId As Long)
        If QuotationId = 0 Then Exit Function
        Try
            Dim objservice As New WovenServ.WovenService
            Dim param() As WovenServ.SqlParameter = {New WovenServ.SqlParameter With {.ParameterName = "@Quotation_Id", .DbType = WovenServ.DbType.Int64, .Value = QuotationId}}
            DS = GetDataSet(objservice.FillDatasetFromProcedure("USP_ProfomaInvoice_Print", param).OuterXml, "")
            If DS.Tables.Count < 1 OrElse DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found") : Exit Function
            End If
            ' The print data is written to ProfomaInvoicePrint.xml in CryXmlPath, replacing the
            ' file of the last print.
            DS.WriteXml(CryXmlPath & "\ProfomaInvoicePrint.xml")
            Dim frm1 As New frmCryReport
            Dim rpt As New ReportDocument
            Dim myConnectionInfo As New ConnectionInfo
            Dim myTableLogOnInfo As TableLogOnInfo
            rpt.Load(CryFilePath & "\ProfomaInvoice.rpt")
            Dim connectionBuilder As New System.Data.Common.DbConnectionStringBuilder()
            ' The service's connection string is split by key, so its server, database, user and
            ' password can be applied to the report.
            connectionBuilder.ConnectionString = objservice.Get_Con_Uname_Pwd("")
            myConnectionInfo.ServerName = TryCast(connectionBuilder("Data Source"), String)
            myConnectionInfo.DatabaseName = TryCast(connectionBuilder("Initial Catalog"), String)
            myConnectionInfo.UserID = TryCast(connectionBuilder("User ID"), String)
            myConnectionInfo.Password = TryCast(connectionBuilder("Password"), String)
            ' The same logon is applied to every table in the report.
            For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
                myTableLogOnInfo = myTable.LogOnInfo
                myTableLogOnInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogOnInfo)
            Next
            rpt.SetParameterValue("CompanyName", "For " & gblCompDet.Company)
            rpt.SetParameterValue("CurrCode", Trim(txtCurrency.Text))
            ' The amount in words is built from the first row's NetAmount in the invoice currency.
            rpt.SetParameterValue("RsInWords", RupeeInWord(Val(DS.Tables(0).Rows(0).Item("NetAmount")), Trim(txtCurrency.Text)))
            frm1.crv.ReportSource = rpt
            frm1.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Writes the invoice on screen into a new workbook through Exportb2b and leaves Excel open
    ''' on it; any error ends the export without a message, as on the quotation screen.
    ''' </summary>
    Private Sub Export_excel()
        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook
        Try
            xlApp = New Excel.Application
            xlWorkBook = xlApp.Workbooks.Add(System.Reflection.Missing.Value)
            ' The new sheet goes after the first one; Exportb2b writes into ws, which is then
            ' named after the invoice number while the default "sheet1" is deleted.
            ws = xlWorkBook.Worksheets.Add(, xlWorkBook.Worksheets(1), , )
            Call Exportb2b()
            ws.Name = "PI-" & Trim(TextboxQuotationNo.Text)
            xlWorkBook.Worksheets("sheet1").Delete()
            MsgBox("Export Completed ", MsgBoxStyle.Information, Me.Text)
            xlApp.Visible = True
            ' Excel is made visible before the COM references are released, so the workbook stays
            ' open for the user.
            releaseObject(xlApp)
            releaseObject(xlWorkBook)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Garbage collection runs in Finally, whether the release succeeded or failed.
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
End Namespace
