' Runs the delivery challan screen: loading its settings, the toolbar's modes, the pick lists for
' the header and the lines, and saving, finding and printing a challan. Optype is the shared
' state: "New" or "Edit" lets the help keys, the grid keys and Save act, and an empty Optype
' leaves the screen read-only. A saved challan travels as a DataSet with a header table and a
' detail table, turned into XML for DeliveryChellanSave. The returned id is handed to DC_Help,
' which clears the screen, refills the header, loads the lines through Lines_Retrieve and
' recomputes them with GridCalculation.
Imports System.Globalization

Namespace ELMEVEX
Partial Public Class FormDeliveryChellan
    Inherits System.Windows.Forms.Form

#Region "Load"

    ''' <summary>The settings the screen reads, then the idle screen.</summary>
    Private Sub FormDeliveryChellan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form's Tag carries the challan type, which is saved as the header's Type and
        ' restricts every DC_Help lookup to challans of that type.
        DCType = Trim(CStr(Me.Tag))
        ' The parameters are read once per load for this company and branch and upper-cased so
        ' they can be compared with "Y".
        ThreedigitsReqinSales = UCase(Trim(gblParameterValue("ThreedigitsReqinSales", gblCompDet.CompanyId, gblBranchId)))
        MrpFromProduct = UCase(Trim(gblParameterValue("MrpFromProduct", gblCompDet.CompanyId, gblBranchId)))
        AutoRoundOff_Reqd = UCase(Trim(gblParameterValue("AutoRoundOff_Reqd", gblCompDet.CompanyId, gblBranchId)))
        ClearText()
        ' Opened from the e-way report's row: the challan it put in DCId (CallType "DC").
        If CallType = "DC" Then
            CallType = ""
            ' The id is passed in, so DC_Help searches with empty text and adds an id condition
            ' instead of using the typed challan number.
            If DCId > 0 Then DC_Help(DCId)
        End If
    End Sub

    ''' <summary>The idle screen: all cleared, the challan number left open to look a saved challan up.</summary>
    Private Sub ClearText()
        ' An empty Optype means no challan is being entered, so the help keys, the grid keys and
        ' Save all leave at once.
        Optype = ""
        ' Tags are cleared as well as texts because the ids live in the Tags, and Val("") gives 0,
        ' so Save's checks treat these boxes as not chosen.
        For Each Box As TextBox In {TextboxDCNo, TextBoxCustomerCode, TextBoxName, TextBoxBranch, TextBoxCBranchName, txtdepartment, TxtWarehouse, txtContactPerson,
                                    txtContactNo, txtboxdistance, txtAddress, TextBoxDeliveryToCode, TextBoxDeliveryToName, txtOrderNo, TextBoxDC_PO_No, txtCurrency,
                                    txtExRate, TextBoxRemarks, txtOrderedBy, txtDispatchedBy, txtRoundOff, txtTotalQty, TextBoxTotalAmount}
            Box.Text = "" : Box.Tag = ""
        Next
        DateTimePickerDCDate.Value = Today
        PoDateDatetimepicker.Value = Today
        DC_PO_Date.Value = Today
        ' Index 0 is the "General" delivery note in Save's Choose mapping.
        ComboBoxInvoice.SelectedIndex = 0
        RbtLocal.Checked = True
        ChkItemFromPI.Checked = False : ChkItemFromQuotation.Checked = False
        CheckBoxRoundoff.Checked = (AutoRoundOff_Reqd = "Y")
        cmbRoundOff.SelectedIndex = 0
        ' Dropping to zero rows first discards every old line, and setting one row leaves a single
        ' blank line to enter into.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        ' Each entry is "column:heading", split at the colon. An entry such as "5:Product" writes
        ' "Product" into row 0, the headings row, of column 5.
        For Each H In {COLSel & ":Sel", COLSalesOrder & ":SO No", COLCategory & ":Category", COLItemCode & ":Item Code", COLProduct & ":Product", COLOtherDesc & ":Other Desc",
                       COLAct_Unit & ":Unit", COLBalanceQty & ":Balance Qty", COLAct_Qty & ":Qty", COLDiscper & ":Disc %", COLAct_Rate & ":Rate", COLAmount & ":Amount"}
            GridDetails.SetText(Val(H.Split(":"c)(0)), 0, H.Split(":"c)(1))
        Next
        ToolbarWhenLoad(tbrGeneral)
        ' The number box stays open in the idle state so that a typed number can be looked up with
        ' Help.
        TextboxDCNo.Enabled = True
    End Sub

