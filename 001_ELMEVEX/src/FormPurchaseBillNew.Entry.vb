' Runs the purchase bill screen. Load reads the company or branch parameter row into the flags
' that the rest of the class tests. The toolbar, or its Alt keys, moves the screen between display
' mode (Optype "") and entry (Optype "New" or "Edit"). PurchaseBill_Help and Retrive_Edit bring a
' saved bill back onto the screen, while Save and Print_Bill send the bill on screen to the server
' or to the report viewer. Picked values are kept as ids in the Tag of their box and in the
' CellTag of grid cells, and Save reads the ids from there. Several handlers do nothing outside
' entry mode, and totals are redone through GridCalculation when a box that feeds them changes.
Imports System.Globalization
Imports Microsoft.Reporting.WinForms

Namespace ELMEVEX
Partial Public Class FormPurchaseBillNew
    Inherits System.Windows.Forms.Form

#Region "Load"

    ''' <summary>
    ''' Reads the company and branch parameters the screen works by, writes the tax ledger file that
    ''' the product help reads (Taxledgetdetails.Xml), and shows the idle screen.
    ''' </summary>
    Private Sub FormPurchaseBillNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stays Nothing when no parameter row exists; every parameter below then reads as "".
        Dim Param As DataRow = Nothing
        ' The branch's own row is chosen over the company-wide row (Branch_ID 0) because the
        ' descending order puts it first; for branch 3 with rows for 3 and 0, the row for 3 is
        ' used.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("Select * From ELMEVEX_PARAMETERS_MST Where Company_Id=@Company_Id And Branch_ID In (@Branch_ID,0) Order By Branch_ID Desc", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_ID", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)}})
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then Param = ds.Tables(0).Rows(0)
        ' A parameter the table does not hold reads as "".
        Dim P = Function(Name As String) As String
                    If Param Is Nothing OrElse Not Param.Table.Columns.Contains(Name) Then Return ""
                    Return Trim(Param(Name).ToString)
                End Function
        ' These flags are uppercased so that a stored "y" matches the tests for "Y";
        ' ProductCodeRequired and OtherDescRequiredForPrint are kept exactly as stored.
        WithInv = UCase(P("With_Inventory"))
        ProductCodeRequired = P("ProductCodeRequired")
        OtherDescRequiredForPrint = P("OtherDescRequiredForPrint")
        DupProduct = UCase(P("DupProduct"))
        AllowPurPrice = UCase(P("AllowPurPrice"))
        AllowSalesPrice = UCase(P("AllowSalesPrice"))
        AllowPurAprv = UCase(P("AllowPurAprv"))
        AutoRoundOff_Reqd = UCase(P("AutoRoundOff_Reqd"))
        threedigit_req_in_PI_rate = UCase(P("threedigit_req_in_PI_rate"))
        Cursorfocusdirecttoinvoice = UCase(P("Cursorfocusdirecttoinvoice"))
        PINo_Manual_Required = UCase(P("PINo_Manual_Required"))
        DefaultNewmode = UCase(P("DefaultNewmode"))
        ' Val turns an empty or non-numeric value into 0, and 0 skips the round-off ledger lookup
        ' below.
        Roundoffid = Val(P("RoundOffId"))
        ' The file is written before Init and before any bill is looked up, so the product help
        ' can read it from the start.
        WriteTaxLedgers()
        If Roundoffid <> 0 Then getRoundofldgr()
        Init()
        Hide_PO()
        ' Opened from a register's row (FormItemDetails): the bill whose id it put in RPurBillId.
        If Trim(CStr(Me.Tag)) = "PurchaseRegister" AndAlso RPurBillId > 0 Then PurchaseBill_Help(RPurBillId)
    End Sub

#End Region

#Region "ToolBar"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Buttons are told apart by their Tag string; a Tag not listed here does nothing.
        Select Case e.Button.Tag
            Case "Add"
                ' A new bill always starts on the logged-in branch, and Optype "New" is the value
                ' the entry-only handlers check for.
                ClearText()
                Optype = "New"
                Header_WithOut_ReadOnly()
                ToolbarWhenAdd(tbrGeneral)
                txtBranch.Text = gblBranchDet.Branch_Name
                txtBranch.Tag = gblBranchId
                CurrencyLoad(0)
                txtLedgerName.Focus()

            Case "Edit"
                ' Edit keeps the boxes and Tags of the bill on screen; Save then sends
                ' txtPurNo.Tag as the PurId, so the bill is saved as that bill.
                Optype = "Edit"
                Header_WithOut_ReadOnly()
                ToolbarWhenAdd(tbrGeneral)

            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' The service answers "" on success; any other text is its reason for refusing and
                ' is shown as is, with the screen left unchanged.
                Dim Ret As String = New WovenServ.WovenService().PurchaseBillDelete(Val(txtPurNo.Tag))
                If Trim(Ret) <> "" Then
                    MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()

            Case "Save"
                Save()

            Case "Mode"
                ' Asks before discarding what was typed.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()

            Case "Exit"
                Me.Close()

            Case "Help"
                PurchaseBill_Help()

            Case "Print"
                ' Nothing prints until a bill has been saved or looked up, because the id comes
                ' from txtPurNo.Tag.
                If Val(txtPurNo.Tag) = 0 Then Exit Sub
                If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Print_Bill(Val(txtPurNo.Tag))
        End Select
    End Sub

    ''' <summary>
    ''' The Alt keys press the toolbar's buttons by position: N New, E Edit, D Delete, S Save, C Cancel,
    ''' X Exit, H Search, P Print.
    ''' </summary>
    Private Sub tbrGeneral_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbrGeneral.KeyDown
        If Not e.Alt Then Exit Sub
        ' Keys.None fills positions 3 and 6, which no letter reaches, so each letter's index
        ' matches its button's position; Alt+S finds index 4 and presses Buttons(4).
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.None, Keys.S, Keys.C, Keys.None, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        ' Hidden buttons are skipped, so a key cannot reach an action the current mode has hidden.
        If Index >= 0 AndAlso tbrGeneral.Buttons(Index).Visible Then tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
    End Sub

    Private Sub tbrGeneral_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbrGeneral.KeyUp

    End Sub

