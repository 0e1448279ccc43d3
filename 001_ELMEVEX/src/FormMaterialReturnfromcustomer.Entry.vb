' Enters, shows, deletes and prints credit notes for goods a customer returns against a sales
' bill. The load reads the company and branch parameters and leaves the screen idle. The toolbar
' and the Alt keys then set Optype ("New", "Edit", "Delete", or empty when idle), which the helps
' and Save check. A sales bill picked in TxtSalesBillNo, or a stored note picked by CN_Help, is
' turned into grid lines by Fill_Lines, and edits to the lines or the round-off call
' GridCalculation. Save packs the header, the lines and the bill references into one data set,
' sends it as XML to ItemReturnFromCust and reads back the stored id.
Imports System.Globalization

Namespace ELMEVEX
Partial Public Class FormMaterialReturnfromcustomer
    Inherits System.Windows.Forms.Form

#Region "Load"

    ''' <summary>Reads the company and branch parameters the screen works by and shows the idle screen.</summary>
    Private Sub FormMaterialReturnfromcustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteTaxLedgers()
        ' Branch_ID In (branch, 0) ordered descending puts this branch's own row before the
        ' company-wide row with branch 0, so the branch's row is taken when it exists: for branch
        ' 3 with rows for 3 and 0, row 3 wins.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("Select * From ELMEVEX_PARAMETERS_MST Where Company_Id=@Company_Id And Branch_ID In (@Branch_ID,0) Order By Branch_ID Desc", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_ID", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)}})
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim Param As DataRow = ds.Tables(0).Rows(0)
            ' A column absent from the table leaves that setting as it was.
            If Param.Table.Columns.Contains("With_Inventory") Then WithInv = UCase(Trim(Param("With_Inventory").ToString))
            If Param.Table.Columns.Contains("IsStockApplicable") Then Stock_Applicable = UCase(Trim(Param("IsStockApplicable").ToString))
            If Param.Table.Columns.Contains("DCAddRows") Then DCAddRows = Trim(Param("DCAddRows").ToString)
        End If
        ' The screen must be idle before a note is shown, since CN_Help works only while Optype is
        ' empty.
        Init()
        ' Opened from a register's row (FormItemDetails, GSTR 1): the note whose id it put in RPurBillId.
        If Trim(CStr(Me.Tag)) = "ItemCreditNote" AndAlso RPurBillId > 0 Then CN_Help(RPurBillId)
    End Sub

    ''' <summary>The idle screen: nothing open, the header read-only until Add or a search.</summary>
    Private Sub Init()
        ' An empty Optype is the idle state, which CN_Help, the warehouse help and Save test.
        Optype = ""
        ClearText()
        TextBoxName.ReadOnly = True
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    ''' <summary>
    ''' Clears the listed boxes and their tags. The tags carry picked ids (note, customer, bill,
    ''' warehouse), so a cleared box also drops its pick.
    ''' </summary>
    Private Sub ClearText()
        For Each Txt As TextBox In {TextBoxMRNo, TextBoxName, TxtSalesBillNo, TxtWarehouse, TextBoxRemarks, txtRegType, txtStateCode, TextBoxCreditDiscount, txtRoundOff}
            Txt.Text = "" : Txt.Tag = ""
        Next
        DateTimePickerMRNoDt.Value = Today
        RbtLocal.Checked = True
        ChckboxIgstapplicable.Checked = False
        ComboBoxBillType.SelectedIndex = 0
        cmbRoundOff.SelectedIndex = 0
        ClearText_BillType()
        ' The first bill reference row is labelled "Bill Ref" again after clearing.
        GrdBillRef.Row = 1 : GrdBillRef.Col = COLRType : GrdBillRef.Text = "Bill Ref"
    End Sub

    Private Sub FormMaterialReturnfromcustomer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormMaterialReturnfromcustomer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Escape closes; Enter moves on, but in the grids and the boxes whose Enter opens a help; the Alt keys press the
    ''' toolbar's buttons.
    ''' </summary>
    Private Sub FormMaterialReturnfromcustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form but the handler goes on, so the rest below still runs for that
        ' key.
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            ' Talt records whether Alt is held: 0 here, 1 below.
            Talt = 0
            If e.KeyCode = Keys.Enter AndAlso Not TabControlCN.ContainsFocus AndAlso Not TextBoxMRNo.Focused AndAlso Not TxtSalesBillNo.Focused AndAlso Not TxtWarehouse.Focused Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search, 9 Print.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        ' Only a visible button is pressed, so a key whose button the toolbar hides does nothing.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            ' The click handler receives the button itself and dispatches on its Tag, just as for
            ' a mouse click.
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub FormMaterialReturnfromcustomer_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub TabPage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

#End Region

#Region "ToolBar"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Buttons are told apart by their Tag text.
        Select Case e.Button.Tag
            Case "Add"
                ' Add clears first, so nothing of a shown note carries into the new one.
                ClearText()
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                ' Focus goes to the bill number, since a new note starts from its sales bill.
                TxtSalesBillNo.Focus()
            Case "Edit"
                ' Edit and Delete need a shown note, known by its id on TextBoxMRNo.Tag; Edit
                ' keeps everything that is shown.
                If Val(TextBoxMRNo.Tag) = 0 Then Exit Sub
                Optype = "Edit"
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If Val(TextBoxMRNo.Tag) = 0 Then Exit Sub
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Optype = "Delete"
                ' A delete goes through Save, which sends only the header with OpType "Delete".
                Save()
            Case "Save"
                Save()
            Case "Mode"
                ' Cancelling asks only when something is open; on the idle screen Init runs at
                ' once.
                If Optype <> "" AndAlso MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
            Case "Exit"
                Me.Close()
            Case "Print"
                Print()
            Case "Help"
                ' CN_Help does nothing unless the screen is idle.
                CN_Help()
        End Select
    End Sub

#End Region

#Region "Helps"

    ''' <summary>
    ''' Picks the sales bill the goods come back against (of this company, not cancelled, of the customer when one is
    ''' chosen) and fills its customer, warehouse and lines, each with the quantity still to come back.
    ''' </summary>
    Private Sub TxtSalesBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSalesBillNo.KeyDown
        ' Only a new note can take a bill, and only F2 or Enter opens the help.
        If Optype <> "New" Or (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Then Exit Sub
        ' With isnull, a bill without a cancellation flag counts as not cancelled; once a customer
        ' is picked, only that customer's bills are offered.
        Dim StrCond As String = " and SBH.Company_Id=" & Val(gblCompDet.CompanyId) & " and isnull(SBH.Cancellation,'N')='N'"
        If Val(TextBoxName.Tag) <> 0 Then StrCond = StrCond & " and SBH.Customer_Id=" & Val(TextBoxName.Tag)
        Dim Getid As clsGblSearch.ELMEVEX_SalesBillType = New clsGblSearch().ELMEVEX_SalesBillHelp(Trim(TxtSalesBillNo.Text), StrCond, True)
        If Not Getid.Ret Then Exit Sub
        TxtSalesBillNo.Text = Getid.Sales_Bill_No
        TxtSalesBillNo.Tag = Getid.Sales_Bill_Id
        TextBoxName.Text = Getid.Customer_Name
        TextBoxName.Tag = Getid.Customer_Id
        TxtWarehouse.Text = Getid.WarehouseName
        TxtWarehouse.Tag = Getid.WarehouseID
        txtCurrency.Tag = Getid.CurrencyId
        ' An exchange rate of 0 is shown as 1.00.
        txtExRate.Text = Format(IIf(Getid.EXCHANGE_RATE = 0, 1, Getid.EXCHANGE_RATE), "0.00")
        txtRegType.Text = Getid.RegisterType
        ChckboxIgstapplicable.Checked = (Getid.igstapplicable = "Y")
        ' Sold_Qty is Quantity less Sec_SoldQty, each null taken as 0 (10 and 4 give 6);
        ' Return_Qty starts at 0, and VAT_Percentage is read as CGSTPer. The aliases match those
        ' of CN_Help's stored-note query, so Fill_Lines takes either.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select D.Sales_Bill_Detail_Id as Bill_Dtl_Id,D.Category_Id,D.Product_Details_Id,P.Product_Details_Description,P.ItemCode," &
            "D.Act_UOM,D.UOM_Id,U.UOM_Code,isnull(D.ConQty,0) as ConQty,isnull(D.Quantity,0)-isnull(D.Sec_SoldQty,0) as Sold_Qty,0 as Return_Qty,D.Rate," &
            "isnull(D.Discount_Percentage,0) as Discount_Percentage,isnull(D.GSTPer,0) as GSTPer,isnull(D.TaxId,0) as TaxId,isnull(D.VAT_Percentage,0) as CGSTPer," &
            "isnull(D.SGSTId,0) as SGSTId,isnull(D.SGSTPer,0) as SGSTPer,isnull(D.IGSTId,0) as IGSTId,isnull(D.IGSTPer,0) as IGSTPer,H.StateCode" &
            " from ELMEVEX_Sales_Bill_Detail as D inner join ELMEVEX_Sales_Bill_Header as H on H.Sales_Bill_Id=D.Sales_Bill_Id" &
            " left outer join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=D.Product_Details_Id left outer join ELMEVEX_UOM_MST as U on U.UOM_Id=D.UOM_Id" &
            " where D.Sales_Bill_Id=@Id order by D.Sales_Bill_Detail_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Getid.Sales_Bill_Id)}})
        ' The bill's lines replace any shown before.
        Fill_Lines(ds)
    End Sub

    ''' <summary>Sales bill numbers are whole numbers.</summary>
    Private Sub TxtSalesBillNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSalesBillNo.KeyPress
        ' The key is swallowed when CheckNumber returns True.
        e.Handled = New clsGblSearch().CheckNumber(TxtSalesBillNo.Text, 0, e)
    End Sub

    ''' <summary>A bill number typed but not picked is dropped when the cursor leaves: only a picked bill is taken.</summary>
    Private Sub TxtSalesBillNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalesBillNo.Leave
        ' The tag is set only by a pick, so a zero tag means the text was typed, and it is
        ' cleared.
        If Val(TxtSalesBillNo.Tag) = 0 Then TxtSalesBillNo.Text = ""
    End Sub

    ''' <summary>The note's warehouse, where the goods come back: Enter or F2 picks one of the company's, as on the sales invoice.</summary>
    Private Sub TxtWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWarehouse.KeyDown
        ' A warehouse can be picked in any mode but idle.
        If Optype = "" Or (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Then Exit Sub
        ' Only the warehouses of the company in gblCompId are offered.
        Dim GetId As clsGblSearch.ELMEVEX_WarehouseType = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(TxtWarehouse.Text), " and TBM.Company_Id=" & Val(gblCompId))
        If Not GetId.Ret Then Exit Sub
        TxtWarehouse.Text = Trim(GetId.Warehouse_Name)
        TxtWarehouse.Tag = Val(GetId.Warehouse_Id)
    End Sub

    ''' <summary>The bill or warehouse box emptied drops what was picked in it (as TextBoxMRNo_KeyUp does).</summary>
    Private Sub Picked_Emptied(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalesBillNo.KeyUp, TxtSalesBillNo.TextChanged, TxtWarehouse.KeyUp, TxtWarehouse.TextChanged
        ' sender is late-bound, so one handler serves both boxes. Together with
        ' TxtSalesBillNo_Leave this keeps text and tag paired: no tag without text, and for the
        ' bill no text without a tag.
        If Trim(sender.Text) = "" Then sender.Tag = ""
    End Sub

    ''' <summary>Shows lines (a bill's or a stored note's): the bill line id rides on the sold quantity cell.</summary>
    Private Sub Fill_Lines(ByVal ds As DataSet)
        ' Emptying the grid first drops every old line, even when the data set turns out to be
        ' missing.
        GridDetails.MaxRows = 0
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        ' One grid row per data row, each ticked.
        GridDetails.MaxRows = ds.Tables(0).Rows.Count
        With GridDetails
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim r As DataRow = ds.Tables(0).Rows(i)
                .Row = i + 1
                .Col = COLSel : .Text = 1
                ' Ids ride on cell tags: category, product, actual unit, unit, ConQty on the
                ' secondary rate cell, and the bill line on the sold quantity cell. Save reads
                ' them back from the same cells, so the two methods must change together.
                .Col = COLCategory : .CellTag = Val(r("Category_Id"))
                .Col = COLItemCode : .Text = Trim(r("ItemCode").ToString)
                .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Details_Id"))
                .Col = COLAct_Unit : .CellTag = Val(r("Act_UOM"))
                .Col = COLUnit : .Text = Trim(r("UOM_Code").ToString) : .CellTag = Val(r("UOM_Id"))
                .Col = ColSecRate : .CellTag = Val(r("ConQty"))
                .Col = COLAct_SoldQty : .Text = Format(Val(r("Sold_Qty")), Gen_Roundoff_Format) : .CellTag = Val(r("Bill_Dtl_Id"))
                ' A zero return quantity shows blank, as on a freshly picked bill.
                .Col = COLAct_Return : .Text = IIf(Val(r("Return_Qty")) = 0, "", Format(Val(r("Return_Qty")), Gen_Roundoff_Format))
                .Col = ColReturnRate : .Text = Format(Val(r("Rate")), Gen_Roundoff_Format)
                .Col = ColDiscPer : .Text = Format(Val(r("Discount_Percentage")), "#0.00")
                .Col = COLGSTPer : .Text = Format(Val(r("GSTPer")), "#0.00")
                .Col = ColCGSTDesc : .CellTag = Val(r("TaxId"))
                .Col = ColCGSTPer : .Text = Format(Val(r("CGSTPer")), "#0.00")
                .Col = COLSGSTDesc : .CellTag = Val(r("SGSTId"))
                .Col = COLSGSTPer : .Text = Format(Val(r("SGSTPer")), "#0.00")
                .Col = COLIGSTDesc : .CellTag = Val(r("IGSTId"))
                .Col = COLIGSTPer : .Text = Format(Val(r("IGSTPer")), "#0.00")
                ' The state code comes from each row's header, so every row gives the same value
                ' and the last one stays.
                txtStateCode.Text = Trim(r("StateCode").ToString)
            Next
        End With
        ' The totals are recalculated once all lines are in.
        GridCalculation(1)
    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' Each keystroke in a cell recalculates, with the edited row as the one brought in step.
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    ''' <summary>A line ticked or unticked: the amounts follow.</summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        GridCalculation(e.row)
    End Sub

    Private Sub GridDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles GridDetails.Advance
    End Sub

    ''' <summary>A click back in the lines puts away the stock panel that F1 opened over them.</summary>
    Private Sub GridDetails_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ClickEvent) Handles GridDetails.ClickEvent
        PnlStockDtls.Visible = False
    End Sub

    ''' <summary>A double click on a line's category, item, product or unit opens its help, as F2 there does.</summary>
    Private Sub GridDetails_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GridDetails.DblClick
        ' The line helps open only while adding or editing.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        Select Case e.col
            Case COLCategory, COLItemCode, COLProduct, COLUnit
                GridHelp(e.col, e.row, "F2")
        End Select
    End Sub

    ''' <summary>
    ''' A line's product typed away drops the line (its product, item code and tick) and the amounts follow, as an
    ''' emptied bill number does in the bill references (GrdBillRef_KeyUpEvent); arrows and Enter change nothing.
    ''' </summary>
    Private Sub GridDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles GridDetails.KeyUpEvent
        ' Moving between rows or pressing Enter leaves the line as it is.
        If e.keyCode = Keys.Up Or e.keyCode = Keys.Down Or e.keyCode = Keys.Enter Then Exit Sub
        With GridDetails
            If .ActiveCol <> COLProduct Then Exit Sub
            .Row = .ActiveRow : .Col = COLProduct
            ' Only an emptied product cell drops the line.
            If Len(.Text) <> 0 Then Exit Sub
            .Col = COLItemCode : .Text = ""
            ' With the product tag cleared, Save skips this row.
            .Col = COLProduct : .Text = "" : .CellTag = ""
            .Col = COLSel : .Text = ""
        End With
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    ''' <summary>Round-off ticked works it out from the net; unticked, there is none until one is typed.</summary>
    Private Sub CheckBoxRoundoff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxRoundoff.CheckedChanged
        ' Setting the text to a new value also fires RoundOff_Changed, which recalculates before
        ' the call below does.
        If CheckBoxRoundoff.Checked = False Then txtRoundOff.Text = 0
        GridCalculation(1)
    End Sub

    ''' <summary>A round-off typed, or its sign picked: the net follows.</summary>
    Private Sub RoundOff_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRoundOff.SelectedIndexChanged, txtRoundOff.TextChanged
        GridCalculation(1)
    End Sub

    ''' <summary>Looks up a stored credit note of this company and shows it with its lines.</summary>
    Private Sub CN_Help(Optional ByVal ReturnId As Long = 0)
        ' A note is shown only on the idle screen.
        If Optype <> "" Then Exit Sub
        ' Without an id, the help searches by the typed number. With an id, as passed from the
        ' load, the search text is empty and the id narrows the search to that one note.
        Dim Getid As clsGblSearch.ELMEVEX_ItemReturnCust = New clsGblSearch().ItemReturnCustomer(IIf(ReturnId = 0, Trim(TextBoxMRNo.Text), ""), " and ICH.company_id=" & Val(gblCompDet.CompanyId) & IIf(ReturnId = 0, "", " and ICH.Return_id=" & ReturnId))
        If Not Getid.Ret Then Exit Sub
        ' Clearing first drops whatever the last note left in boxes this note does not set.
        ClearText()
        TextBoxMRNo.Text = Getid.Return_no
        TextBoxMRNo.Tag = Getid.Return_id
        ' The help's date text must be in dd/MM/yyyy form; ParseExact throws on any other form.
        DateTimePickerMRNoDt.Value = Date.ParseExact(Trim(Getid.Return_date), "dd/MM/yyyy", CultureInfo.InvariantCulture)
        ' A stored "NewRef" maps to index 1 and anything else to 0, the reverse of what Save
        ' writes.
        ComboBoxBillType.SelectedIndex = IIf(Trim(Getid.CNType) = "NewRef", 1, 0)
        TxtSalesBillNo.Text = Getid.Sales_Bill_No
        TxtSalesBillNo.Tag = Getid.Sales_id
        TextBoxName.Text = Getid.Customer_Name
        TextBoxName.Tag = Getid.Customer_id
        TxtWarehouse.Text = Getid.Warehouse_Name
        TxtWarehouse.Tag = Getid.Warehouse_id
        txtCurrency.Tag = Getid.CurrencyId
        txtExRate.Text = Format(Val(Getid.EXCHANGE_RATE), "0.00")
        TextBoxRemarks.Text = Getid.Remarks
        txtRegType.Text = Getid.RegisterType
        ChckboxIgstapplicable.Checked = (Trim(Getid.IGSTApplicable) = "Y")
        TextBoxCreditDiscount.Text = Format(Val(Getid.Return_DiscAmt), Gen_Roundoff_Format)
        ' Save stores cmbRoundOff.Text; a stored "-" is read back as index 1 (take off) and
        ' anything else as 0.
        cmbRoundOff.SelectedIndex = IIf(Trim(Getid.RoundOff) = "-", 1, 0)
        txtRoundOff.Text = Format(Val(Getid.RoundOffAmt), Gen_Roundoff_Format)
        ' Stored lines come back under the same aliases as a bill's lines, with their sold and
        ' return quantities as saved, in the order they were stored.
        Fill_Lines(ModMain.FillDatasetFromQuery("select D.Sales_Bill_Detail_Id as Bill_Dtl_Id,D.Category_Id,D.Product_Details_Id,P.Product_Details_Description,P.ItemCode," &
            "D.Act_UOM,D.UOM_Id,U.UOM_Code,D.ConQty,D.Sold_Qty,D.Return_Qty,D.Rate,D.Discount_Percentage,D.GSTPer,D.TaxId,D.CGSTPer,D.SGSTId,D.SGSTPer,D.IGSTId,D.IGSTPer,H.StateCode" &
            " from tbl_Item_return_customer_detail as D inner join tbl_Item_return_customer_header as H on H.Return_id=D.Return_id" &
            " left outer join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=D.Product_Details_Id left outer join ELMEVEX_UOM_MST as U on U.UOM_Id=D.UOM_Id" &
            " where D.Return_id=@Id order by D.Return_Dtl_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Getid.Return_id)}}))
        ' Its bill references as the grid showed them, a fresh "Bill Ref" row below.
        Dim Refs As DataSet = ModMain.FillDatasetFromQuery("select BillType,isnull(BillId,0) as BillId,isnull(BillNo,'') as BillNo,isnull(BillAmount,0) as BillAmount," &
            "isnull(SettledAmount,0) as SettledAmount,isnull(Amount,0) as Amount from tbl_Item_return_customer_BillRef where Return_id=@Id order by BillType,BillNo", {
            New WovenServ.SqlParameter With {.ParameterName = "@Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Getid.Return_id)}})
        ' Without a result, the reference grid stays as ClearText left it.
        If Refs IsNot Nothing AndAlso Refs.Tables.Count > 0 Then
            With GrdBillRef
                ' There is one row per stored reference, plus an empty one labelled "Bill Ref"
                ' below for a new entry.
                .MaxRows = Refs.Tables(0).Rows.Count + 1
                For i As Integer = 0 To Refs.Tables(0).Rows.Count - 1
                    Dim r As DataRow = Refs.Tables(0).Rows(i)
                    .Row = i + 1
                    ' Each stored reference is shown ticked.
                    .Col = COLRSel : .Text = 1
                    .Col = COLRType : .Text = Trim(r("BillType").ToString)
                    .Col = COLRBillNO : .Text = Trim(r("BillNo").ToString) : .CellTag = Val(r("BillId"))
                    .Col = COLRAmount : .Text = Format(Val(r("BillAmount")), Gen_Roundoff_Format)
                    .Col = COLRAlreadypaidAmt : .Text = Format(Val(r("SettledAmount")), Gen_Roundoff_Format)
                    .Col = COLRPayAmt : .Text = Format(Val(r("Amount")), Gen_Roundoff_Format)
                Next
                .Row = .MaxRows : .Col = COLRType : .Text = "Bill Ref"
            End With
            ' GridCalc_BillRef runs once all reference rows are in.
            GridCalc_BillRef()
        End If
        ' The note is now shown while Optype stays empty, until Edit or Delete sets it.
        ToolbarWhenDisplay(tbrGeneral)
    End Sub

    Private Sub TextBoxMRNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxMRNo.KeyDown
        ' The note number box opens the note help only on the idle screen.
        If Optype = "" And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then CN_Help()
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Stores the credit note (tbl_Item_return_customer_header), its lines (tbl_Item_return_customer_detail) and its bill
    ''' references (tbl_Item_return_customer_BillRef) through ItemReturnFromCust, or deletes it: the goods come back into the note's warehouse and the bill is credited with
    ''' the net amount. A line may not take back more than the bill line still has (the server answers "Return Qty
    ''' Exceeds Sold Qty").
    ''' </summary>
    Private Sub Save()
        ' On the idle screen there is nothing to store.
        If Optype = "" Then Exit Sub
        ' Adding or editing needs a picked sales bill; a delete does not.
        If Optype <> "Delete" And Val(TxtSalesBillNo.Tag) = 0 Then MsgBox("Please Select Sales Bill No", MsgBoxStyle.Information, Me.Text) : TxtSalesBillNo.Focus() : Exit Sub
        ' Recalculating first makes the footer boxes read below match the lines.
        GridCalculation(1)
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("tbl_Item_return_customer_header")
        For Each Col As String In {"Return_id:Int64", "Return_no:Int64", "Return_date", "CNType", "Sales_id:Int64", "company_id:Int64", "Branch_id:Int64", "Customer_id:Int64",
                                   "Warehouse_id:Int64", "CurrencyId:Int64", "EXCHANGE_RATE:Double", "Total_Amount:Double", "Discount_Amount:Double", "DutyAmt:Double",
                                   "VAT_Amount:Double", "SGSTAmt:Double", "IGSTAmt:Double", "OtherCharges:Double", "Net_Amount:Double", "Remarks", "StateCode", "IGSTApplicable",
                                   "RoundOff", "RoundOffAmt:Double", "Round_off_status", "Return_DiscAmt:Double", "Fiscal_Year", "Created_By:Int64", "OpType"}
            ' Each entry is a name, optionally followed by a colon and a System type:
            ' "Return_id:Int64" gives System.Int64, while a bare name such as "Remarks" gives
            ' System.String.
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' A new note goes with Return_id 0 from its empty tag; Edit and Delete send the shown
        ' note's id.
        row("Return_id") = Val(TextBoxMRNo.Tag) : row("Return_no") = Val(TextBoxMRNo.Text)
        row("Return_date") = DtToYMD(DateTimePickerMRNoDt.Value)
        ' Index 1 is stored as "NewRef" and any other index as "AgainstRef", which CN_Help reads
        ' back.
        row("CNType") = IIf(ComboBoxBillType.SelectedIndex = 1, "NewRef", "AgainstRef")
        row("Sales_id") = Val(TxtSalesBillNo.Tag)
        row("company_id") = Val(gblCompId) : row("Branch_id") = Val(gblBranchId)
        row("Customer_id") = Val(TextBoxName.Tag) : row("Warehouse_id") = Val(TxtWarehouse.Tag)
        ' An exchange rate of 0 is stored as 1.
        row("CurrencyId") = Val(txtCurrency.Tag) : row("EXCHANGE_RATE") = IIf(Val(txtExRate.Text) = 0, 1, Val(txtExRate.Text))
        row("Total_Amount") = Val(TextBoxTotalAmount.Text) : row("Discount_Amount") = Val(TextBoxDiscount.Text)
        ' The CGST total goes into VAT_Amount.
        row("DutyAmt") = Val(txtDutyAmt.Text) : row("VAT_Amount") = Val(txtCGSTAmt.Text)
        row("SGSTAmt") = Val(txtSGSTAmt.Text) : row("IGSTAmt") = Val(txtIGSTAmt.Text)
        row("OtherCharges") = Val(TxtOtherChargeAct.Text) : row("Net_Amount") = Val(TextBoxNetAmount.Text)
        row("Remarks") = Trim(TextBoxRemarks.Text) : row("StateCode") = Trim(txtStateCode.Text)
        row("IGSTApplicable") = IIf(ChckboxIgstapplicable.Checked, "Y", "N")
        row("RoundOff") = cmbRoundOff.Text : row("RoundOffAmt") = Val(txtRoundOff.Text)
        row("Round_off_status") = IIf(CheckBoxRoundoff.Checked, "Y", "N")
        row("Return_DiscAmt") = Val(TextBoxCreditDiscount.Text)
        row("Fiscal_Year") = gblFiscalYear : row("Created_By") = gblUserId
        ' OpType tells the service whether to add, change or delete the note.
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        ' A delete sends the header alone.
        If Optype <> "Delete" Then
            Dt = New DataTable("tbl_Item_return_customer_detail")
            For Each Col As String In {"Return_Dtl_Id:Int64", "Return_id:Int64", "Sales_Bill_Detail_Id:Int64", "Category_Id:Int64", "Product_Details_Id:Int64", "Act_UOM:Int64",
                                       "UOM_Id:Int64", "ConQty:Double", "Sold_Qty:Double", "Return_Qty:Double", "Rate:Double", "Discount_Percentage:Double", "DiscAmt:Double",
                                       "GSTPer:Double", "TaxId:Int64", "CGSTPer:Double", "SGSTId:Int64", "SGSTPer:Double", "IGSTId:Int64", "IGSTPer:Double", "Amount:Double", "OpType"}
                Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
            Next
            With GridDetails
                For IntRow As Integer = 1 To .MaxRows
                    .Row = IntRow : .Col = COLProduct
                    ' Rows without a product id are skipped, including lines emptied in
                    ' GridDetails_KeyUpEvent.
                    If Val(.CellTag) = 0 Then Continue For
                    row = Dt.NewRow
                    ' Every line goes as new with detail id 0, on an edit too.
                    row("Return_Dtl_Id") = 0 : row("Return_id") = Val(TextBoxMRNo.Tag)
                    row("Product_Details_Id") = Val(.CellTag)
                    .Col = COLCategory : row("Category_Id") = Val(.CellTag)
                    .Col = COLAct_Unit : row("Act_UOM") = Val(.CellTag)
                    .Col = COLUnit : row("UOM_Id") = Val(.CellTag)
                    .Col = ColSecRate : row("ConQty") = Val(.CellTag)
                    ' The bill line id comes from the sold quantity cell's tag, where Fill_Lines
                    ' put it.
                    .Col = COLAct_SoldQty : row("Sold_Qty") = Val(.Text) : row("Sales_Bill_Detail_Id") = Val(.CellTag)
                    .Col = COLAct_Return : row("Return_Qty") = Val(.Text)
                    .Col = ColReturnRate : row("Rate") = Val(.Text)
                    .Col = ColDiscPer : row("Discount_Percentage") = Val(.Text)
                    .Col = COLDiscAmt : row("DiscAmt") = Val(.Text)
                    .Col = COLGSTPer : row("GSTPer") = Val(.Text)
                    .Col = ColCGSTDesc : row("TaxId") = Val(.CellTag)
                    .Col = ColCGSTPer : row("CGSTPer") = Val(.Text)
                    .Col = COLSGSTDesc : row("SGSTId") = Val(.CellTag)
                    .Col = COLSGSTPer : row("SGSTPer") = Val(.Text)
                    .Col = COLIGSTDesc : row("IGSTId") = Val(.CellTag)
                    .Col = COLIGSTPer : row("IGSTPer") = Val(.Text)
                    .Col = ColAmt : row("Amount") = Val(.Text)
                    row("OpType") = "New"
                    ' Only lines with a return quantity above zero are stored, so a line left
                    ' blank comes to nothing.
                    If Val(row("Return_Qty")) > 0 Then Dt.Rows.Add(row)
                Next
            End With
            ' With no such line, nothing is sent.
            If Dt.Rows.Count = 0 Then MsgBox("Please Enter the Return Qty", MsgBoxStyle.Information, Me.Text) : Exit Sub
            MyDataSet.Tables.Add(Dt)

            ' The bill references (GrdBillRef): each ticked row with an amount, of the customer, with its type (Bill Ref,
            ' Other, On account), the bill or opening bill it names and the amounts shown beside it.
            Dt = New DataTable("tbl_Item_return_customer_BillRef")
            For Each Col As String In {"LedgerId:Int64", "BillType", "Amount:Double", "Return_id:Int64", "BillId:Int64", "BillNo", "BillAmount:Double", "SettledAmount:Double", "OpType"}
                Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
            Next
            With GrdBillRef
                For IntRow As Integer = 1 To .MaxRows
                    .Row = IntRow : .Col = COLRSel
                    ' Unticked rows and rows with no amount are left out.
                    If Val(.Text) = 0 Then Continue For
                    .Col = COLRPayAmt
                    If Val(.Text) = 0 Then Continue For
                    row = Dt.NewRow
                    ' Each reference is booked to the customer's ledger, whose id is on
                    ' TextBoxName.Tag.
                    row("LedgerId") = Val(TextBoxName.Tag) : row("Amount") = Val(.Text) : row("Return_id") = Val(TextBoxMRNo.Tag)
                    .Col = COLRType : row("BillType") = Trim(.Text)
                    .Col = COLRBillNO : row("BillNo") = Trim(.Text) : row("BillId") = Val(.CellTag)
                    .Col = COLRAmount : row("BillAmount") = Val(.Text)
                    .Col = COLRAlreadypaidAmt : row("SettledAmount") = Val(.Text)
                    row("OpType") = "New"
                    Dt.Rows.Add(row)
                Next
            End With
            MyDataSet.Tables.Add(Dt)
        End If

        Dim xmlDoc As New Xml.XmlDocument
        ' The whole data set goes as one XML element, with one child element per row named after
        ' its table.
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().ItemReturnFromCust(xmlDoc.DocumentElement)
        If Optype = "Delete" Then
            ' For a delete, an empty answer means done; any text is shown and the note stays on
            ' screen.
            If Result <> "" Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
            Exit Sub
        End If
        ' Otherwise the answer is the stored note's id. One that reads as 0 is shown as the
        ' service's message, such as "Return Qty Exceeds Sold Qty", and the note stays open for
        ' correction.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Back to idle with the saved note on show.
        Optype = ""
        ' The number the server gave the note is read back by that id and shown.
        TextBoxMRNo.Text = ModMain.FillDatasetFromQuery("select Return_no from tbl_Item_return_customer_header where Return_id=@Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Result)}}).Tables(0).Rows(0)(0).ToString
        TextBoxMRNo.Tag = Val(Result)
        ToolbarWhenDisplay(tbrGeneral)
    End Sub

#End Region

    ' Print: the credit note's item lines (USP_ItemReturnCustomer_Detail_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' The header values are taken from the boxes on screen, with the date as dd/MM/yyyy, while
        ' the lines come by the stored Return_id; with no note shown that id is 0.
        VoucherPrint(Me, Val(TextBoxMRNo.Tag), "@Return_id", "USP_ItemReturnCustomer_Detail_RdlcPrint", "ItemReturnCustomer_Print",
                     "VoucherNo", TextBoxMRNo.Text, "VoucherDate", Format(DateTimePickerMRNoDt.Value, "dd/MM/yyyy"), "Ledger", TextBoxName.Text, "Amount", TextBoxNetAmount.Text, "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