#End Region

#Region "ToolBar"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Optype = "New"
                ' The number box is locked, so a new challan reaches Save with the empty Tag and
                ' Text, sent as id 0 and number 0.
                TextboxDCNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
                TextBoxCBranchName.Text = gblBranchDet.Branch_Name
                TextBoxCBranchName.Tag = gblBranchId
                ' The first base currency by CurrencyId becomes the default. If there is none, the
                ' currency stays empty and is saved as 0.
                Dim ds As DataSet = ModMain.FillDatasetFromQuery("select CurrencyId,Currency,EXCHANGE_RATE from CurrencyMaster where BaseCurrency='Y' order by CurrencyId", {})
                If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    txtCurrency.Text = Trim(ds.Tables(0).Rows(0)("Currency")) : txtCurrency.Tag = Val(ds.Tables(0).Rows(0)("CurrencyId"))
                    txtExRate.Text = Format(Val(ds.Tables(0).Rows(0)("EXCHANGE_RATE")), "0.00")
                End If
                TextBoxName.Focus()
            Case "Edit"
                Optype = "Edit"
                ' Edit keeps what DC_Help loaded, and Save sends the loaded id from the number
                ' box's Tag.
                TextboxDCNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' The delete uses the loaded challan's id. An empty reply means success, while any
                ' other text is shown and the screen is kept.
                Dim Result As String = New WovenServ.WovenService().DeliveryChellanDelete(Val(TextboxDCNo.Tag))
                If Trim(Result) <> "" Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                ClearText()
            Case "Save"
                Save()
            Case "Mode"
                ' Cancel throws away unsaved entries only after the user confirms.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ClearText()
            Case "Exit"
                Me.Close()
            Case "Help"
                DC_Help()
            Case "Print"
                ' Printing needs a loaded challan; with a zero id the click does nothing.
                If Val(TextboxDCNo.Tag) = 0 Then Exit Sub
                If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                DC_Print(Val(TextboxDCNo.Tag))
        End Select
    End Sub

    Private Sub FormDeliveryChellan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    ''' <summary>
    ''' Alt + a letter presses the toolbar's button at its place: N New, E Edit, D Delete, S Save, C Cancel, X Exit,
    ''' H Search, P Print; Enter moves on, except in the boxes and the grid whose help it opens.
    ''' </summary>
    Private Sub FormDeliveryChellan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Without Alt, the flag is reset. Enter is turned into Tab except in the name, branch and
        ' warehouse boxes and the grid, where Enter opens their help instead.
        If e.Alt = False Then
            Talt = 0
            If e.KeyCode = Keys.Enter AndAlso Not (TextBoxName.Focused Or TextBoxBranch.Focused Or TxtWarehouse.Focused Or GridDetails.ContainsFocus) Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' The array index is the toolbar button's position, for example Alt+S gives index 4, which
        ' is Buttons(4). The F1 entries hold places 3 and 6, which the next line skips. Because
        ' IndexOf finds the first match, Alt+F1 gives 3 and never presses anything.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        ' Only a visible button is pressed, so a key cannot start an action the current toolbar
        ' state hides.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub FormDeliveryChellan_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Talt = 0
    End Sub

    Private Sub FormDeliveryChellan_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

#End Region