#End Region

#Region "Helps"

    Private Sub txtLedgerName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLedgerName.KeyDown
        ' The supplier can be changed only while a bill is being entered.
        If (Optype = "New" Or Optype = "Edit") And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then Supplier_Help()
    End Sub

    Private Sub TxtWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWarehouse.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        ' Warehouses are offered for the logged-in company (gblCompId), whatever the mode.
        Dim GetId As clsGblSearch.ELMEVEX_WarehouseType = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(TxtWarehouse.Text), " and TBM.Company_Id=" & Val(gblCompId))
        If Not GetId.Ret Then Exit Sub
        TxtWarehouse.Text = Trim(GetId.Warehouse_Name)
        TxtWarehouse.Tag = Val(GetId.Warehouse_Id)
    End Sub

    Private Sub txtPurNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPurNo.KeyDown
        ' The bill number opens the bill help only in display mode; while a bill is being entered,
        ' the box keeps what is typed.
        If Optype = "" And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then PurchaseBill_Help()
    End Sub

    ''' <summary>
    ''' F2 or Enter in the currency box of a bill being entered lists the active currencies; the one
    ''' picked comes with its exchange rate from the currency master, to be typed over where the bill
    ''' has another.
    ''' </summary>
    Private Sub txtCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyDown
        If (Optype <> "New" And Optype <> "Edit") Or (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_CurrencyType = New clsGblSearch().ELMEVEX_CurrencyHelp(Trim(txtCurrency.Text), " And Active = 1")
        If Not GetId.Ret Then Exit Sub
        txtCurrency.Text = Trim(GetId.Currency)
        txtCurrency.Tag = GetId.CurrencyId
        ' The rate is shown to two places, so 3.6725 becomes 3.67, and focus moves to it so it can
        ' be typed over.
        txtExRate.Text = Format(GetId.EXCHANGE_RATE, "0.00")
        txtExRate.Focus()
    End Sub

    ''' <summary>
    ''' Emptying a help box drops what was picked in it: the supplier (with its code), the warehouse,
    ''' the currency, and a bill looked up by its number while none is being entered.
    ''' </summary>
    Private Sub HelpBox_Emptied(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLedgerName.KeyUp, txtLedgerName.TextChanged, TxtWarehouse.KeyUp, TxtWarehouse.TextChanged, txtCurrency.KeyUp, txtCurrency.TextChanged, txtPurNo.KeyUp
        ' A box that still has text keeps its Tag, and so does the bill box while a bill is being
        ' entered; an edited bill keeps its id even if its number is erased.
        If Trim(sender.Text) <> "" Or (sender Is txtPurNo And Optype <> "") Then Exit Sub
        ' Save and the helps read ids from the Tags, so clearing the Tag is what makes an emptied
        ' box count as unpicked.
        sender.Tag = ""
        ' Save checks the supplier through TextBoxSupplierCode.Tag, so the code box is cleared
        ' along with the name.
        If sender Is txtLedgerName Then TextBoxSupplierCode.Text = "" : TextBoxSupplierCode.Tag = ""
    End Sub

    ''' <summary>
    ''' Enter in the supplier's invoice number and date and in the exchange rate moves on to the next box.
    ''' </summary>
    Private Sub EnterMovesOn(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPINo.KeyDown, dtPIdate.KeyDown, txtExRate.KeyDown
        ' Moves forward in tab order, stopping only at tab stops, going into nested containers and
        ' wrapping past the last control.
        If e.KeyCode = Keys.Return Then Me.SelectNextControl(sender, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Enter on the bill type goes to the grid's last row, in the column that the type takes its lines
    ''' from: the item code, the PO number or the receipt number.
    ''' </summary>
    Private Sub CmbType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyDown
        If e.KeyCode <> Keys.Return Or CmbType.SelectedIndex < 0 Then Exit Sub
        ' Choose counts from 1, hence SelectedIndex + 1: index 0 gives the item code column, 1 the
        ' PO number and 2 the receipt number. After Retrive_Edit, the last row is the empty row
        ' left after the saved lines.
        GridDetails.SetActiveCell(Choose(CmbType.SelectedIndex + 1, COLItemCode, COLPONO, COLIRNo), GridDetails.MaxRows)
        GridDetails.Focus()
    End Sub

    Private Sub txtBranch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBranch.TextChanged

    End Sub

    Private Sub LabelPaymentCaption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelPaymentCaption.Click

    End Sub

    ''' <summary>
    ''' Looks up a saved bill of this company and branch and shows it: the header from the help,
    ''' the lines from USP_PurchaseBill_Retrive_Edit, the totals as saved.
    ''' </summary>
    Private Sub PurchaseBill_Help(Optional ByVal PurId As Long = 0)
        Dim Getid As clsGblSearch.ELMEVEX_PurchaseBillType
        Try
            ' With a PurId, the typed number is ignored and the search is narrowed to that one
            ' bill; without one, the typed number is the search text. In both cases, only bills of
            ' the current company and branch are offered.
            Getid = New clsGblSearch().ELMEVEX_PurchaseBillNewHelp(IIf(PurId = 0, Trim(txtPurNo.Text), ""), " and H.Company_Id=" & Val(gblCompDet.CompanyId) & " and H.Branch_Id=" & Val(gblBranchId) & IIf(PurId = 0, "", " and H.PurId=" & PurId))
            If Not Getid.Ret Then Exit Sub
            ' The screen is cleared only once a bill has been picked, so cancelling the help
            ' leaves the shown bill in place.
            ClearText()
            txtPurNo.Text = Getid.PurNo
            txtPurNo.Tag = Getid.PurId
            Me.PIId = Getid.PurId
            ' The help gives dates as dd/MM/yyyy text; ParseExact with the invariant culture reads
            ' them the same under any regional setting and throws into the Catch when the text has
            ' another form.
            dtPurDate.Value = Date.ParseExact(Trim(Getid.PurDate), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtPINo.Text = Getid.PurInvNo
            dtPIdate.Value = Date.ParseExact(Trim(Getid.PurInvDate), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtLedgerName.Text = Getid.Supplier_Name
            txtLedgerName.Tag = Getid.Supplier_Id
            TextBoxSupplierCode.Text = Getid.Supplier_Code
            ' The code box's Tag holds the same supplier id, and that is the id Save checks and
            ' sends.
            TextBoxSupplierCode.Tag = Getid.Supplier_Id
            TextBoxRemark.Text = Getid.Remarks
            txtCurrency.Text = Getid.Currency
            txtCurrency.Tag = Getid.CurrencyId
            txtExRate.Text = Format(Getid.EXCHANGE_RATE, "0.00")
            txtBranch.Text = Getid.Branch_Name
            txtBranch.Tag = Getid.Branch_Id
            TxtWarehouse.Text = Getid.WarehouseName
            TxtWarehouse.Tag = Getid.WarehouseID
            ' A bill type that is not in the list is not forced in, so the combo keeps its current
            ' value.
            If CmbType.Items.Contains(Getid.BillType) Then CmbType.Text = Getid.BillType
            ComboBoxPayMode.Text = Getid.PayMode
            RbtImport.Checked = (Getid.PBType = "Import")
            ' Any type other than "Import" shows as local.
            RbtLocal.Checked = (Getid.PBType <> "Import")
            txtBillDisc.Text = Format(Getid.BillDisc, Gen_Roundoff_Format)
            ' Selecting by value needs the state list to be loaded, so it is skipped when the list
            ' is empty.
            If CmbState.Items.Count > 0 Then CmbState.SelectedValue = CStr(Getid.StateId)
            txtStateCode.Text = Getid.StateCode
            txtRegType.Text = Getid.RegisterType
            ' A stored "-" selects the second sign in the list; anything else selects the first.
            CmbRoundoff.SelectedIndex = IIf(Trim(Getid.Roundoff) = "-", 1, 0)
            txtRoundAmt.Text = Format(Getid.RoundoffAmt, Gen_Roundoff_Format)
            CheckBoxRoundoff.Checked = (Getid.Roundoffstatus = "Y")
            TextBoxFreightCharge.Text = Format(Getid.Total_FreightCharges, Gen_Roundoff_Format)
            txtLandingCost.Text = Format(Getid.LandingCost, Gen_Roundoff_Format)
            ' The lines are loaded before the totals boxes are set, so the saved totals set below
            ' are what stay on screen.
            Retrive_Edit(Getid.PurId)
            txtGrossAmt.Text = Format(Getid.Total_Amount, Gen_Roundoff_Format)
            txtDiscAmt.Text = Format(Getid.DiscAmt, Gen_Roundoff_Format)
            txtCGSTAmt.Text = Format(Getid.VatAmt, Gen_Roundoff_Format)
            txtSGSTAmt.Text = Format(Getid.SGSTAmt, Gen_Roundoff_Format)
            txtIGSTAmt.Text = Format(Getid.IGSTAmt, Gen_Roundoff_Format)
            txtExciseAmt.Text = Format(Getid.ExciseAmt, Gen_Roundoff_Format)
            txtNetAmt.Text = Format(Getid.NetAmt, Gen_Roundoff_Format)
            txtAmtAED.Text = Format(Getid.Total_Amount_AED, Gen_Roundoff_Format)
            txtDiscAED.Text = Format(Getid.Discount_Amount_AED, Gen_Roundoff_Format)
            txtVatAED.Text = Format(Getid.VAT_Amount_AED, Gen_Roundoff_Format)
            txtNetAED.Text = Format(Getid.Net_Amount_AED, Gen_Roundoff_Format)
            ' Each label shows only when its saved amount is not zero.
            LabelPaymentCaption.Visible = (Getid.Update_Bill_Amount <> 0)
            LabelDebitRaised.Visible = (Getid.Update_Debit_Note_Amount <> 0)
            Header_WithReadOnly()
            ToolbarWhenDisplay(tbrGeneral)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The saved lines (table 0) and other charges (table 1) of the bill, into the two grids.
    ''' </summary>
    Private Sub Retrive_Edit(ByVal PurId As Long)
        ' Table 0 holds the lines and table 1 the other charges; a result with no tables leaves
        ' both grids as they were.
        Dim Ds As DataSet = ModMain.FillDatasetFromProcedure("USP_PurchaseBill_Retrive_Edit", {New WovenServ.SqlParameter With {.ParameterName = "@PurId", .DbType = WovenServ.DbType.Int64, .Value = PurId}})
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Exit Sub
        With GridDetails
            ' One row more than the saved lines, which leaves an empty row at the end for a new
            ' line.
            .MaxRows = Ds.Tables(0).Rows.Count + 1
            For IntRow As Integer = 1 To Ds.Tables(0).Rows.Count
                Dim Dr As DataRow = Ds.Tables(0).Rows(IntRow - 1)
                ' Put writes the text and tag of one cell in the current row, trimming both
                ' through ToString, so a DBNull value becomes "".
                Dim Put = Sub(Col As Integer, Text As Object, Tag As Object)
                              .Col = Col : .Text = Trim(Text.ToString) : .CellTag = Trim(Tag.ToString)
                          End Sub
                .Row = IntRow
                ' Every saved line comes back ticked, because Save keeps only ticked lines.
                Put(COLSel, 1, "")
                ' Each tag holds the id behind the text of its cell; Save reads ids from these
                ' tags, so the PO number's tag becomes PO_Id again.
                Put(COLPONO, Dr("PO_No"), Dr("PO_Id"))
                Put(COLIRNo, Dr("PO_Receipt_No"), Dr("PO_Receipt_Detail_Id"))
                Put(COLCategory, Dr("Category_Description"), Dr("Category_Id"))
                ' The code shown depends on the ProductCodeRequired parameter; the tag is the PO
                ' detail id, which Save reads back as PO_Detail_Id.
                Put(COLItemCode, Dr(If(ProductCodeRequired = "Y", "Product_Details_Code", "ItemCode")), Dr("PO_Detail_Id"))
                Put(COLProduct, Dr("Product_Details_Description"), Dr("Product_Details_Id"))
                Put(COLBrand, Dr("Brand"), "")
                Put(COLHSNCode, Dr("PHSNCode"), "")
                Put(COLOtherDesc, Dr("OtherDesc"), "")
                Put(ColActUOM, Dr("ActUOM_Description"), Dr("Act_UOM"))
                Put(COLUnit, Dr("UOM_Description"), Dr("UOM_Id"))
                Put(COLS_Unit, Dr("SUOM_Description"), Dr("Snd_UOM"))
                Put(ColActQuantity, Format(Val(Dr("Act_Qty")), "#0.00"), "")
                Put(ColActP_MRP, Format(Val(Dr("MRP_Rate")), Gen_Roundoff_Format), "")
                ' Rates show three decimals when the parameter asks for them, so 12.3456 becomes
                ' 12.346; otherwise they use the general money format.
                Put(ColActRate, Format(Val(Dr("Act_Rate")), If(threedigit_req_in_PI_rate = "Y", "#0.000", Gen_Roundoff_Format)), "")
                Put(ColActSalesRate, Format(Val(Dr("Act_SalesRate")), Gen_Roundoff_Format), "")
                Put(COLOrderQunatity, Format(Val(Dr("Order_Quantity")), "#0.00"), "")
                Put(COLCSTPer, Format(Val(Dr("CST_Percentage")), Gen_Roundoff_Format), "")
                ' The tag of the discount percentage cell carries the warranty value, which Save
                ' sends back as Warranty.
                Put(COLDiscountPer, Format(Val(Dr("Discount_Percentage")), "#0.00"), Dr("Warranty"))
                Put(COLDiscAmt, Format(Val(Dr("Discount_Amount")), Gen_Roundoff_Format), "")
                Put(COLExciseLedger, Dr("ExciseLedger"), Dr("ExciseId"))
                Put(COLGSTPer, Format(Val(Dr("GSTPer")), Gen_Roundoff_Format), "")
                Put(COLExcisePer, Format(Val(Dr("ExcisePer")), "#0.00"), "")
                Put(COLCGSTLedger, Dr("TaxDesc"), Dr("TaxId"))
                Put(COLCGSTPer, Format(Val(Dr("VAT_Percentage")), Gen_Roundoff_Format), "")
                Put(COLSGSTLedger, Dr("SGSTLedger"), Dr("SGSTId"))
                Put(COLSGSTPer, Format(Val(Dr("SGSTPer")), Gen_Roundoff_Format), "")
                Put(COLIGSTLedger, Dr("IGSTLedger"), Dr("IGSTId"))
                Put(COLIGSTPer, Format(Val(Dr("IGSTPer")), Gen_Roundoff_Format), "")
                Put(COLFreightCharges, Format(Val(Dr("FreightCharges")), Gen_Roundoff_Format), "")
                ' The serial cell shows no text; its tag holds the saved serial flag.
                Put(COLSerial, "", Dr("CheckBoxSerialNo"))
                ' The receipt header id goes into the cell's text, not its tag, and Save reads it
                ' back from the text with Val.
                Put(COLForReceiptId, Dr("PO_Receipt_Id"), "")
                ' The conversion quantity is kept on the tag of the secondary rate cell, where
                ' Save reads it as ConQty; it is set before the two calculations run for this row.
                .Col = COLS_Rate : .CellTag = Val(Dr("ConQty"))
                CalculationPrimarySec(ColActUOM, IntRow)
                GridCalculationRows(IntRow)
            Next
        End With
        ' A result without a charges table stops here, leaving the other charges grid untouched.
        If Ds.Tables.Count < 2 Then Exit Sub
        With GrdOtherCharges
            ' The charges grid keeps at least four rows, so two saved charges still give four
            ' rows, two of them empty.
            .MaxRows = Math.Max(4, Ds.Tables(1).Rows.Count)
            For IntRow As Integer = 1 To Ds.Tables(1).Rows.Count
                .Row = IntRow
                .Col = COLOSel : .Text = 1
                .Col = COLLedger : .Text = Trim(Ds.Tables(1).Rows(IntRow - 1)("Ledger")) : .CellTag = Val(Ds.Tables(1).Rows(IntRow - 1)("LedgerId"))
                .Col = COLOAmount : .Text = Format(Val(Ds.Tables(1).Rows(IntRow - 1)("Amount")), Gen_Roundoff_Format)
            Next
        End With
        GridCalc_Other()
    End Sub

#End Region

#Region "Totals"

    ''' <summary>
    ''' The freight, bill discount, exchange rate, landing cost and round-off boxes take a number of
    ''' two decimals.
    ''' </summary>
    Private Sub Number_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxFreightCharge.KeyPress, txtBillDisc.KeyPress, txtExRate.KeyPress, txtLandingCost.KeyPress, txtRoundAmt.KeyPress
        ' CheckNumber decides whether the key is refused; Handled set to True drops it before it
        ' reaches the box.
        e.Handled = New clsGblSearch().CheckNumber(sender.Text, 2, e)
    End Sub

    ''' <summary>
    ''' The bill discount, landing cost, freight, round-off amount and sign and the pay mode redo the
    ''' totals.
    ''' </summary>
    Private Sub Totals_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBillDisc.TextChanged, txtLandingCost.TextChanged, TextBoxFreightCharge.KeyUp, txtRoundAmt.TextChanged, CmbRoundoff.SelectedIndexChanged, ComboBoxPayMode.SelectedIndexChanged
        ' Runs on every change, so partial input such as "1." is totalled as 1.
        GridCalculation(1)
    End Sub

    ''' <summary>
    ''' A new exchange rate redoes each line's rate at that rate, and the totals.
    ''' </summary>
    Private Sub txtExRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExRate.TextChanged
        ' Runs on each keystroke in the rate and goes over every grid row, including the empty
        ' last one.
        For IntRow As Integer = 1 To GridDetails.MaxRows
            GridCalculationRows(IntRow)
        Next
    End Sub

    ''' <summary>
    ''' Round-off ticked on a bill being entered rounds its net to a whole amount; unticked, the
    ''' round-off amount is cleared.
    ''' </summary>
    Private Sub CheckBoxRoundoff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxRoundoff.CheckedChanged
        ' Outside entry mode, for instance when a looked-up bill sets the box, nothing is
        ' recalculated, so the amounts shown stay the saved ones.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        ' Unticking clears the amount before the totals are redone.
        If Not CheckBoxRoundoff.Checked Then txtRoundAmt.Text = ""
        GridCalculation(1)
    End Sub

    ''' <summary>
    ''' The place of supply chosen gives the state code, which decides between CGST and SGST (the
    ''' company's state) and IGST.
    ''' </summary>
    Private Sub CmbState_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbState.SelectedIndexChanged
        ' SelectedItem is a DataRowView only when the list is bound to a table; any other item
        ' leaves the state code as it was.
        If TypeOf CmbState.SelectedItem Is DataRowView Then txtStateCode.Text = Trim(CType(CmbState.SelectedItem, DataRowView)("StateCode") & "")
        GridCalculation(1)
    End Sub

    ''' <summary>
    ''' Enter or F2 in the ledger column of a bill being entered picks the charge's ledger and ticks
    ''' its row; the totals follow each key.
    ''' </summary>
    Private Sub GrdOtherCharges_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GrdOtherCharges.KeyDownEvent
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        ' PickChargeLedger handles the key; the totals are redone after every key, whether or not
        ' a ledger was picked.
        PickChargeLedger(GrdOtherCharges, e.keyCode, COLLedger, COLOSel)
        OtherCharges_Changed()
    End Sub

    ''' <summary>
    ''' A charge typed, ticked or unticked redoes the other charges and the totals.
    ''' </summary>
    Private Sub OtherCharges_Changed() Handles GrdOtherCharges.EditChange, GrdOtherCharges.ButtonClicked
        GridCalc_Other()
        GridCalculation(1)
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Stores the bill through PurchaseBillSave: the header (Elmevex_PurchaseBill_Hdr), each line
    ''' in use (Elmevex_PurchaseBill_Dtl) and each other charge (Elmevex_PurchaseBill_OtherCharges).
    ''' The answer is the bill's id; any other text is the refusal.
    ''' </summary>
    Private Sub Save()
        ' The supplier is checked through the code box's Tag, which PurchaseBill_Help sets and
        ' which emptying the supplier box clears.
        If Val(TextBoxSupplierCode.Tag) = 0 Then
            MsgBox(Global_SelectSupplier_Message, MsgBoxStyle.Information, Me.Text)
            txtLedgerName.Focus()
            Exit Sub
        End If
        If Trim(txtPINo.Text) = "" Then
            MsgBox("Please Enter the Invoice No", MsgBoxStyle.Information, Me.Text)
            txtPINo.Focus()
            Exit Sub
        End If
        ' A warehouse is required only when the With_Inventory parameter is "Y".
        If WithInv = "Y" And Val(TxtWarehouse.Tag) = 0 Then
            MsgBox(Global_SelectWarehouse_Message, MsgBoxStyle.Information, Me.Text)
            TxtWarehouse.Focus()
            Exit Sub
        End If
        ' Totals are redone before anything is read, so the header carries the figures of the grid
        ' as it stands now.
        GridCalculation(1)
        Dim MyDataSet As New DataSet
        Dim Dt As DataTable, row As DataRow
        ' A new bill goes with PurId 0; an edit sends the id of the bill on screen, and every line
        ' and charge row carries the same PurId.
        Dim PurId As Long = IIf(Optype = "New", 0, Val(txtPurNo.Tag))
        ' NewTable adds a table to MyDataSet in call order (header, lines, charges) and returns
        ' it; a column added by name alone is of type String, so each value is stored as text.
        Dim NewTable = Function(Name As String, Cols As String) As DataTable
                           Dim T As New DataTable(Name)
                           For Each C As String In Cols.Split(","c)
                               T.Columns.Add(C)
                           Next
                           MyDataSet.Tables.Add(T)
                           Return T
                       End Function
        Dt = NewTable("Elmevex_PurchaseBill_Hdr", "PurId,PurNo,PurDate,PurInvNo,PurInvDate,Supplier_Id,Company_Id,Branch_Id,Warehouse_Id,FinYear,Remarks,BillType,PBType,PayMode," &
            "CURRENCY_ID,CurrencyId,EXCHANGE_RATE,Total_Amount,Discount_Amount,VAT_Amount,CST_Amount,Net_Amount,ExciseAmt,SGSTAmt,IGSTAmt,VatAmt,CstAmt,DiscAmt,NetAmt,Othercharge," &
            "Total_FreightCharges,LandingCost,DiscId,BillDisc,Total_Amount_AED,Discount_Amount_AED,VAT_Amount_AED,Net_Amount_AED,StateId,PlaceofSupply,StateCode,RegisterType," &
            "RoundOffId,RoundOff,RoundOffAmt,Round_off_status,User_Id,OpType")
        row = Dt.NewRow
        row("PurId") = PurId
        row("PurNo") = Trim(txtPurNo.Text)
        row("PurDate") = DtToYMD(dtPurDate.Value)
        row("PurInvNo") = Trim(txtPINo.Text)
        row("PurInvDate") = DtToYMD(dtPIdate.Value)
        row("Supplier_Id") = Val(TextBoxSupplierCode.Tag)
        row("Company_Id") = Val(gblCompDet.CompanyId)
        row("Branch_Id") = Val(txtBranch.Tag)
        row("Warehouse_Id") = Val(TxtWarehouse.Tag)
        row("FinYear") = gblFiscalYear
        row("Remarks") = Trim(TextBoxRemark.Text)
        row("BillType") = CmbType.Text
        row("PBType") = IIf(RbtImport.Checked, "Import", "Local")
        row("PayMode") = ComboBoxPayMode.Text
        row("CURRENCY_ID") = Val(txtCurrency.Tag)
        row("CurrencyId") = Val(txtCurrency.Tag)
        row("EXCHANGE_RATE") = Val(txtExRate.Text)
        row("Total_Amount") = Val(txtGrossAmt.Text)
        row("Discount_Amount") = Val(txtDiscAmt.Text)
        row("VAT_Amount") = Val(txtCGSTAmt.Text)
        row("CST_Amount") = Val(TextBoxCstAmount.Text)
        row("Net_Amount") = Val(txtNetAmt.Text)
        row("ExciseAmt") = Val(txtExciseAmt.Text)
        row("SGSTAmt") = Val(txtSGSTAmt.Text)
        row("IGSTAmt") = Val(txtIGSTAmt.Text)
        row("VatAmt") = Val(txtCGSTAmt.Text)
        row("CstAmt") = Val(TextBoxCstAmount.Text)
        row("DiscAmt") = Val(txtDiscAmt.Text)
        row("NetAmt") = Val(txtNetAmt.Text)
        row("Othercharge") = Val(TxtOtherChargeAct.Text)
        row("Total_FreightCharges") = Val(TextBoxFreightCharge.Text)
        row("LandingCost") = Val(txtLandingCost.Text)
        row("DiscId") = Def_Pur_Disc_Id
        row("BillDisc") = Val(txtBillDisc.Text)
        row("Total_Amount_AED") = Val(txtAmtAED.Text)
        row("Discount_Amount_AED") = Val(txtDiscAED.Text)
        row("VAT_Amount_AED") = Val(txtVatAED.Text)
        row("Net_Amount_AED") = Val(txtNetAED.Text)
        row("StateId") = Val(CmbState.SelectedValue)
        row("PlaceofSupply") = CmbState.Text
        row("StateCode") = Trim(txtStateCode.Text)
        row("RegisterType") = Trim(txtRegType.Text)
        row("RoundOffId") = Val(lblRoundoff.Tag)
        row("RoundOff") = CmbRoundoff.Text
        row("RoundOffAmt") = Val(txtRoundAmt.Text)
        row("Round_off_status") = IIf(CheckBoxRoundoff.Checked, "Y", "N")
        row("User_Id") = gblUserId
        ' Only the header carries the screen's mode; every line and charge row below goes as "New"
        ' with an id of 0, even for an edit.
        row("OpType") = Trim(Optype)
        Dt.Rows.Add(row)

        Dt = NewTable("Elmevex_PurchaseBill_Dtl", "PurDtlId,PurId,Sl_No,PO_Id,PO_Detail_Id,PO_Receipt_Id,PO_Receipt_Detail_Id,Category_Id,Product_Details_Id,OtherDesc," &
            "Act_UOM,UOM_Id,Snd_UOM,ConQty,Act_Qty,Quantity,Snd_Qty,Order_Quantity,MRP_Rate,Act_Rate,Purchase_Rate,Snd_Rate,RateinAED,Act_SalesRate,PriSalesRate,SecSalesRate," &
            "CST_Percentage,Discount_Percentage,Discount_Amount,ExciseId,ExcisePer,GSTPer,TaxId,VAT_Percentage,SGSTId,SGSTPer,IGSTId,IGSTPer,FreightCharges,Amount,Warranty,Warehouse_Id,OpType")
        Dim SlNo As Integer = 0
        With GridDetails
            ' Cell and CTag move the grid's current column and read its text or tag; the current
            ' row has to be set first, as the loop does.
            Dim Cell = Function(Col As Integer) As String
                           .Col = Col
                           Return .Text
                       End Function
            Dim CTag = Function(Col As Integer) As String
                           .Col = Col
                           Return .CellTag
                       End Function
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow
                ' A line is kept only when it is ticked and has a product id, so the empty last
                ' row and unticked lines are skipped. Sl_No counts only kept lines, so ticked rows
                ' 1 and 3 become Sl_No 1 and 2.
                If Val(Cell(COLSel)) = 0 Or Val(CTag(COLProduct)) = 0 Then Continue For
                SlNo += 1
                row = Dt.NewRow
                row("PurDtlId") = 0
                row("PurId") = PurId
                row("Sl_No") = SlNo
                row("PO_Id") = Val(CTag(COLPONO))
                row("PO_Detail_Id") = Val(CTag(COLItemCode))
                ' The receipt header id is read from the cell text, where Retrive_Edit put it.
                row("PO_Receipt_Id") = Val(Cell(COLForReceiptId))
                row("PO_Receipt_Detail_Id") = Val(CTag(COLIRNo))
                row("Category_Id") = Val(CTag(COLCategory))
                row("Product_Details_Id") = Val(CTag(COLProduct))
                row("OtherDesc") = Trim(Cell(COLOtherDesc))
                row("Act_UOM") = Val(CTag(ColActUOM))
                row("UOM_Id") = Val(CTag(COLUnit))
                row("Snd_UOM") = Val(CTag(COLS_Unit))
                row("ConQty") = Val(CTag(COLS_Rate))
                row("Act_Qty") = Val(Cell(ColActQuantity))
                row("Quantity") = Val(Cell(COLReceivedQunatity))
                row("Snd_Qty") = Val(Cell(COLS_ReceivedQunatity))
                row("Order_Quantity") = Val(Cell(COLOrderQunatity))
                row("MRP_Rate") = Val(Cell(ColActP_MRP))
                row("Act_Rate") = Val(Cell(ColActRate))
                row("Purchase_Rate") = Val(Cell(COLRate))
                row("Snd_Rate") = Val(Cell(COLS_Rate))
                row("RateinAED") = Val(Cell(COLRateinAED))
                row("Act_SalesRate") = Val(Cell(ColActSalesRate))
                row("PriSalesRate") = Val(Cell(COLSalesPriRate))
                row("SecSalesRate") = Val(Cell(COLSalesSecRate))
                row("CST_Percentage") = Val(Cell(COLCSTPer))
                row("Discount_Percentage") = Val(Cell(COLDiscountPer))
                row("Discount_Amount") = Val(Cell(COLDiscAmt))
                row("ExciseId") = Val(CTag(COLExciseLedger))
                row("ExcisePer") = Val(Cell(COLExcisePer))
                row("GSTPer") = Val(Cell(COLGSTPer))
                row("TaxId") = Val(CTag(COLCGSTLedger))
                row("VAT_Percentage") = Val(Cell(COLCGSTPer))
                row("SGSTId") = Val(CTag(COLSGSTLedger))
                row("SGSTPer") = Val(Cell(COLSGSTPer))
                row("IGSTId") = Val(CTag(COLIGSTLedger))
                row("IGSTPer") = Val(Cell(COLIGSTPer))
                row("FreightCharges") = Val(Cell(COLFreightCharges))
                row("Amount") = Val(Cell(COLAmount))
                ' Warranty is read back from the tag of the discount percentage cell.
                row("Warranty") = Val(CTag(COLDiscountPer))
                row("Warehouse_Id") = Val(TxtWarehouse.Tag)
                row("OpType") = "New"
                Dt.Rows.Add(row)
            Next
        End With
        ' This check runs after the lines are built, so a bill with no usable line is never sent.
        If SlNo = 0 Then
            MsgBox("Please Enter the Item Details", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dt = NewTable("Elmevex_PurchaseBill_OtherCharges", "PurOthId,PurId,LedgerId,Amount,OpType")
        With GrdOtherCharges
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow
                .Col = COLOSel
                ' Only ticked charge rows are sent, each with its ledger id and amount as they
                ' stand.
                If Val(.Text) = 0 Then Continue For
                row = Dt.NewRow
                row("PurOthId") = 0
                row("PurId") = PurId
                .Col = COLLedger : row("LedgerId") = Val(.CellTag)
                .Col = COLOAmount : row("Amount") = Val(.Text)
                row("OpType") = "New"
                Dt.Rows.Add(row)
            Next
        End With

        Dim Ret As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The whole DataSet goes to the server in one call, as built by GetXMLDoc; an
            ' exception ends Save with the screen still in entry mode.
            Ret = New WovenServ.WovenService().PurchaseBillSave(GetXMLDoc(MyDataSet))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' An answer that is not a positive number is shown as the refusal; a text message gives
        ' Val 0 and the screen stays in entry mode.
        If Val(Ret) = 0 Then
            MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' The number the bill was stored under (given by the server where none was typed).
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select PurNo from Elmevex_PurchaseBill_Hdr where PurId=@PurId",
            {New WovenServ.SqlParameter With {.ParameterName = "@PurId", .DbType = WovenServ.DbType.Int64, .Value = Val(Ret)}})
        ' If the lookup finds no row, the number already in the box stays.
        If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count > 0 Then txtPurNo.Text = Trim(Ds.Tables(0).Rows(0)("PurNo"))
        txtPurNo.Tag = Val(Ret)
        ' PIId follows the saved id, in the same way PurchaseBill_Help sets it.
        Me.PIId = Val(Ret)
        MsgBox("Record Saved : Bill No " & Trim(txtPurNo.Text), MsgBoxStyle.Information, Me.Text)
        ' Optype "" is display mode, in which the bill number help works and the entry-only
        ' handlers do nothing.
        Optype = ""
        Header_WithReadOnly()
        Enable_Disable_Controls(False)
        ToolbarWhenDisplay(tbrGeneral)
    End Sub

#End Region

#Region "Print"

    ''' <summary>
    ''' Shows the bill in the report viewer: the header and totals (USP_Purchase_Bill_HeaderPrint)
    ''' as parameters, the lines (USP_PurchaseBill_Retrive_Edit_GNL) as its data.
    ''' </summary>
    Private Sub Print_Bill(ByVal PurId As Long)
        Try
            ' The same one-parameter array serves both procedures.
            Dim Param = {New WovenServ.SqlParameter With {.ParameterName = "@PurId", .DbType = WovenServ.DbType.Int64, .Value = PurId}}
            Dim Head As DataSet = ModMain.FillDatasetFromProcedure("USP_Purchase_Bill_HeaderPrint", Param)
            Dim Lines As DataSet = ModMain.FillDatasetFromProcedure("USP_PurchaseBill_Retrive_Edit_GNL", Param)
            ' A header with no row, or a missing lines table, stops the print; an empty lines
            ' table still prints.
            If Head Is Nothing OrElse Head.Tables.Count = 0 OrElse Head.Tables(0).Rows.Count = 0 OrElse Lines Is Nothing OrElse Lines.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim H As DataRow = Head.Tables(0).Rows(0)
            Dim Params As New List(Of ReportParameter)
            ' Each report parameter is sent as one trimmed text value; Net_Amount is formatted to
            ' two places first, so 1234.5 is sent as 1234.50.
            Dim Add = Sub(Name As String, Value As Object)
                          Dim Rp As New ReportParameter With {.Name = Name}
                          Rp.Values.Add(Trim(Value.ToString))
                          Params.Add(Rp)
                      End Sub
            ' The company name comes from the login details, not from the header procedure.
            Add("CompanyName", gblCompDet.Company)
            Add("SupplierName", H("Customer_Name"))
            Add("GrNo", H("PurNo"))
            Add("GrDate", H("PurDate"))
            Add("DCNo", H("PurInvNo"))
            Add("DCDate", H("PurInvDate"))
            Add("Disc_Amount", H("DiscAmt"))
            Add("VAT_Amount", H("VATAmt"))
            Add("Net_Amount", Format(Val(H("NetAmt")), "#0.00"))
            Add("Curr", H("Currency"))
            Dim RptViewer As New frmRDLCReportViewer
            ' The report file is read from the RDLC folder beside the program.
            RptViewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath + "\RDLC\PurchaseBillPrint_Gnl.rdlc"
            ' The data source name has to match the dataset name defined in the report file.
            RptViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("BillPayment_Print", Lines.Tables(0)))
            ' Parameters are set after the path is given, because they have to exist in the loaded
            ' report definition.
            RptViewer.ReportViewer1.LocalReport.SetParameters(Params)
            RptViewer.ReportViewer1.RefreshReport()
            ' The viewer opens without blocking, so the bill screen stays usable.
            RptViewer.Show()
        Catch ex As Exception
            ' Any failure, such as a missing report file or an unknown parameter, is shown as an
            ' error.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

#End Region

End Class
End Namespace
