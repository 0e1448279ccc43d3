Imports System.Globalization

Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

#Region "Load"

    ''' <summary>
    ''' Reads the company and branch parameters the screen works by, writes the tax ledger file that
    ''' the product help and Retrive_Edit read (Taxledgetdetails.Xml), and shows the idle screen.
    ''' </summary>
    Private Sub FormSalesBill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Param As DataRow = Nothing
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("Select * From ELMEVEX_PARAMETERS_MST Where Company_Id=@Company_Id And Branch_ID In (@Branch_ID,0) Order By Branch_ID Desc", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_ID", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)}})
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then Param = ds.Tables(0).Rows(0)
        ' A parameter the table does not hold reads as "".
        Dim P = Function(Name As String) As String
                    If Param Is Nothing OrElse Not Param.Table.Columns.Contains(Name) Then Return ""
                    Return Trim(Param(Name).ToString)
                End Function
        InvoiceType = Trim(CStr(Me.Tag))
        Prefix = P("Prefix")
        WithInv = UCase(P("With_Inventory"))
        Stock_Applicable = UCase(P("IsStockApplicable"))
        SalesBillBasedStockUpdate = UCase(P("SalesBillBasedStockUpdate"))
        ProductCodeRequired = P("ProductCodeRequired")
        ThreedigitsReqinSales = UCase(P("ThreedigitsReqinSales"))
        WithODC = P("WithODC")
        PI_No_Required = P("PI_No_Required")
        OtherDescRequiredForPrint = P("OtherDescRequiredForPrint")
        DCPendingForPIRequired = P("DCPendingForPIRequired")
        Contact_Not_Req_SI = P("Contact_Not_Req_SI")
        BranchAddressRequiredforPrint = P("BranchAddressRequiredforPrint")
        Dateandtimereq_Print = P("Dateandtimereq_Print")
        Invoice_Signature_Required = P("Invoice_Signature_Required")
        Signature = P("Signature_Required")
        DirectPrint = P("DirectPrintSales")
        NoOfCopies = Val(P("Invoice_No_Of_Copies"))
        NewFormatPrint = P("InvoiceNewFormat_Required")
        FormatPrint = P("PrintFormat")
        BannerImg = P("BannerImg")
        BankQrReq = P("BankQrReq")
        AddressReq = P("AddressReq")
        LeftHeader = P("Report_Left_Header")
        CenterHeader = P("Report_Center_Header")
        RightHeader = P("Report_Right_Header")
        AutoRoundOff_Reqd = P("AutoRoundOff_Reqd")
        RoundOffId = Val(P("RoundOffId"))
        Sales_Disc_Id = Val(P("Sales_Disc_Id"))
        SalesAccLedgerId = Val(P("SalesAccLedgerId"))
        INV_TYPE = Val(P("INV_TYPE"))
        VatLedAuto = UCase(P("VatLedAuto"))
        SplUser = gblUserDet.Special_User
        WriteTaxLedgers()
        serialdt = New DataTable
        serialdeletedt = New DataTable("TblSerialNoHdr")
        Init()
        ' Opened from another screen's row, the bill it names: the registers put its id in RSalesbillId (Tag
        ' "SalesRegister"), the bill-wise outstanding in Salesbillid, the approvals and the e-way report in SalesId with
        ' CallType "Invoice". It is shown under its own type.
        Dim BillId As Long = 0
        Select Case InvoiceType
            Case "SalesRegister" : BillId = RSalesbillId
            Case "CustOutStadingBillwise" : BillId = Salesbillid
            Case Else : If CallType = "Invoice" Then BillId = Val(SalesId) : CallType = ""
        End Select
        If BillId <= 0 Then Exit Sub
        ds = ModMain.FillDatasetFromQuery("Select Type From ELMEVEX_Sales_Bill_Header Where Sales_Bill_Id=@Sales_Bill_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Sales_Bill_Id", .DbType = WovenServ.DbType.Int64, .Value = BillId}})
        If Not HasRows(ds) Then Exit Sub
        InvoiceType = Trim(ds.Tables(0).Rows(0)("Type").ToString)
        SalesBill_Help(BillId)
    End Sub

    ''' <summary>The base currency (BaseCurrency 'Y') and its exchange rate.</summary>
    Private Sub CurrencyInitial()
        Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select CurrencyId,Currency,EXCHANGE_RATE from CurrencyMaster where BaseCurrency='Y' and Active='1'").OuterXml, "")
        If HasRows(ds) Then
            txtCurrency.Text = Trim(ds.Tables(0).Rows(0).Item("Currency"))
            txtCurrency.Tag = Trim(ds.Tables(0).Rows(0).Item("CurrencyId"))
            txtExRate.Text = Format(Val(ds.Tables(0).Rows(0).Item("EXCHANGE_RATE")), "0.00")
        End If
    End Sub

#End Region

#Region "ToolBar"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Optype = "New"
                Header_WithOut_ReadOnly()
                ToolbarWhenAdd(tbrGeneral)
                TxtCmpyBranch.Text = gblBranchDet.Branch_Name
                TxtCmpyBranch.Tag = gblBranchId
                CurrencyInitial()
                ' The number the bill will take: the last of its type, fiscal year and company, plus one.
                Get_LastBillNo()
                If Trim(SINo_Manual_Required) <> "Y" Then TextboxBillNo.Text = LastBillno + 1
                TextBoxCustomerName.Focus()

            Case "Edit"
                Optype = "Edit"
                Header_WithOut_ReadOnly()
                ToolbarWhenAdd(tbrGeneral)

            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Optype = "Delete"
                Delete()

            Case "Save"
                Save()

            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()

            Case "Exit"
                Me.Close()

            Case "Help"
                SalesBill_Help()

            Case "Print"
                If Val(TextboxBillNo.Tag) = 0 Then Exit Sub
                If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                RDLC_CSTPrint(Val(TextboxBillNo.Tag))

            Case "Excel"
                ' Exportb2b writes the bill into ws: a new workbook's sheet, shown when done.
                If MsgBox(Global_eXPORT_Message, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Dim xlApp As New Excel.Application
                ws = xlApp.Workbooks.Add().Worksheets(1)
                Exportb2b()
                MsgBox("Export Completed ", MsgBoxStyle.Information, Me.Text)
                xlApp.Visible = True
        End Select
    End Sub

#End Region

#Region "Helps"

    ''' <summary>
    ''' Picks the customer of a new or edited bill: its ids, address, GST registration and place of
    ''' supply; the amounts are worked out again for its state, and its dues checked (DueAmtCalc).
    ''' </summary>
    Private Sub Customer_Help()
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType
        Try
            GetId = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxCustomerName.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)", "")
            If Not GetId.Ret Then Exit Sub
            TextBoxCustomerName.Text = Trim(GetId.Customer_Name)
            TextBoxCustomerName.Tag = Val(GetId.Customer_Id)
            TextBoxCustomerCode.Text = Trim(GetId.Customer_Code)
            TextBoxCustomerCode.Tag = Val(GetId.Customer_Id)
            TextBoxAddress.Text = Trim(GetId.Address1) & "," & Trim(GetId.Address2)
            txtRegType.Text = Trim(GetId.RegType)
            txtStateCode.Text = Trim(GetId.StateCode)
            ExceedDays = Val(GetId.Exceed_Days)
            If CmbState.Items.Count > 0 Then CmbState.SelectedValue = CStr(GetId.StateId)
            GridCalculation(1)
            ' The customer's outstanding against its credit limit: continuing over the limit asks for credit access.
            DueAmtCalc()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TextBoxCustomerName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomerName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then Customer_Help()
    End Sub

    Private Sub TxtWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWarehouse.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_WarehouseType = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(TxtWarehouse.Text), " and TBM.Company_Id=" & Val(gblCompId))
        If Not GetId.Ret Then Exit Sub
        TxtWarehouse.Text = Trim(GetId.Warehouse_Name)
        TxtWarehouse.Tag = Val(GetId.Warehouse_Id)
    End Sub

    Private Sub txtSalesLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesLedger.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(txtSalesLedger.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)", "")
        If Not GetId.Ret Then Exit Sub
        txtSalesLedger.Text = Trim(GetId.Customer_Name)
        txtSalesLedger.Tag = Val(GetId.Customer_Id)
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the help of the active column (product, unit, tax ledgers); the amounts
    ''' follow each key.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Keys.Return Or e.keyCode = Keys.F2 Then
            Try
                GridHelp(GridDetails.ActiveCol, GridDetails.ActiveRow, IIf(e.keyCode = Keys.F2, "F2", ""))
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    ''' <summary>
    ''' Ticking round-off rounds the net amount of a bill being entered to a whole number (TotalCallAmt); unticking drops
    ''' the round-off, as the proforma's box does.
    ''' </summary>
    Private Sub CheckBoxRoundoff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxRoundoff.CheckedChanged
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        If Not CheckBoxRoundoff.Checked Then txtRoundOff.Text = 0
        GridCalculation(1)
    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        GridCalculation(e.row)
    End Sub

    ''' <summary>
    ''' Looks up a saved bill of this company, branch and invoice type and shows it: the header
    ''' from the help, the lines from Retrive_Edit, the totals as saved.
    ''' </summary>
    Private Sub SalesBill_Help(Optional ByVal BillId As Long = 0)
        Dim Getid As clsGblSearch.ELMEVEX_SalesBillType
        Dim StrCond As String = " and SBH.Company_Id=" & Val(gblCompDet.CompanyId) & " and SBH.CBranch_Id=" & Val(gblBranchId) & " and SBH.Type='" & Replace(InvoiceType, "'", "''") & "'" & IIf(BillId = 0, "", " and SBH.Sales_Bill_Id=" & BillId)
        Try
            Getid = New clsGblSearch().ELMEVEX_SalesBillHelp(IIf(BillId = 0, Trim(TextboxBillNo.Text), ""), StrCond, True)
            If Not Getid.Ret Then Exit Sub
            ClearText()
            TextboxBillNo.Text = Getid.Sales_Bill_No
            TextboxBillNo.Tag = Getid.Sales_Bill_Id
            DateTimePickerBillDate.Value = Date.ParseExact(Trim(Getid.Sales_Bill_Date), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            TextBoxDepart.Text = Getid.Department
            TextBoxRemarks.Text = Getid.Remarks
            txtCurrency.Text = Getid.Currency
            txtCurrency.Tag = Getid.CurrencyId
            txtExRate.Text = Format(Getid.EXCHANGE_RATE, "0.00")
            TxtCmpyBranch.Text = Getid.CBranch_Name
            TxtCmpyBranch.Tag = Getid.CBranch_Id
            TxtWarehouse.Text = Getid.WarehouseName
            TxtWarehouse.Tag = Getid.WarehouseID
            txtSalesMan.Text = Getid.User_Name
            txtSalesMan.Tag = Getid.SalesManId
            txtCommission.Text = Getid.Commission
            TxtBank.Text = Getid.BankName
            TxtBank.Tag = Getid.BankID
            TextBoxPaymentTerms.Text = Getid.paymentTerms
            txtBillDisc.Text = Getid.BillDisc
            cmbRoundOff.SelectedIndex = IIf(Trim(Getid.RoundOff) = "-", 1, 0)
            txtRoundOff.Text = Getid.roundOffamt
            ' The help gives no Round_off_status: a stored round-off keeps the box ticked for an edit.
            If Val(Getid.roundOffamt) <> 0 Then CheckBoxRoundoff.Checked = True
            ComboBoxPayMode.Text = Getid.PayMode
            TxtPaymentDetails.Text = Getid.Paydetail
            txtContactPerson.Text = Getid.SCPerson
            txtContactNo.Text = Getid.SCContactNo
            txtOrderedBy.Text = Getid.OrderedBy
            txtDispatchedBy.Text = Getid.DispatchedBy
            ChckApproval.Checked = (Getid.APPROVED = "Y")
            txtSalesLedger.Text = Getid.SalesAccLedger
            txtSalesLedger.Tag = Getid.AccLedgerId
            txtRegType.Text = Getid.RegisterType
            ChckboxIgstapplicable.Checked = (Getid.igstapplicable = "Y")
            Retrive_Edit()
            OtherCharges_Show()
            Transport_Show()
            TextBoxTotalAmount.Text = Format(Getid.Total_Amount, Gen_Roundoff_Format)
            TextBoxDiscount.Text = Format(Getid.Discount_Amount, Gen_Roundoff_Format)
            txtCGSTAmt.Text = Format(Getid.VAT_Amount, Gen_Roundoff_Format)
            TextBoxCSTAmount.Text = Format(Getid.CST_Amount, Gen_Roundoff_Format)
            TextBoxNetAmount.Text = Format(Getid.Net_Amount, Gen_Roundoff_Format)
            Header_WithReadOnly()
            ToolbarWhenDisplay(tbrGeneral)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>The bill's e-way transport details (EwbDtls), shown again so that a save keeps them.</summary>
    Private Sub Transport_Show()
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("Select TransId,TransName,TransMode,Distance,TransDocNo,convert(varchar(8),TransDocDt,112) as TransDocDt,VehNo,VehType From EwbDtls Where Sales_Bill_Id=@Sales_Bill_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Sales_Bill_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextboxBillNo.Tag)}})
        If Not HasRows(ds) Then Exit Sub
        With ds.Tables(0).Rows(0)
            txtboxtransid.Text = Trim(.Item("TransId").ToString) : txtboxtransname.Text = Trim(.Item("TransName").ToString)
            txtboxtransmode.SelectedIndex = Val(.Item("TransMode").ToString) : txtboxdistance.Text = Val(.Item("Distance").ToString)
            txtboxdocno.Text = Trim(.Item("TransDocNo").ToString)
            txtboxvehicleno.Text = Trim(.Item("VehNo").ToString) : txtboxvehicletype.SelectedIndex = Math.Max(0, txtboxvehicletype.FindString(Trim(.Item("VehType").ToString)))
            If Trim(.Item("TransDocDt").ToString) <> "" Then Dtptrans.Value = Date.ParseExact(Trim(.Item("TransDocDt").ToString), "yyyyMMdd", CultureInfo.InvariantCulture)
        End With
    End Sub

    Private Sub TextboxBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxBillNo.KeyDown
        If Optype = "" And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then SalesBill_Help()
    End Sub

#End Region

#Region "Other charges"

    ''' <summary>Enter or F2 in the ledger column picks the charge's ledger and ticks its row; the totals follow each key.</summary>
    Private Sub GrdOtherCharges_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GrdOtherCharges.KeyDownEvent
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        PickChargeLedger(GrdOtherCharges, e.keyCode, COLLedger, COLOSel)
        OtherCharges_Changed()
    End Sub

    Private Sub OtherCharges_Changed() Handles GrdOtherCharges.EditChange, GrdOtherCharges.ButtonClicked, GrdOtherCharges.KeyUpEvent
        GridCalc_Other()
        GridCalculation(1)
    End Sub

    ''' <summary>The other charges of the bill shown, ticked in their grid, and their total.</summary>
    Private Sub OtherCharges_Show()
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("Select C.Customer_Name,O.LedgerId,O.Amount From ELMEVEX_Sales_Bill_OtherCharges O,ELMEVEX_CUSTOMER_MST C Where C.Customer_Id=O.LedgerId And O.Sales_Bill_Id=@Sales_Bill_Id Order By O.OtherCharges_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Sales_Bill_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextboxBillNo.Tag)}})
        If Not HasRows(ds) Then Exit Sub
        With GrdOtherCharges
            .MaxRows = Math.Max(4, ds.Tables(0).Rows.Count)
            For IntRow As Integer = 1 To ds.Tables(0).Rows.Count
                .Row = IntRow
                .Col = COLOSel : .Text = 1
                .Col = COLLedger : .Text = Trim(ds.Tables(0).Rows(IntRow - 1)("Customer_Name")) : .CellTag = Val(ds.Tables(0).Rows(IntRow - 1)("LedgerId"))
                .Col = COLOAmount : .Text = Format(Val(ds.Tables(0).Rows(IntRow - 1)("Amount")), Gen_Roundoff_Format)
            Next
        End With
        GridCalc_Other()
    End Sub

#End Region

#Region "Amounts, choices and rows"

    ''' <summary>
    ''' The bill discount, other charges, round-off or commission typed, the round-off's sign or local or export chosen:
    ''' the bill being entered is worked out again (TotalCallAmt; an export bill carries no GST).
    ''' </summary>
    Private Sub Totals_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBillDisc.TextChanged, TxtOtherCharge.TextChanged, TxtOtherChargeAct.TextChanged, _
            txtOther2.TextChanged, txtOther3.TextChanged, txtRoundOff.TextChanged, txtCommission.TextChanged, cmbRoundOff.SelectedIndexChanged, RbtLocal.CheckedChanged, RbtExport.CheckedChanged
        If Optype = "New" Or Optype = "Edit" Then GridCalculation(1)
    End Sub

    Private Sub Number_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBillDisc.KeyPress, TxtOtherCharge.KeyPress, TxtOtherChargeAct.KeyPress, _
            txtOther2.KeyPress, txtOther3.KeyPress, txtRoundOff.KeyPress, txtCommission.KeyPress, txtExRate.KeyPress, TextBoxSalesMan.KeyPress
        e.Handled = New clsGblSearch().CheckNumber(sender.Text, 2, e)
    End Sub

    Private Sub Copies_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNoOfCopies.KeyPress, txtDup_Copies.KeyPress
        e.Handled = New clsGblSearch().CheckNumber(sender.Text, 0, e)
    End Sub

    ''' <summary>Enter moves on from these boxes.</summary>
    Private Sub MoveOn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCommission.KeyDown, CheckBoxNetrate.KeyDown, CmbsupplyType.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtCommission_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCommission.KeyUp

    End Sub

    ''' <summary>The place of supply chosen gives the bill its state code: a state other than the company's takes IGST.</summary>
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        If TypeOf CmbState.SelectedItem Is DataRowView Then txtStateCode.Text = Trim(CType(CmbState.SelectedItem, DataRowView).Item("StateCode") & "")
        If Optype = "New" Or Optype = "Edit" Then GridCalculation(1)
    End Sub

    ''' <summary>A bank transfer or a cheque asks for its reference (Pay Ref, saved while shown), as on the proforma.</summary>
    Private Sub ComboBoxPayMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPayMode.SelectedIndexChanged
        LblPaydetails.Visible = (ComboBoxPayMode.SelectedIndex = 1 Or ComboBoxPayMode.SelectedIndex = 2)
        TxtPaymentDetails.Visible = LblPaydetails.Visible
        Totals_Changed(sender, e)
    End Sub

    ''' <summary>
    ''' Another bill type starts the lines afresh, as on the proforma; the part number is for general bills only (as
    ''' Retrive_Edit sets it).
    ''' </summary>
    Private Sub ComboBoxInvoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxInvoice.SelectedIndexChanged
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        chkwithpartno.Enabled = (ComboBoxInvoice.SelectedIndex = 0)
        Totals_Changed(sender, e)
    End Sub

    ''' <summary>Enter goes on to the grid's last line, in the column the bill type fills it from: product, order, challan or proforma.</summary>
    Private Sub ComboBoxInvoice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxInvoice.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        GridDetails.SetActiveCell({COLItemCode, COLOrderNo, COLCustDCNo, COLPINo}(Math.Max(0, ComboBoxInvoice.SelectedIndex)), GridDetails.MaxRows)
        GridDetails.Focus()
    End Sub

    Private Sub CmbsupplyType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbsupplyType.SelectedIndexChanged

    End Sub

    Private Sub CheckBoxNetrate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxNetrate.CheckedChanged
        HideNetrate()
    End Sub

    ''' <summary>Direct print asks for the number of copies (the company's by default), as Init sets it.</summary>
    Private Sub CheckBoxDirectPrint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDirectPrint.CheckedChanged
        TextBoxNoOfCopies.Text = IIf(CheckBoxDirectPrint.Checked, Val(NoOfCopies), "")
        TextBoxNoOfCopies.Enabled = CheckBoxDirectPrint.Checked
    End Sub

    Private Sub ChkDuplicate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDuplicate.CheckedChanged
        txtDup_Copies.Enabled = ChkDuplicate.Checked
    End Sub

    Private Sub CheckBoxRetailer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxRetailer.CheckedChanged

    End Sub

    Private Sub ChckQRcode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChckQRcode.CheckedChanged

    End Sub

    Private Sub chkwithpartno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkwithpartno.CheckedChanged

    End Sub

    ''' <summary>The add row button puts a blank line at the active one, the delete button drops the active line; the totals follow.</summary>
    Private Sub ButtonAddRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddRow.Click
        RowsManipulate(GridDetails.ActiveRow, True)
    End Sub

    Private Sub ButtonDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click
        RowsManipulate(GridDetails.ActiveRow, False)
        If Optype <> "" Then GridCalculation(1)
    End Sub

    ''' <summary>Moving on past the last line gives a bill being entered a new line.</summary>
    Private Sub GridDetails_Advance(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_AdvanceEvent) Handles GridDetails.Advance
        If (Optype = "New" Or Optype = "Edit") And e.advanceNext And GridDetails.ActiveRow = GridDetails.MaxRows Then GridDetails.MaxRows += 1
    End Sub

    ''' <summary>A ticked cell, a choice in a cell or leaving the lines: the amounts follow.</summary>
    Private Sub GridDetails_Changed() Handles GridDetails.ButtonClicked, GridDetails.ComboSelChange, GridDetails.Leave
        If Optype = "New" Or Optype = "Edit" Then GridCalculation(GridDetails.ActiveRow)
    End Sub

    ''' <summary>A click on a line shows the stock of its product.</summary>
    Private Sub GridDetails_ClickEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_ClickEvent) Handles GridDetails.ClickEvent
        If e.row >= 1 And e.row <= GridDetails.MaxRows Then GetStockRow(e.row)
    End Sub

    ''' <summary>The product's code or name rubbed out of a line of a bill being entered clears the line; the amounts follow.</summary>
    Private Sub GridDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyUpEvent) Handles GridDetails.KeyUpEvent
        If (Optype <> "New" And Optype <> "Edit") Or (e.keyCode <> Keys.Back And e.keyCode <> Keys.Delete) Then Exit Sub
        With GridDetails
            If .ActiveCol <> COLItemCode And .ActiveCol <> COLDesc Then Exit Sub
            .Row = .ActiveRow : .Col = .ActiveCol
            If Trim(.Text) <> "" Then Exit Sub
            For IntCol As Integer = 1 To .MaxCols
                .Col = IntCol : .Text = "" : .CellTag = ""
            Next
        End With
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    ''' <summary>
    ''' Enter or F2 in the ledger column of the taxes grid picks a GST ledger: its tax and rate fill the row, which is
    ''' ticked, and TotalCallAmt adds the tax; the totals follow each key.
    ''' </summary>
    Private Sub grdTaxes_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles grdTaxes.KeyDownEvent
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        With grdTaxes
            If (e.keyCode = Keys.Return Or e.keyCode = Keys.F2) And .ActiveCol = COLTLedger Then
                .Row = .ActiveRow : .Col = COLTLedger
                Dim GetId As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(.Text), " and tc.TaxCat in ('CGST','SGST','IGST') and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)", "")
                If GetId.Ret Then
                    .Text = Trim(GetId.Customer_Name) : .CellTag = Val(GetId.Customer_Id)
                    .Col = COLTTaxType : .Text = Trim(GetId.TaxCat)
                    .Col = COLTTaxPer : .Text = Val(GetId.TaxPer)
                    .Col = COLTSel : .Text = 1
                End If
            End If
        End With
        GridCalculation(1)
    End Sub

    Private Sub grdTaxes_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyUpEvent) Handles grdTaxes.KeyUpEvent
        If Optype = "New" Or Optype = "Edit" Then GridCalculation(1)
    End Sub

    Private Sub GrdPurDtls_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles GrdPurDtls.Advance

    End Sub

    ''' <summary>
    ''' "Load All DCs": every challan of the customer from this store (this company and branch, not cancelled) with lines
    ''' still to bill comes into a bill "From Delivery Challan" without the DC No help, its ids kept as the help keeps them.
    ''' </summary>
    Private Sub ButtonLoadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoadAll.Click
        If ComboBoxInvoice.SelectedIndex <> 2 Or Val(TextBoxCustomerName.Tag) = 0 Then Exit Sub
        Retrive_New(" And DC.Customer_Id = " & Val(TextBoxCustomerName.Tag) & " And DC.Delivery_Chellan_Id in (select Delivery_Chellan_Id from ELMEVEX_Delivery_Chellan_Header where Warehouse_Id = " &
                    Val(TxtWarehouse.Tag) & " and Company_Id = " & Val(gblCompDet.CompanyId) & " and CBranch_Id = " & Val(gblBranchId) & " and Cancellation = 'N')")
        getId = ""
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLCustDCNo
                If Val(.CellTag) <> 0 And InStr("," & getId & ",", "," & Val(.CellTag) & ",") = 0 Then getId = getId & IIf(getId = "", "", ",") & Val(.CellTag)
            Next
        End With
    End Sub

    ''' <summary>The delete button of the serial panel drops the active serial row.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Gridserial.ActiveRow < 1 Or Gridserial.ActiveRow > Gridserial.MaxRows Then Exit Sub
        Gridserial.DeleteRows(Gridserial.ActiveRow, 1)
        Gridserial.MaxRows -= 1
    End Sub

    Private Sub BtnRaiseDN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRaiseDN.Click

    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click

    End Sub

#End Region

#Region "Serial numbers"

    ''' <summary>
    ''' A double click on the serial cell of a line whose product keeps serials (its tag is not "N") opens the serial
    ''' panel for that product and quantity, with the serials given to it so far and an empty row to key one in.
    ''' </summary>
    Private Sub GridDetails_DblClick(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_DblClickEvent) Handles GridDetails.DblClick
        If e.col <> COLSerial Or e.row < 1 Or Not (Optype = "New" Or Optype = "Edit") Then Exit Sub
        With GridDetails
            .Row = e.row : .Col = COLSerial
            If Trim(.CellTag) = "N" Then Exit Sub
            .Col = COLDesc
            If Val(.CellTag) = 0 Then Exit Sub
            TxtProduct.Text = .Text : TxtProduct.Tag = Val(.CellTag)
            .Col = COLSec_Qty : TxtQty.Text = .Text
        End With
        With Gridserial
            .MaxRows = 0
            For Each Serial As DataRow In serialdt.Select("ProductId = '" & Val(TxtProduct.Tag) & "'")
                .MaxRows += 1
                Serial_ToRow(.MaxRows, Serial("SerialId"), Serial("SerialNo"), Serial("Type"), YMDToDMY(Serial("SerialDate")), YMDToDMY(Serial("ExpiryDate")))
            Next
            .MaxRows += 1
        End With
        PanelSpread.Visible = True
        PanelSpread.BringToFront()
    End Sub

    ''' <summary>A serial in a row of the serial grid, ticked; its id and type kept in the cell tags.</summary>
    Private Sub Serial_ToRow(ByVal Row As Integer, ByVal SerialId As Object, ByVal SerialNo As Object, ByVal SerialType As Object, ByVal SerialDate As String, ByVal ExpiryDate As String)
        With Gridserial
            .Row = Row
            .Col = ColSel_S : .CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox : .Text = 1
            .Col = ColSLNo_S : .Text = Trim(SerialNo.ToString) : .CellTag = Val(SerialId.ToString)
            .Col = ColSLDt_S : .Text = SerialDate : .CellTag = Trim(SerialType.ToString)
            .Col = ColExpDt_S : .Text = ExpiryDate
        End With
    End Sub

    ''' <summary>A date as the serial table keeps it (yyyy-MM-dd) shown as dd/MM/yyyy, and back; blank stays blank.</summary>
    Private Function YMDToDMY(ByVal Value As Object) As String
        If IsDBNull(Value) OrElse Trim(Value.ToString) = "" Then Return ""
        Return Date.ParseExact(Trim(Value.ToString).Substring(0, 10), "yyyy-MM-dd", CultureInfo.InvariantCulture).ToString("dd/MM/yyyy")
    End Function

    Private Function DMYToYMD(ByVal Value As String) As String
        If Trim(Value) = "" Then Return ""
        Return Date.ParseExact(Trim(Value), "dd/MM/yyyy", CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")
    End Function

    ''' <summary>F2 lists the serials of the product in stock (ELMEVEX_serial_multi); those ticked are added to the grid.</summary>
    Private Sub Gridserial_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles Gridserial.KeyDownEvent
        If e.keyCode <> Keys.F2 Then Exit Sub
        Dim Getid As clsGblSearch.ELMEVEX_serial_multitype = New clsGblSearch().ELMEVEX_serial_multi("", " and D.ProductId=" & Val(TxtProduct.Tag) & " and H.CompanyId=" & Val(gblCompDet.CompanyId))
        If Not Getid.Ret Then Exit Sub
        With Gridserial
            For i As Integer = 0 To UBound(Getid.SerialId)
                Dim Row As Integer = 0
                For r As Integer = 1 To .MaxRows
                    .Row = r : .Col = ColSLNo_S
                    If Val(.CellTag) = Getid.SerialId(i) Then Row = -1 : Exit For
                    If Row = 0 And Trim(.Text) = "" Then Row = r
                Next
                If Row = -1 Then Continue For
                If Row = 0 Then .MaxRows += 1 : Row = .MaxRows
                Serial_ToRow(Row, Getid.SerialId(i), Getid.SerialNo(i), Getid.Type(i), Getid.SlDate(i), Getid.ExpDate(i))
            Next
            .MaxRows += 1
        End With
    End Sub

    ''' <summary>Enter past the last row gives a new row to key a serial in.</summary>
    Private Sub Gridserial_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles Gridserial.Advance
        If e.advanceNext And Gridserial.ActiveRow = Gridserial.MaxRows Then Gridserial.MaxRows += 1
    End Sub

    ''' <summary>
    ''' Keeps the ticked serials of the grid as the serials of the product (serialdt, saved with the bill: a serial of
    ''' the stock is linked to the bill, a new one is added with it) and shows them in the line.
    ''' </summary>
    Private Sub Buttonupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonupdate.Click
        For Each Old As DataRow In serialdt.Select("ProductId = '" & Val(TxtProduct.Tag) & "'")
            serialdt.Rows.Remove(Old)
        Next
        Dim SerialNos As New List(Of String)
        With Gridserial
            For r As Integer = 1 To .MaxRows
                .Row = r : .Col = ColSLNo_S
                Dim SerialNo As String = Trim(.Text)
                If SerialNo = "" Then Continue For
                .Col = ColSel_S
                If .CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox And Val(.Text) = 0 Then Continue For
                Dim Serial As DataRow = serialdt.NewRow
                .Col = ColSLNo_S : Serial("SerialId") = Val(.CellTag)
                Serial("ProductId") = Val(TxtProduct.Tag)
                Serial("SerialNo") = SerialNo
                Serial("BranchId") = Val(gblBranchId)
                .Col = ColSLDt_S : Serial("Type") = IIf(Trim(.CellTag) = "", "SB", Trim(.CellTag)) : Serial("SerialDate") = DMYToYMD(.Text)
                .Col = ColExpDt_S : Serial("ExpiryDate") = DMYToYMD(.Text)
                Serial("Sales_Bill_Id") = Val(TextboxBillNo.Tag)
                Serial("OpType") = "Edit"
                serialdt.Rows.Add(Serial)
                SerialNos.Add(SerialNo)
            Next
        End With
        With GridDetails
            For r As Integer = 1 To .MaxRows
                .Row = r : .Col = COLDesc
                If Val(.CellTag) = Val(TxtProduct.Tag) Then .Col = COLSerial : .Text = String.Join(",", SerialNos)
            Next
        End With
        PanelSpread.Visible = False
    End Sub

    Private Sub Btnclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclear.Click
        Gridserial.MaxRows = 0
        Gridserial.MaxRows = 1
    End Sub

    Private Sub Buttonexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonexit.Click
        PanelSpread.Visible = False
    End Sub

#End Region

End Class
End Namespace