#Region "Helps"

    ''' <summary>The customer of a new or edited challan: its ids and address; a branch of another customer is dropped.</summary>
    Private Sub TextBoxName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxName.KeyDown
        ' Only F2 or Enter act, and only while a challan is new or being edited.
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        ' The customer list is limited to this company's customers or those marked common,
        ' searched by the typed name.
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxName.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)", "")
        If Not GetId.Ret Then Exit Sub
        TextBoxName.Text = Trim(GetId.Customer_Name) : TextBoxName.Tag = Val(GetId.Customer_Id)
        TextBoxCustomerCode.Text = Trim(GetId.Customer_Code) : TextBoxCustomerCode.Tag = Val(GetId.Customer_Id)
        ' The two address lines are joined with a comma, so two empty parts give a lone ",".
        txtAddress.Text = Trim(GetId.Address1) & "," & Trim(GetId.Address2)
        ' With the branch Tag empty, Save sends Branch_Id 0 and puts the branch text, now empty,
        ' into Add1.
        TextBoxBranch.Text = "" : TextBoxBranch.Tag = ""
    End Sub

    Private Sub TextBoxBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBranch.KeyDown
        If (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) And (Optype = "New" Or Optype = "Edit") Then Branch_Help()
    End Sub

    Private Sub TxtWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWarehouse.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        ' Warehouses are limited to this company. The picked id in the Tag is what Save checks and
        ' sends.
        Dim GetId As clsGblSearch.ELMEVEX_WarehouseType = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(TxtWarehouse.Text), " and TBM.Company_Id=" & Val(gblCompId))
        If Not GetId.Ret Then Exit Sub
        TxtWarehouse.Text = Trim(GetId.Warehouse_Name)
        TxtWarehouse.Tag = Val(GetId.Warehouse_Id)
    End Sub

    ''' <summary>
    ''' Enter or F2 in the SO column of a challan from sales orders lists the customer's open orders (OrderNo_Help_Grid);
    ''' in the product column of a general challan it picks the product of the line (category, unit, sales rate). Every key
    ''' works the lines and the totals out again.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        ' Outside New or Edit no key does anything, not even the recompute below.
        If (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        With GridDetails
            ' Index 1 is "From SO" and index 0 is "General". On a "From SI" challan (index 2)
            ' neither help opens.
            If (e.keyCode = Keys.F2 Or e.keyCode = Keys.Return) And .ActiveCol = COLSalesOrder And ComboBoxInvoice.SelectedIndex = 1 Then OrderNo_Help_Grid()
            If (e.keyCode = Keys.F2 Or e.keyCode = Keys.Return) And .ActiveCol = COLProduct And ComboBoxInvoice.SelectedIndex = 0 Then
                ' The spread reads and writes the current Row and Col, so both are set before Text
                ' is read.
                .Row = .ActiveRow : .Col = COLProduct
                Dim GetId As clsGblSearch.ELMEVEX_ProductDetailsType = New clsGblSearch().ELMEVEX_ProductDetailsHelp_Stock(Trim(.Text), " and V.CompanyId=" & Val(gblCompId))
                ' A cancelled pick leaves the sub here, which also skips the recompute at the end.
                If Not GetId.Ret Then Exit Sub
                ' Sel "1" marks the line as in use, since GridCalculation passes over lines whose
                ' Sel is 0.
                .Col = COLSel : .Text = "1"
                .Col = COLCategory : .Text = GetId.Category_Description : .CellTag = GetId.Category_Id
                ' The item code cell's tag holds the product's conversion factor, which Save reads
                ' as ConQty.
                .Col = COLItemCode : .Text = GetId.ItemCode : .CellTag = GetId.ConQty
                .Col = COLProduct : .Text = GetId.Product_Details_Description : .CellTag = GetId.Product_Details_Id
                ' The actual and primary units both start as the product's own unit. Save
                ' therefore copies quantity and rate unchanged unless the actual unit is changed
                ' later.
                .Col = COLAct_Unit : .Text = GetId.UOM_Description : .CellTag = GetId.UOM_Id
                .Col = COLPri_Unit : .Text = GetId.UOM_Description : .CellTag = GetId.UOM_Id
                .Col = COLSec_Unit : .Text = GetId.SUOM_Description : .CellTag = GetId.Snd_UOM
                .Col = COLAct_Rate : .Text = Format(Val(GetId.Sales_Rate), Gen_Roundoff_Format)
                ' The cursor moves to the quantity, the next value the line needs.
                .SetActiveCell(COLAct_Qty, .Row)
            End If
        End With
        ' Each key in the grid recomputes the active line and the totals.
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' Each edit keystroke recomputes, keeping the amounts and totals current while typing.
        GridCalculation(e.row)
    End Sub

#End Region

#Region "Save, find, print"

    ''' <summary>
    ''' Stores the challan (ELMEVEX_Delivery_Chellan_Header) and its lines (ELMEVEX_Delivery_Chellan_Detail) through
    ''' DeliveryChellanSave; the lines take the goods out of the challan's warehouse (and count as delivered on their sales
    ''' order lines). Refused: no customer, no warehouse, no line, a line without quantity.
    ''' </summary>
    Private Sub Save()
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        ' A zero customer Tag means no customer was picked from the help. The message is shown,
        ' the box gets focus and nothing is sent.
        If Val(TextBoxName.Tag) = 0 Then MsgBox("Please Select Customer", MsgBoxStyle.Information, Me.Text) : TextBoxName.Focus() : Exit Sub
        If Val(TxtWarehouse.Tag) = 0 Then MsgBox("Please Select Warehouse", MsgBoxStyle.Information, Me.Text) : TxtWarehouse.Focus() : Exit Sub
        ' Recomputing first makes the amount column and the totals current before they are copied
        ' into the tables.
        GridCalculation(1)
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("ELMEVEX_Delivery_Chellan_Header")
        ' Each entry is "name:Type", and an entry without a colon becomes a String column. For
        ' example "Customer_Id:Int64" gives Type.GetType("System.Int64"), while "Type" gives
        ' System.String.
        For Each Col As String In {"Delivery_Chellan_Id:Int64", "Delivery_Chellan_No:Int64", "Delivery_Chellan_Date", "Type", "Customer_Id:Int64", "Branch_Id:Int64",
                "CBranch_Id:Int64", "Company_Id:Int64", "Fiscal_Year", "department", "Consignee_Id:Int64", "CURRENCY_ID:Int64", "EXCHANGE_RATE:Double", "Warehouse_Id:Int64",
                "DeliveryNote", "DeliveryType", "Order_Id:Int64", "Order_Ref_Num", "Order_Ref_date", "Add1", "Add2", "DC_PO_NO", "DC_PO_Date", "Remarks", "Total_Amount:Double",
                "RoundOff", "RoundOffAmt:Double", "Round_off_status", "CPerson", "CContactNo", "OrderedBy", "DispatchedBy", "Get_Product_From_Pi", "Get_Product_From_Quotation",
                "Created_By:Int64", "Created_On", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        row("Delivery_Chellan_Id") = Val(TextboxDCNo.Tag)
        row("Delivery_Chellan_No") = Val(TextboxDCNo.Text)
        row("Delivery_Chellan_Date") = DtToYMD(DateTimePickerDCDate.Value)
        row("Type") = DCType
        row("Customer_Id") = Val(TextBoxName.Tag)
        row("Branch_Id") = Val(TextBoxBranch.Tag)
        row("CBranch_Id") = Val(gblBranchId)
        row("Company_Id") = Val(gblCompId)
        row("Fiscal_Year") = gblFiscalYear
        row("department") = Trim(txtdepartment.Text)
        row("Consignee_Id") = Val(TextBoxDeliveryToName.Tag)
        row("CURRENCY_ID") = Val(txtCurrency.Tag)
        row("EXCHANGE_RATE") = Val(txtExRate.Text)
        row("Warehouse_Id") = Val(TxtWarehouse.Tag)
        ' Choose is 1-based, hence the +1: index 0 is "General", 1 is "From SO" and 2 is "From
        ' SI". DC_Help maps these back to the same indexes.
        row("DeliveryNote") = Choose(ComboBoxInvoice.SelectedIndex + 1, "General", "From SO", "From SI")
        row("DeliveryType") = IIf(RbtExport.Checked, "E", "L")
        row("Order_Id") = Val(txtOrderNo.Tag)
        row("Order_Ref_Num") = Trim(txtOrderNo.Text)
        row("Order_Ref_date") = DtToYMD(PoDateDatetimepicker.Value)
        ' The branch text is kept as Add1 only when no branch was picked. DC_Help puts Add1 back
        ' into the branch box when Branch_Id is 0.
        row("Add1") = IIf(Val(TextBoxBranch.Tag) = 0, Trim(TextBoxBranch.Text), "")
        row("Add2") = Trim(txtAddress.Text)
        row("DC_PO_NO") = Trim(TextBoxDC_PO_No.Text)
        row("DC_PO_Date") = DtToYMD(DC_PO_Date.Value)
        row("Remarks") = Trim(TextBoxRemarks.Text)
        row("Total_Amount") = Val(TextBoxTotalAmount.Text)
        ' Index 1 means the round-off is taken off ("-"), and anything else adds it ("+"),
        ' matching GridCalculation.
        row("RoundOff") = IIf(cmbRoundOff.SelectedIndex = 1, "-", "+")
        row("RoundOffAmt") = Val(txtRoundOff.Text)
        row("Round_off_status") = IIf(CheckBoxRoundoff.Checked, "Y", "N")
        row("CPerson") = Trim(txtContactPerson.Text)
        row("CContactNo") = Trim(txtContactNo.Text)
        row("OrderedBy") = Trim(txtOrderedBy.Text)
        row("DispatchedBy") = Trim(txtDispatchedBy.Text)
        row("Get_Product_From_Pi") = IIf(ChkItemFromPI.Checked, "Y", "N")
        row("Get_Product_From_Quotation") = IIf(ChkItemFromQuotation.Checked, "Y", "N")
        row("Created_By") = gblUserId
        row("Created_On") = DtToYMD(Today)
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_Delivery_Chellan_Detail")
        For Each Col As String In {"Delivery_Chellan_Detail_Id:Int64", "Delivery_Chellan_Id:Int64", "Order_Id:Int64", "Order_Dtl_ID:Int64", "Product_Details_Id:Int64", "OtherDesc",
                "UOM_Id:Int64", "Act_UOM:Int64", "Sec_UOM:Int64", "ConQty:Double", "Quantity:Double", "Act_Qty:Double", "Sec_Qty:Double", "Rate:Double", "Act_Rate:Double",
                "Sec_Rate:Double", "MRP_Rate:Double", "Discount:Double", "Amount:Double", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLProduct
                ' Only the product id decides whether a row is sent, so blank rows are skipped.
                If Val(.CellTag) = 0 Then Continue For
                row = Dt.NewRow
                ' Every line goes with detail id 0 and OpType "New", including when a challan is
                ' edited.
                row("Delivery_Chellan_Detail_Id") = 0
                row("Delivery_Chellan_Id") = Val(TextboxDCNo.Tag)
                row("Product_Details_Id") = Val(.CellTag)
                ' The sales order cell's tag holds the order id, and the quantity cell's tag holds
                ' the order line id. Lines_Retrieve writes them back to the same places.
                .Col = COLSalesOrder : row("Order_Id") = Val(.CellTag)
                .Col = COLAct_Qty : row("Order_Dtl_ID") = Val(.CellTag) : row("Act_Qty") = Val(.Text)
                .Col = COLOtherDesc : row("OtherDesc") = Trim(.Text)
                .Col = COLItemCode : row("ConQty") = Val(.CellTag)
                .Col = COLPri_Unit : row("UOM_Id") = Val(.CellTag)
                .Col = COLAct_Unit : row("Act_UOM") = Val(.CellTag)
                .Col = COLSec_Unit : row("Sec_UOM") = Val(.CellTag)
                .Col = COLSec_Qty : row("Sec_Qty") = Val(.Text)
                .Col = COLAct_Rate : row("Act_Rate") = Val(.Text)
                .Col = COLSec_Rate : row("Sec_Rate") = Val(.Text)
                .Col = COLMRP : row("MRP_Rate") = Val(.Text)
                .Col = COLDiscper : row("Discount") = Val(.Text)
                .Col = COLAmount : row("Amount") = Val(.Text)
                ' The stock moves in the primary unit: a line entered in the secondary unit is divided by its factor.
                If Val(row("Act_UOM")) = Val(row("UOM_Id")) Or Val(row("ConQty")) = 0 Then
                    ' When the line is in the primary unit, or its factor is 0, quantity and rate
                    ' are copied as they are, so a zero factor never divides.
                    row("Quantity") = row("Act_Qty") : row("Rate") = row("Act_Rate")
                Else
                    ' For example, 24 in the secondary unit with a factor of 12 gives Quantity 2,
                    ' and an Act_Rate of 5 gives Rate 60.
                    row("Quantity") = Val(row("Act_Qty")) / Val(row("ConQty")) : row("Rate") = Val(row("Act_Rate")) * Val(row("ConQty"))
                End If
                row("OpType") = "New"
                ' One line without a positive quantity stops the whole save before anything is
                ' sent.
                If Val(row("Act_Qty")) <= 0 Then MsgBox("Please Enter the Quantity", MsgBoxStyle.Information, Me.Text) : Exit Sub
                Dt.Rows.Add(row)
            Next
        End With
        If Dt.Rows.Count = 0 Then MsgBox("Please Enter the Product Details", MsgBoxStyle.Information, Me.Text) : Exit Sub
        MyDataSet.Tables.Add(Dt)

        Dim xmlDoc As New Xml.XmlDocument
        ' GetXml writes the DataSet with elements named after its tables and columns. Its root
        ' element is what the service receives.
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().DeliveryChellanSave(xmlDoc.DocumentElement)
        ' A numeric reply is taken as the saved challan's id. Any other reply is shown as a
        ' message, and the screen stays in New or Edit for correction.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Optype = ""
        ' Reloading by id clears the screen, shows the stored challan and sets the toolbar for
        ' edit or delete.
        DC_Help(Val(Result))
    End Sub

    ''' <summary>
    ''' Finds a challan of this company, branch and type by the challan help (or by its id after a save) and shows its
    ''' header, its lines and totals.
    ''' </summary>
    Private Sub DC_Help(Optional ByVal DCId As Long = 0)
        Dim GetId As clsGblSearch.ELMEVEX_DeliveryChellanType
        Try
            ' Without an id, the typed number is the search text. The lookup is always restricted
            ' to this company, the user's branch and the form's type, and quotes in the type are
            ' doubled for the SQL literal.
            GetId = New clsGblSearch().ELMEVEX_DeliveryChellanHelp(IIf(DCId = 0, Trim(TextboxDCNo.Text), ""), " and DCH.Company_Id=" & Val(gblCompId) & " and DCH.CBranch_Id=" & Val(gblBranchId) &
                " and DCH.Type='" & Replace(DCType, "'", "''") & "'" & IIf(DCId = 0, "", " and DCH.Delivery_Chellan_Id=" & DCId))
            ' If the lookup is cancelled or finds nothing, the current screen is left as it was.
            If Not GetId.Ret Then Exit Sub
            ClearText()
            TextboxDCNo.Tag = GetId.Delivery_Chellan_Id : TextboxDCNo.Text = GetId.Delivery_Chellan_No
            ' The date must arrive as dd/MM/yyyy. Any other shape throws and ends in the Catch
            ' below.
            DateTimePickerDCDate.Value = Date.ParseExact(Trim(GetId.Delivery_Chellan_Date), "dd/MM/yyyy", CultureInfo.InvariantCulture)
            TextBoxName.Text = GetId.Customer_Name : TextBoxName.Tag = GetId.Customer_Id
            TextBoxCustomerCode.Text = GetId.Customer_Code : TextBoxCustomerCode.Tag = GetId.Customer_Id
            TextBoxCBranchName.Text = GetId.CBranch_Name : TextBoxCBranchName.Tag = GetId.CBranch_Id
            ' A stored branch id reloads the branch with its contact, state code and distance.
            ' Otherwise the saved Add1 text goes back into the branch box.
            If GetId.Branch_Id <> 0 Then Branch_Retrieve(GetId.Branch_Id) Else TextBoxBranch.Text = GetId.add1
            txtAddress.Text = GetId.add2
            txtdepartment.Text = GetId.department
            TextBoxDeliveryToName.Text = GetId.Consignee_Name : TextBoxDeliveryToName.Tag = GetId.Consignee_Id
            txtCurrency.Text = GetId.CURRENCY_DESC : txtCurrency.Tag = GetId.CURRENCY_ID
            txtExRate.Text = Format(GetId.EXCHANGE_RATE, "0.00")
            TxtWarehouse.Text = GetId.WarehouseName : TxtWarehouse.Tag = GetId.WarehouseID
            ComboBoxInvoice.SelectedIndex = IIf(GetId.DeliveryNote = "From SO", 1, IIf(GetId.DeliveryNote = "From SI", 2, 0))
            If GetId.DeliveryType = "E" Then RbtExport.Checked = True Else RbtLocal.Checked = True
            txtOrderNo.Text = GetId.Order_Ref_Num
            TextBoxDC_PO_No.Text = GetId.PO_No
            TextBoxRemarks.Text = GetId.Remarks
            ' A stored "-" selects index 1 (take off), and any other value selects index 0 (add).
            cmbRoundOff.SelectedIndex = IIf(Trim(GetId.RoundOff) = "-", 1, 0)
            txtRoundOff.Text = GetId.RoundOffAmt
            txtContactPerson.Text = GetId.CPerson
            txtContactNo.Text = GetId.CContactNo
            txtOrderedBy.Text = GetId.OrderedBy
            txtDispatchedBy.Text = GetId.DispatchedBy
            ChkItemFromPI.Checked = (GetId.GetProductFromPi = "Y")
            ChkItemFromQuotation.Checked = (GetId.GetProductFromQuotation = "Y")
            Lines_Retrieve(GetId.Delivery_Chellan_Id)
            ' After ClearText Optype is empty, so the round-off is not recomputed. The stored
            ' amount and sign are applied to the lines' sum instead.
            GridCalculation(1)
            ' The stored total then replaces the recomputed one.
            TextBoxTotalAmount.Text = Format(GetId.Total_Amount, Gen_Roundoff_Format)
            ToolbarWhenEditOrDelete(tbrGeneral)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>The stored lines of the challan, into the grid's columns as the save reads them.</summary>
    Private Sub Lines_Retrieve(ByVal DCId As Long)
        ' The challan id is passed as a parameter. The left joins keep a line whose category, unit
        ' or order is missing, with an empty text, and the detail-id order keeps the lines in
        ' their stored order.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select D.*,P.Product_Details_Description,P.ItemCode,P.Category_Id,isnull(C.Category_Description,'') as Category_Description," &
            "isnull(U.UOM_Description,'') as UOM_Description,isnull(A.UOM_Description,'') as Act_UOMDesc,isnull(S.UOM_Description,'') as Sec_UOMDesc,isnull(O.prefix_order_no,'') as Order_No" &
            " from ELMEVEX_Delivery_Chellan_Detail as D inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=D.Product_Details_Id" &
            " left outer join ELMEVEX_PRODUCT_CATEGORY_MST as C on C.Category_Id=P.Category_Id left outer join ELMEVEX_UOM_MST as U on U.UOM_Id=D.UOM_Id" &
            " left outer join ELMEVEX_UOM_MST as A on A.UOM_Id=D.Act_UOM left outer join ELMEVEX_UOM_MST as S on S.UOM_Id=D.Sec_UOM" &
            " left outer join ELMEVEX_SalesOrder_Hdr as O on O.Order_Id=D.Order_Id where D.Delivery_Chellan_Id=@Id order by D.Delivery_Chellan_Detail_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Id", .DbType = WovenServ.DbType.Int64, .Value = DCId}})
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        With GridDetails
            ' The grid keeps at least one row even when the challan has no lines.
            .MaxRows = Math.Max(1, ds.Tables(0).Rows.Count)
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim r As DataRow = ds.Tables(0).Rows(i)
                .Row = i + 1
                ' Every loaded line is marked in use so GridCalculation counts it. The amount
                ' column is filled by that recompute, not here.
                .Col = COLSel : .Text = "1"
                .Col = COLSalesOrder : .Text = Trim(r("Order_No").ToString) : .CellTag = Val(r("Order_Id"))
                .Col = COLCategory : .Text = Trim(r("Category_Description").ToString) : .CellTag = Val(r("Category_Id"))
                ' The factor goes back into the item code cell's tag, where Save reads ConQty.
                .Col = COLItemCode : .Text = Trim(r("ItemCode").ToString) : .CellTag = Val(r("ConQty"))
                .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Details_Id"))
                .Col = COLOtherDesc : .Text = Trim(r("OtherDesc").ToString)
                .Col = COLAct_Unit : .Text = Trim(r("Act_UOMDesc").ToString) : .CellTag = Val(r("Act_UOM"))
                .Col = COLPri_Unit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id"))
                .Col = COLSec_Unit : .Text = Trim(r("Sec_UOMDesc").ToString) : .CellTag = Val(r("Sec_UOM"))
                .Col = COLMRP : .Text = Format(Val(r("MRP_Rate")), "#0.00")
                ' The order line id goes back into the quantity cell's tag, where Save reads
                ' Order_Dtl_ID.
                .Col = COLAct_Qty : .Text = Format(Val(r("Act_Qty")), Gen_Roundoff_Format) : .CellTag = Val(r("Order_Dtl_ID"))
                .Col = COLDiscper : .Text = Format(Val(r("Discount")), "#0.00")
                .Col = COLAct_Rate : .Text = Format(Val(r("Act_Rate")), Gen_Roundoff_Format)
            Next
        End With
    End Sub

    ''' <summary>The challan's lines (USP_Delivery_Challan_Details_Report) in the delivery challan report.</summary>
    Private Sub DC_Print(ByVal DCId As Long)
        ' The condition string and the company id go to the stored procedure. The XML it returns
        ' is turned back into a DataSet.
        Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Delivery_Challan_Details_Report", {
            New WovenServ.SqlParameter With {.ParameterName = "@StrCond", .DbType = WovenServ.DbType.String, .Value = " and DCH.Delivery_Chellan_Id=" & DCId},
            New WovenServ.SqlParameter With {.ParameterName = "@CompanyId", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)}}).OuterXml, "")
        ' When the procedure returns no rows, a message is shown and no viewer opens.
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Dim Viewer As New frmRDLCReportViewer
        ' The report file is looked for in an RDLC folder under the program's start-up folder.
        Viewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\DeliveryChallanReport.rdlc"
        Dim Params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        ' Each pair is a parameter name and its value. The parameter is added first, then its
        ' single value.
        For Each P As String() In {({"CompanyName", gblCompDet.Company}), ({"CompanyAddress", gblCompDet.Addr1 & "," & gblCompDet.Addr2 & "," & gblCompDet.Addr3}),
                                   ({"ReportHeading", "Delivery Challan No : " & Trim(TextboxDCNo.Text)}), ({"CustomerName", " For the Customer :" & Trim(TextBoxName.Text)})}
            Params.Add(New Microsoft.Reporting.WinForms.ReportParameter With {.Name = P(0)})
            Params(Params.Count - 1).Values.Add(P(1))
        Next
        ' The data source name must match the dataset name the report uses.
        Viewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Delivery_Challan_Report_USP_Delivery_Challan_Details_Report", ds.Tables(0)))
        Viewer.ReportViewer1.LocalReport.SetParameters(Params)
        Viewer.ShowInTaskbar = True
        Viewer.ReportViewer1.RefreshReport()
        Viewer.Show()
    End Sub

#End Region

End Class
End Namespace
