' Entry screen for purchase receipts. It takes a supplier, a warehouse and product lines, either
' typed one by one or pulled from the supplier's open purchase order lines. It saves header and
' lines as one XML document through POReceiptSave. Optype holds the mode: empty on the idle
' screen, "New" after Add, "Edit" after Edit; the supplier lookup and Save do nothing outside
' those two modes. Grid cells keep ids in CellTag next to the visible text, and Save reads them
' back column by column. After a save or a lookup, Receipt_Help reloads the header and
' Retrive_Edit supplies the lines and totals.
Namespace ELMEVEX
Partial Public Class FormPurchaseReceipt
    Inherits System.Windows.Forms.Form

#Region "Initialize"

    ''' <summary>
    ''' The company's settings this screen reads, the tax ledger file that Retrive_Edit looks the GST ledgers up in
    ''' (Taxledgetdetails.Xml, as the sales bill writes it), the states, then the idle screen.
    ''' </summary>
    Private Sub FormPurchaseReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Parameters are read per company and branch. The two below are upper-cased because they
        ' are later compared with "Y"; this one is only trimmed.
        ProductCodeRequired = Trim(gblParameterValue("ProductCodeRequired", gblCompDet.CompanyId, gblBranchId))
        AutoRoundOff_Reqd = UCase(Trim(gblParameterValue("AutoRoundOff_Reqd", gblCompDet.CompanyId, gblBranchId)))
        threedigit_req_in_PI_rate = UCase(Trim(gblParameterValue("threedigit_req_in_PI_rate", gblCompDet.CompanyId, gblBranchId)))
        WriteTaxLedgers()
        ' The state combo is bound only when the query returned a table. Otherwise it stays empty,
        ' and the supplier lookup checks Items.Count before it selects a state.
        StateDS = ModMain.FillDatasetFromQuery("select StateId,StateName,StateCode from StateMst order by StateName", {})
        If StateDS IsNot Nothing AndAlso StateDS.Tables.Count > 0 Then
            CmbState.DisplayMember = "StateName" : CmbState.ValueMember = "StateId" : CmbState.DataSource = StateDS.Tables(0)
        End If
        ClearText()
    End Sub

    ''' <summary>The idle screen: all cleared, the receipt number left open to look a saved receipt up.</summary>
    Private Sub ClearText()
        ' An empty Optype blocks the supplier lookup and Save until Add or Edit is pressed.
        Optype = ""
        Amened = "N"
        TextboxGRNo.Text = "" : TextboxGRNo.Tag = ""
        DTGRDate.Value = Today
        TextBoxsupplierName.Text = "" : TextBoxsupplierName.Tag = ""
        TextBoxDCNo.Text = ""
        DTDCDate.Value = Today
        txtStateCode.Text = "" : txtRegType.Text = ""
        ' Index 0 is "Receipt Against PO", as Receipt_Help maps it, so a cleared screen defaults
        ' to the other type, where the PO column help is off.
        CmbType.SelectedIndex = 1
        TxtWarehouse.Text = "" : TxtWarehouse.Tag = ""
        TextBoxRemark.Text = ""
        txtExRate.Text = "" : txtExRate.Tag = ""
        RbtLocal.Checked = True
        ' Rounding starts ticked only when the AutoRoundOff_Reqd parameter is "Y".
        CheckBoxRoundoff.Checked = (AutoRoundOff_Reqd = "Y")
        CmbRoundoff.SelectedIndex = 0
        For Each Box In {TextBoxTotalAmount, TextBoxDiscount, txtExcise, txtCGSTAmt, txtSGSTAmt, txtIGSTAmt, TextBoxCstAmount, txtLandingCost, TextBoxNetAmount,
                         txtRoundAmt, txtTotalQty, txtAmtAED, txtDiscAED, txtVatAED, txtNetAED}
            Box.Text = ""
        Next
        LabelPaymentCaption.Visible = False
        ' Setting zero rows first clears every cell, and the second call leaves one blank line for
        ' entry.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        ' Each entry is "column:caption", split on the colon into the header cell of row 0. For
        ' example, "1:Sel" puts "Sel" over column 1. Columns not listed keep whatever header they
        ' already have.
        For Each H In {COLSel & ":Sel", COLPur_No & ":Pur No", COLPONO & ":PO No", COLCategory & ":Category", COLItemCode & ":Item Code", COLProduct & ":Product",
                       ColActUOM & ":Act Unit", COLUnit & ":Unit", ColActQuantity & ":Qty", ColActRate & ":Rate", COLGSTPer & ":GST %", COLOrderQunatity & ":Order Qty",
                       COLReceivedQunatity & ":Received Qty", COLBalanceQunatity & ":Balance Qty", COLAmount & ":Amount"}
            GridDetails.SetText(Val(H.Split(":"c)(0)), 0, H.Split(":"c)(1))
        Next
        ToolbarWhenLoad(tbrGeneral)
        ' Inputs are locked, but the receipt number stays open so a saved receipt can be looked up
        ' with Help.
        Enable_Disable_Controls(False)
        TextboxGRNo.Enabled = True
    End Sub

#End Region

#Region "Toolbar and form events"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' The toolbar button's Tag string picks the action.
        Select Case e.Button.Tag
            Case "Add"
                ' The screen is cleared before it is unlocked. The receipt number is locked
                ' because Save takes it from what POReceiptSave returns.
                ClearText()
                Enable_Disable_Controls(True)
                TextboxGRNo.Enabled = False
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                ' The base currency, as the receipt helps join the receipt to its currency.
                Dim ds As DataSet = ModMain.FillDatasetFromQuery("select CurrencyId,EXCHANGE_RATE from CurrencyMaster where BaseCurrency='Y' order by CurrencyId", {})
                ' The first base currency by id is used; if there is none, both fields stay empty
                ' and Save sends 0 for them.
                If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    txtExRate.Tag = Val(ds.Tables(0).Rows(0)("CurrencyId")) : txtExRate.Text = Val(ds.Tables(0).Rows(0)("EXCHANGE_RATE"))
                End If
                TextBoxsupplierName.Focus()
            Case "Edit"
                ' Edit keeps the loaded receipt on screen and only unlocks it.
                Optype = "Edit"
                Enable_Disable_Controls(True)
                TextboxGRNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' The receipt id comes from the tag set by Receipt_Help. A non-empty reply is
                ' shown as the reason, and the screen is kept.
                Dim Result As String = New WovenServ.WovenService().POReceiptDelete(Val(TextboxGRNo.Tag))
                If Trim(Result) <> "" Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                ClearText()
            Case "Save"
                Save()
            Case "Mode"
                ' After confirmation, any unsaved input is dropped and the idle screen returns.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ClearText()
            Case "Help"
                Receipt_Help()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub FormPurchaseReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormPurchaseReceipt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which goes through the FormClosing handler above.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormPurchaseReceipt_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub FormPurchaseReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    ''' <summary>The supplier (a Sundry Creditors ledger of the company): its ids, GST registration and state.</summary>
    Private Sub TextBoxsupplierName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxsupplierName.KeyDown
        ' Only F2 or Enter start the lookup, and only in New or Edit mode.
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        ' The typed text seeds the search, and the filter keeps active Sundry Creditors of the
        ' current company.
        Dim Supplier As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxsupplierName.Text), " and tc.Active = 'Y' and GroupName = 'Sundry Creditors' and (tc.Company_Id =" & Val(gblCompId) & ") ", "")
        If Not Supplier.Ret Then Exit Sub
        TextBoxsupplierName.Text = Trim(Supplier.Customer_Name) : TextBoxsupplierName.Tag = Val(Supplier.Customer_Id)
        txtRegType.Text = Trim(Supplier.RegType)
        txtStateCode.Text = Trim(Supplier.StateCode)
        ' The state is chosen by id only when the combo has been bound.
        If CmbState.Items.Count > 0 Then CmbState.SelectedValue = Val(Supplier.StateId)
        ' Totals are worked out again once a supplier is picked.
        GridCalculation(1)
    End Sub

    Private Sub TxtWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWarehouse.KeyDown
        ' Unlike the supplier lookup, the warehouse lookup works in any mode.
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_WarehouseType = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(TxtWarehouse.Text), " and TBM.Company_Id=" & Val(gblCompId))
        If Not GetId.Ret Then Exit Sub
        TxtWarehouse.Text = Trim(GetId.Warehouse_Name)
        TxtWarehouse.Tag = Val(GetId.Warehouse_Id)
    End Sub

    ''' <summary>
    ''' Enter or F2 in the product column picks the product of a line (its category, units, purchase rate and GST split), in the
    ''' PO column of a receipt against PO the supplier's open orders (PO_Help); every key spreads the actual quantity
    ''' into the primary and secondary columns and totals the receipt.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        With GridDetails
            ' The PO help opens only in the PO column and only for the "Receipt Against PO" type
            ' (index 0).
            If (e.keyCode = Keys.F2 Or e.keyCode = Keys.Return) And .ActiveCol = COLPONO And CmbType.SelectedIndex = 0 Then PO_Help()
            If (e.keyCode = Keys.F2 Or e.keyCode = Keys.Return) And .ActiveCol = COLProduct Then
                ' Row and Col must be set before Text is read, because the grid reads the current
                ' cell.
                .Row = .ActiveRow : .Col = COLProduct
                Dim GetId As clsGblSearch.ELMEVEX_ProductDetailsType = New clsGblSearch().ELMEVEX_ProductDetailsHelp_Stock(Trim(.Text), " and V.CompanyId=" & Val(gblCompId))
                ' A cancelled lookup leaves the row unchanged and also skips the quantity
                ' spreading and totals below.
                If Not GetId.Ret Then Exit Sub
                ' The new line is ticked.
                .Col = COLSel : .Text = "1"
                .Col = COLCategory : .Text = GetId.Category_Description : .CellTag = GetId.Category_Id
                .Col = COLItemCode : .Text = GetId.ItemCode
                .Col = COLProduct : .Text = GetId.Product_Details_Description : .CellTag = GetId.Product_Details_Id
                ' The actual unit and the unit both start as the product's own unit of measure.
                .Col = ColActUOM : .Text = GetId.UOM_Description : .CellTag = GetId.UOM_Id
                .Col = COLUnit : .Text = GetId.UOM_Description : .CellTag = GetId.UOM_Id
                .Col = ColActRate : .Text = Format(Val(GetId.Purchase_Rate), Gen_Roundoff_Format)
                .Col = COLGSTPer : .Text = Format(Val(GetId.Tax_Percentage), Gen_Roundoff_Format)
                ' This runs after the GST % cell has been filled for the row.
                GST_Split(.Row)
                ' The cursor moves to the quantity cell, ready for entry.
                .SetActiveCell(ColActQuantity, .Row)
            End If
            ' This runs on every key, not only F2 or Enter, so the spread quantities keep up with
            ' typing.
            Spread_Quantities()
        End With
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    ''' <summary>
    ''' Lists the open lines of the supplier's orders picked in the PO help: ordered, already received, still to come
    ''' (taken as the quantity received), the order's rate and its GST split; the PO line's id goes in the rate cell's tag.
    ''' </summary>
    Private Sub PO_Help()
        ' A supplier is needed because the PO help filters orders by supplier id.
        If Val(TextBoxsupplierName.Tag) = 0 Then MsgBox("Please Select Supplier", MsgBoxStyle.Information, Me.Text) : Exit Sub
        ' Several orders can be picked, and their ids are joined with commas below.
        Dim GetPO As clsGblSearch.ELMEVEX_ReceiptMultiPOType = New clsGblSearch().ELMEVEX_ReceiptMultiPO_Help("", " and PH.Supplier_Id=" & Val(TextBoxsupplierName.Tag) & " and PH.Company_Id=" & Val(gblCompId))
        If Not GetPO.Ret Then Exit Sub
        ' Commas are wrapped around both the id and the list so only whole ids match. The list
        ' "12,7" becomes ",12,7,": id 7 finds ",7,", while id 2 looks for ",2," and finds nothing.
        ' Only lines still owed, with ordered greater than received, are returned.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select PH.PO_Id,PH.PO_No,PD.PO_Detail_Id,P.Category_Id,P.Category_Description,P.ItemCode,PD.Product_Details_Id,P.Product_Details_Description," &
            "PD.UOM_Id,P.UOM_Description,PD.Order_Quantity,PD.Update_Receipt_Quantity,PD.Rate,PD.GSTPer,PD.Discount_Percentage from ELMEVEX_PO_Header as PH inner join ELMEVEX_PO_Detail as PD on PD.PO_Id=PH.PO_Id" &
            " inner join ELMEVEX_View_Product_Details_Master as P on P.Product_Details_Id=PD.Product_Details_Id where position(',' || PH.PO_Id::text || ',' in ',' || @PO_Ids || ',') > 0" &
            " and PD.Order_Quantity > PD.Update_Receipt_Quantity order by PH.PO_Id,PD.PO_Detail_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@PO_Ids", .DbType = WovenServ.DbType.String, .Value = String.Join(",", GetPO.PO_ID)}})
        ' If there is no result table the grid is left alone. An empty table clears the grid down
        ' to one blank line, because of Math.Max below.
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        With GridDetails
            ' Picked PO lines replace every line already in the grid.
            .MaxRows = 0
            .MaxRows = Math.Max(1, ds.Tables(0).Rows.Count)
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim r As DataRow = ds.Tables(0).Rows(i)
                .Row = i + 1
                .Col = COLSel : .Text = "1"
                ' The PO number is shown through Val, and the order id is kept in the tag.
                .Col = COLPONO : .Text = Val(r("PO_No")) : .CellTag = Val(r("PO_Id"))
                .Col = COLCategory : .Text = Trim(r("Category_Description").ToString) : .CellTag = Val(r("Category_Id"))
                .Col = COLItemCode : .Text = Trim(r("ItemCode").ToString)
                .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Details_Id"))
                .Col = ColActUOM : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id"))
                .Col = COLUnit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id"))
                ' The PO line id rides in this cell's tag, and Save sends it as PO_Detail_Id.
                ' Typed lines never fill this cell, so they send 0 and count as lines without a
                ' PO.
                .Col = COLRate : .Text = Format(Val(r("Rate")), Gen_Roundoff_Format) : .CellTag = Val(r("PO_Detail_Id"))
                .Col = ColActRate : .Text = Format(Val(r("Rate")), Gen_Roundoff_Format)
                .Col = COLGSTPer : .Text = Val(r("GSTPer"))
                GST_Split(i + 1)
                .Col = COLDiscountPer : .Text = Val(r("Discount_Percentage"))
                .Col = COLOrderQunatity : .Text = Format(Val(r("Order_Quantity")), Gen_Roundoff_Format)
                .Col = COLAlreadyReceivedQunatity : .Text = Format(Val(r("Update_Receipt_Quantity")), Gen_Roundoff_Format)
                ' The quantity received defaults to what is still owed: 100 ordered and 30 already
                ' received gives 70.
                .Col = ColActQuantity : .Text = Format(Val(r("Order_Quantity")) - Val(r("Update_Receipt_Quantity")), Gen_Roundoff_Format)
            Next
        End With
    End Sub

#End Region

#Region "Save, find"

    ''' <summary>The actual quantity of each line with a product spread into its received (primary) and secondary quantity.</summary>
    Private Sub Spread_Quantities()
        ' Only rows with a product id are spread; blank lines are skipped.
        For IntRow As Integer = 1 To GridDetails.MaxRows
            GridDetails.Row = IntRow : GridDetails.Col = COLProduct
            If Val(GridDetails.CellTag) <> 0 Then CalculationPrimarySec(ColActQuantity, IntRow)
        Next
    End Sub

    ''' <summary>
    ''' Stores the receipt (ELMEVEX_PURCHASE_RECEIPT_HEADER) and its lines (ELMEVEX_PURCHASE_RECEIPT_DETAIL) through
    ''' POReceiptSave; the lines bring the goods into the receipt's warehouse (and count as received on their PO lines).
    ''' Refused: no supplier, no warehouse, no line, more than a PO line still awaits.
    ''' </summary>
    Private Sub Save()
        ' Save does nothing unless Add or Edit was pressed.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        If Val(TextBoxsupplierName.Tag) = 0 Then MsgBox("Please Select Supplier", MsgBoxStyle.Information, Me.Text) : TextBoxsupplierName.Focus() : Exit Sub
        If Val(TxtWarehouse.Tag) = 0 Then MsgBox("Please Select Warehouse", MsgBoxStyle.Information, Me.Text) : TxtWarehouse.Focus() : Exit Sub
        ' Quantities and totals are recomputed first, so the saved figures match the grid.
        Spread_Quantities()
        GridCalculation(1)
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("ELMEVEX_PURCHASE_RECEIPT_HEADER")
        ' Each entry is "name:Type", and a name without a colon becomes a String column. For
        ' example, "Total_Amount:Double" gives System.Double, and "DC_No" gives System.String.
        For Each Col As String In {"PO_Receipt_Id:Int64", "PO_Receipt_No:Int64", "PO_Receipt_Date", "DC_No", "DC_Date", "Supplier_Id:Int64", "GRNType", "POType",
                "Remarks", "Total_Amount:Double", "Discount_Amount:Double", "ExciseAmt:Double", "VAT_Amount:Double", "SGSTAmt:Double", "IGSTAmt:Double",
                "CST_Amount:Double", "LandingCost:Double", "RoundOff", "RoundOffAmt:Double", "Round_off_status", "Net_Amount:Double", "CURRENCY_ID:Int64",
                "EXCHANGE_RATE:Double", "Total_Amount_AED:Double", "Discount_Amount_AED:Double", "VAT_Amount_AED:Double", "Net_Amount_AED:Double",
                "StateId:Int64", "StateCode", "Warehouse_Id:Int64", "Branch_Id:Int64", "Company_Id:Int64", "Fiscal_Year", "Created_By:Int64", "Created_On", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' On a new receipt the tag is empty and Val gives 0; after a lookup it holds the receipt's
        ' id.
        row("PO_Receipt_Id") = Val(TextboxGRNo.Tag)
        row("PO_Receipt_No") = Val(TextboxGRNo.Text)
        ' Dates are sent as text through DtToYMD.
        row("PO_Receipt_Date") = DtToYMD(DTGRDate.Value)
        row("DC_No") = Trim(TextBoxDCNo.Text)
        row("DC_Date") = DtToYMD(DTDCDate.Value)
        row("Supplier_Id") = Val(TextBoxsupplierName.Tag)
        row("GRNType") = CmbType.Text
        row("POType") = IIf(RbtImport.Checked, "Import", "Local")
        row("Remarks") = Trim(TextBoxRemark.Text)
        row("Total_Amount") = Val(TextBoxTotalAmount.Text)
        row("Discount_Amount") = Val(TextBoxDiscount.Text)
        row("ExciseAmt") = Val(txtExcise.Text)
        ' The CGST total is stored in the VAT_Amount column, just as the line's CGST % goes into
        ' VAT_Percentage further down.
        row("VAT_Amount") = Val(txtCGSTAmt.Text)
        row("SGSTAmt") = Val(txtSGSTAmt.Text)
        row("IGSTAmt") = Val(txtIGSTAmt.Text)
        row("CST_Amount") = Val(TextBoxCstAmount.Text)
        row("LandingCost") = Val(txtLandingCost.Text)
        ' Index 1 means the round-off is subtracted; anything else is sent as "+".
        row("RoundOff") = IIf(CmbRoundoff.SelectedIndex = 1, "-", "+")
        row("RoundOffAmt") = Val(txtRoundAmt.Text)
        row("Round_off_status") = IIf(CheckBoxRoundoff.Checked, "Y", "N")
        row("Net_Amount") = Val(TextBoxNetAmount.Text)
        row("CURRENCY_ID") = Val(txtExRate.Tag)
        row("EXCHANGE_RATE") = Val(txtExRate.Text)
        row("Total_Amount_AED") = Val(txtAmtAED.Text)
        row("Discount_Amount_AED") = Val(txtDiscAED.Text)
        row("VAT_Amount_AED") = Val(txtVatAED.Text)
        row("Net_Amount_AED") = Val(txtNetAED.Text)
        row("StateId") = Val(CmbState.SelectedValue)
        row("StateCode") = Trim(txtStateCode.Text)
        row("Warehouse_Id") = Val(TxtWarehouse.Tag)
        row("Branch_Id") = Val(gblBranchId)
        row("Company_Id") = Val(gblCompId)
        row("Fiscal_Year") = gblFiscalYear
        row("Created_By") = gblUserId
        row("Created_On") = DtToYMD(Today)
        ' OpType tells the service whether this is a new receipt or an edit.
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_PURCHASE_RECEIPT_DETAIL")
        For Each Col As String In {"PO_Receipt_Detail_Id:Int64", "PO_Receipt_Id:Int64", "PO_Id:Int64", "PO_Detail_Id:Int64", "Category_Id:Int64", "Product_Details_Id:Int64",
                "OtherDesc", "UOM_Id:Int64", "Snd_UomId:Int64", "Act_UOM:Int64", "ConQty:Double", "Order_Quantity:Double", "Act_Qty:Double", "Received_Quantity:Double",
                "Snd_RQty:Double", "Act_Rate:Double", "Purchase_Rate:Double", "Snd_Rate:Double", "RateinAED:Double", "Discount_Percentage:Double", "DiscAmt:Double",
                "GSTPer:Double", "VAT_Percentage:Double", "SGSTPer:Double", "IGSTPer:Double", "Amount:Double", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLProduct
                ' Lines without a product id are not sent.
                If Val(.CellTag) = 0 Then Continue For
                row = Dt.NewRow
                ' Every line goes with detail id 0 and OpType "New", in Edit mode too.
                row("PO_Receipt_Detail_Id") = 0
                row("PO_Receipt_Id") = Val(TextboxGRNo.Tag)
                row("Product_Details_Id") = Val(.CellTag)
                ' The tag holds the PO line id, and the text holds the rate typed against it.
                .Col = COLRate : row("PO_Detail_Id") = Val(.CellTag) : row("Purchase_Rate") = Val(.Text)
                .Col = COLCategory : row("Category_Id") = Val(.CellTag)
                .Col = COLOtherDesc : row("OtherDesc") = Trim(.Text)
                .Col = COLUnit : row("UOM_Id") = Val(.CellTag)
                .Col = COLS_Unit : row("Snd_UomId") = Val(.CellTag)
                .Col = ColActUOM : row("Act_UOM") = Val(.CellTag)
                ' This cell carries the conversion quantity in its tag and the secondary rate as
                ' its text.
                .Col = COLS_Rate : row("ConQty") = Val(.CellTag) : row("Snd_Rate") = Val(.Text)
                .Col = COLOrderQunatity : row("Order_Quantity") = Val(.Text)
                .Col = ColActQuantity : row("Act_Qty") = Val(.Text)
                .Col = COLReceivedQunatity : row("Received_Quantity") = Val(.Text)
                .Col = COLS_ReceivedQunatity : row("Snd_RQty") = Val(.Text)
                .Col = ColActRate : row("Act_Rate") = Val(.Text)
                ' A rate entered in the primary unit is the purchase rate itself.
                If Val(row("Purchase_Rate")) = 0 Then row("Purchase_Rate") = row("Act_Rate")
                .Col = COLRateinAED : row("RateinAED") = Val(.Text)
                .Col = COLDiscountPer : row("Discount_Percentage") = Val(.Text)
                .Col = COLDiscAmt : row("DiscAmt") = Val(.Text)
                .Col = COLGSTPer : row("GSTPer") = Val(.Text)
                .Col = COLCGSTPer : row("VAT_Percentage") = Val(.Text)
                .Col = COLSGSTPer : row("SGSTPer") = Val(.Text)
                .Col = COLIGSTPer : row("IGSTPer") = Val(.Text)
                .Col = COLAmount : row("Amount") = Val(.Text)
                row("OpType") = "New"
                ' One line with no received quantity aborts the whole save before anything is
                ' sent.
                If Val(row("Received_Quantity")) <= 0 Then MsgBox("Please Enter the Received Qty", MsgBoxStyle.Information, Me.Text) : Exit Sub
                .Col = COLPONO : row("PO_Id") = Val(.CellTag)
                .Col = COLBalanceQunatity
                ' The balance check applies only to lines tied to a PO line; a negative balance
                ' cell aborts the save.
                If Val(row("PO_Detail_Id")) <> 0 And Val(.Text) < 0 Then MsgBox("Received Qty Exceeds PO Balance Qty", MsgBoxStyle.Information, Me.Text) : Exit Sub
                Dt.Rows.Add(row)
            Next
        End With
        ' The save stops when no line has a product.
        If Dt.Rows.Count = 0 Then MsgBox("Please Enter the Product Details", MsgBoxStyle.Information, Me.Text) : Exit Sub
        MyDataSet.Tables.Add(Dt)

        Dim xmlDoc As New Xml.XmlDocument
        ' GetXml gives one element per row, named after its table, under the DataSet element.
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().POReceiptSave(xmlDoc.DocumentElement, "")
        ' A reply whose value is 0 is treated as an error text and shown as it is.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Optype = ""
        ' The returned value is shown as the receipt number and passed to Receipt_Help as the
        ' receipt id, which reloads the saved receipt.
        TextboxGRNo.Text = Val(Result)
        Receipt_Help(Val(Result))
    End Sub

    ''' <summary>
    ''' Finds a receipt of this company by the item receipt help (or by its id after a save) and shows its header; its
    ''' lines and totals come from Retrive_Edit.
    ''' </summary>
    Private Sub Receipt_Help(Optional ByVal ReceiptId As Long = 0)
        ' With no id given, the typed number seeds the search. With an id, the search text is
        ' empty and the filter narrows to that receipt.
        Dim GetId As clsGblSearch.ELMEVEX_POReceiptType = New clsGblSearch().ELMEVEX_POReceiptHelp(IIf(ReceiptId = 0, Trim(TextboxGRNo.Text), ""),
            " and PRH.Company_Id=" & Val(gblCompId) & IIf(ReceiptId = 0, "", " and PRH.PO_Receipt_Id=" & ReceiptId))
        If Not GetId.Ret Then Exit Sub
        ' Clearing also empties Optype, so the loaded receipt stays locked until Edit is pressed.
        ClearText()
        TextboxGRNo.Tag = GetId.PO_Receipt_Id : TextboxGRNo.Text = GetId.PO_Receipt_No
        ' Dates arrive as dd/MM/yyyy text, and ParseExact throws on any other form. An empty DC
        ' date leaves today's date in place.
        DTGRDate.Value = DateTime.ParseExact(GetId.PO_Receipt_Date, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        TextBoxDCNo.Text = GetId.DC_No
        If GetId.DC_Date <> "" Then DTDCDate.Value = DateTime.ParseExact(GetId.DC_Date, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        TextBoxsupplierName.Text = GetId.Supplier_Name : TextBoxsupplierName.Tag = GetId.Supplier_Id
        txtRegType.Text = GetId.Registertype
        ' Only the exact text "Receipt Against PO" selects index 0; any other type selects index
        ' 1.
        CmbType.SelectedIndex = IIf(GetId.GRNType = "Receipt Against PO", 0, 1)
        TxtWarehouse.Text = GetId.WarehouseName : TxtWarehouse.Tag = GetId.WarehouseID
        TextBoxRemark.Text = GetId.Remarks
        txtExRate.Tag = GetId.CURRENCY_ID : txtExRate.Text = GetId.EXCHANGE_RATE
        If GetId.POType = "Import" Then RbtImport.Checked = True Else RbtLocal.Checked = True
        CheckBoxRoundoff.Checked = (GetId.Roundoffstatus = "Y")
        CmbRoundoff.SelectedIndex = IIf(GetId.Roundoff = "-", 1, 0)
        txtRoundAmt.Text = GetId.RoundAmt
        txtLandingCost.Text = GetId.LandingCost
        ToolbarWhenEditOrDelete(tbrGeneral)
        ' Retrive_Edit fills in the lines and totals that this header lookup does not supply.
        Retrive_Edit()
    End Sub

#End Region

End Class
End Namespace
