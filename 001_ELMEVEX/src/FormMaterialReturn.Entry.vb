' Enters, finds, prints and deletes debit notes that return goods bought on a purchase bill. In
' New mode the bill help fills the supplier, warehouse and tax details, plus the bill's lines with
' the quantity still open; the user types return quantities, and GridCalculation updates the
' amounts on each edit. Save reads header values from the boxes and each line's ids from the
' grid's CellTags, builds the header and detail tables, and sends them to SuppilerReturnSave.
' DN_Help loads a stored note into the same controls through Fill_Lines. Optype, empty when idle,
' decides which helps and toolbar actions run.
Imports System.Globalization

Namespace ELMEVEX
Partial Public Class FormMaterialReturn
    Inherits System.Windows.Forms.Form

#Region "Load"

    ''' <summary>Reads the company and branch parameters the screen works by and shows the idle screen.</summary>
    Private Sub FormMaterialReturn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteTaxLedgers()
        ' A parameter row may exist for this branch and for branch 0; ordering by Branch_ID
        ' descending puts the branch's own row first, and that row is used. E.g. rows for branches
        ' 3 and 0, with the user at branch 3, give row 3.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("Select * From ELMEVEX_PARAMETERS_MST Where Company_Id=@Company_Id And Branch_ID In (@Branch_ID,0) Order By Branch_ID Desc", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_ID", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)}})
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            Dim Param As DataRow = ds.Tables(0).Rows(0)
            ' Each value is read only if its column exists, and is trimmed and upper-cased; with
            ' no parameter row, WithInv and Stock_Applicable keep their previous values.
            If Param.Table.Columns.Contains("With_Inventory") Then WithInv = UCase(Trim(Param("With_Inventory").ToString))
            If Param.Table.Columns.Contains("IsStockApplicable") Then Stock_Applicable = UCase(Trim(Param("IsStockApplicable").ToString))
        End If
        Init()
        ' Opened from a register's row (FormItemDetails): the note whose id it put in RPurBillId.
        If Trim(CStr(Me.Tag)) = "ItemDebitNote" AndAlso RPurBillId > 0 Then DN_Help(RPurBillId)
    End Sub

    ''' <summary>The idle screen: nothing open until Add or a search.</summary>
    Private Sub Init()
        ' Optype is cleared, giving the idle state that DN_Help and TextBoxMRNo_KeyDown require.
        Optype = ""
        ClearText()
        ' The supplier comes from the chosen bill, so its name cannot be typed.
        TextBoxName.ReadOnly = True
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    Private Sub ClearText()
        ' Each box loses both text and Tag, so any id it carried is gone and Save would send 0 for
        ' it.
        For Each Txt As TextBox In {TextBoxMRNo, TextBoxName, TxtPurNo, TxtWarehouse, TextBoxRemarks, txtRegType, txtStateCode, txtDebitDisc, txtRoundOff}
            Txt.Text = "" : Txt.Tag = ""
        Next
        DateTimePickerMRNoDt.Value = Today
        RbtLocal.Checked = True
        ChckboxIgstapplicable.Checked = False
        ' Index 0 of the bill type combo is saved as AgainstRef and index 1 as NewRef; for
        ' round-off, DN_Help selects index 1 for a minus sign.
        ComboBoxBillType.SelectedIndex = 0
        cmbRoundOff.SelectedIndex = 0
        ClearText_BillType()
    End Sub

#End Region

#Region "ToolBar"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                ' Add starts at the purchase bill box, the only place a new note gets its bill and
                ' lines.
                TxtPurchaseBillNo.Focus()
            Case "Edit"
                ' Edit and Delete need a loaded note, whose id is kept in the note number box Tag.
                If Val(TextBoxMRNo.Tag) = 0 Then Exit Sub
                Optype = "Edit"
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If Val(TextBoxMRNo.Tag) = 0 Then Exit Sub
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' The service receives the note id, an empty text and the bill id; a non-empty
                ' reply is shown and the note stays on screen.
                Dim Result As String = New WovenServ.WovenService().SuppilerReturnDelete(Val(TextBoxMRNo.Tag), "", Val(TxtPurchaseBillNo.Tag))
                If Result <> "" Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                Init()
            Case "Save"
                Save()
            Case "Mode"
                ' Cancel asks for confirmation only while an entry is open; an idle screen is just
                ' reset.
                If Optype <> "" AndAlso MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
            Case "Exit"
                Me.Close()
            Case "Print"
                Print()
            Case "Help"
                DN_Help()
        End Select
    End Sub

    Private Sub FormMaterialReturn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    ''' <summary>
    ''' Escape closes; Alt with a button's letter presses it (0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search,
    ''' 9 Print); Enter moves on, but not in the grids or the boxes whose Enter opens a help.
    ''' </summary>
    Private Sub FormMaterialReturn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            If e.KeyCode = Keys.Enter And Not TabControlDN.ContainsFocus And Not TxtPurchaseBillNo.Focused And Not TextBoxMRNo.Focused Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' A key's position in this array is the toolbar button index it presses. F1 fills
        ' positions 3 and 6 so the others line up; IndexOf returns 3 for it, which is excluded, so
        ' F1 presses nothing.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub FormMaterialReturn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub FormMaterialReturn_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

    End Sub

    Private Sub FormMaterialReturn_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Talt is reset on each activation, so an Alt held while switching windows does not carry
        ' over.
        Talt = 0
    End Sub

    Private Sub FormMaterialReturn_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

#End Region

#Region "Helps"

    ''' <summary>
    ''' Picks the purchase bill the goods go back against (of this company) and fills its supplier, warehouse and
    ''' lines, each with the quantity still to go back.
    ''' </summary>
    Private Sub TxtPurchaseBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPurchaseBillNo.KeyDown
        ' A bill can be picked only while adding; in Edit the bill and its lines stay as loaded.
        If Optype <> "New" Or (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Then Exit Sub
        ' The typed text is the search text, limited to this company's bills.
        Dim Getid As clsGblSearch.ELMEVEX_PurchaseBillType = New clsGblSearch().ELMEVEX_PurchaseBillNewHelp(Trim(TxtPurchaseBillNo.Text), " and H.Company_Id=" & Val(gblCompDet.CompanyId))
        If Not Getid.Ret Then Exit Sub
        TxtPurchaseBillNo.Text = Getid.PurNo
        TxtPurchaseBillNo.Tag = Getid.PurId
        TxtPurNo.Text = Getid.PurInvNo
        TextBoxName.Text = Getid.Supplier_Name
        TextBoxName.Tag = Getid.Supplier_Id
        TxtWarehouse.Text = Getid.WarehouseName
        TxtWarehouse.Tag = Getid.WarehouseID
        txtCurrency.Tag = Getid.CurrencyId
        ' An exchange rate of 0 is shown as 1.00.
        txtExRate.Text = Format(IIf(Getid.EXCHANGE_RATE = 0, 1, Getid.EXCHANGE_RATE), "0.00")
        txtRegType.Text = Getid.RegisterType
        txtStateCode.Text = Getid.StateCode
        ' Only Y checks the IGST box; any other value leaves it unchecked.
        ChckboxIgstapplicable.Checked = (Trim(Getid.IGSTApplicable) = "Y")
        ' Each bill line comes with the quantity still open, Quantity less ReturnQty with nulls as
        ' 0 (e.g. 10 bought and 3 already returned gives 7), and a return quantity of 0 for the
        ' user to fill. The bill's VAT_Percentage is shown as the CGST rate.
        Fill_Lines(ModMain.FillDatasetFromQuery("select D.PurDtlId,D.Category_Id,D.Product_Details_Id,P.Product_Details_Description,P.ItemCode,D.Act_UOM,D.UOM_Id,U.UOM_Code," &
            "isnull(D.ConQty,0) as ConQty,isnull(D.Quantity,0)-isnull(D.ReturnQty,0) as Pur_Qty,0 as Return_Qty,isnull(D.Purchase_Rate,0) as Rate," &
            "isnull(D.Discount_Percentage,0) as Discount_Percentage,isnull(D.GSTPer,0) as GSTPer,isnull(D.TaxId,0) as TaxId,isnull(D.VAT_Percentage,0) as CGSTPer," &
            "isnull(D.SGSTId,0) as SGSTId,isnull(D.SGSTPer,0) as SGSTPer,isnull(D.IGSTId,0) as IGSTId,isnull(D.IGSTPer,0) as IGSTPer" &
            " from Elmevex_PurchaseBill_Dtl as D left outer join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=D.Product_Details_Id" &
            " left outer join ELMEVEX_UOM_MST as U on U.UOM_Id=D.UOM_Id where D.PurId=@Id order by D.PurDtlId", {
            New WovenServ.SqlParameter With {.ParameterName = "@Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Getid.PurId)}}))
    End Sub

    ''' <summary>Shows lines (a bill's or a stored note's): the bill line id rides on the purchased quantity cell.</summary>
    Private Sub Fill_Lines(ByVal ds As DataSet)
        ' The grid is emptied first, so a missing DataSet, or one with no table, leaves no rows.
        GridDetails.MaxRows = 0
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        GridDetails.MaxRows = ds.Tables(0).Rows.Count
        With GridDetails
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim r As DataRow = ds.Tables(0).Rows(i)
                .Row = i + 1
                ' Every line is marked selected.
                .Col = COLSel : .Text = 1
                .Col = COLCategory : .CellTag = Val(r("Category_Id"))
                .Col = COLItemCode : .Text = Trim(r("ItemCode").ToString)
                .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Details_Id"))
                .Col = COLAct_Unit : .CellTag = Val(r("Act_UOM"))
                .Col = COLUnit : .Text = Trim(r("UOM_Code").ToString) : .CellTag = Val(r("UOM_Id"))
                .Col = COLSecOrderedQty : .CellTag = Val(r("ConQty"))
                .Col = ColAct_Rec_Qty : .Text = Format(Val(r("Pur_Qty")), Gen_Roundoff_Format) : .CellTag = Val(r("PurDtlId"))
                ' A zero return quantity is left blank; a stored note's quantities show as saved.
                .Col = ColAct_Ret_Qty : .Text = IIf(Val(r("Return_Qty")) = 0, "", Format(Val(r("Return_Qty")), Gen_Roundoff_Format))
                .Col = ColReturnRate : .Text = Format(Val(r("Rate")), Gen_Roundoff_Format)
                .Col = ColDiscPer : .Text = Format(Val(r("Discount_Percentage")), "#0.00")
                .Col = ColGSTPer : .Text = Format(Val(r("GSTPer")), "#0.00")
                ' Tax ledger ids ride on the ledger columns' CellTags and the rates on the rate
                ' columns' text; Save reads both back from the same cells.
                .Col = ColCGSTLedger : .CellTag = Val(r("TaxId"))
                .Col = ColCGSTPer : .Text = Format(Val(r("CGSTPer")), "#0.00")
                .Col = ColSGSTLedger : .CellTag = Val(r("SGSTId"))
                .Col = ColSGSTPer : .Text = Format(Val(r("SGSTPer")), "#0.00")
                .Col = ColIGSTLedger : .CellTag = Val(r("IGSTId"))
                .Col = ColIGSTPer : .Text = Format(Val(r("IGSTPer")), "#0.00")
            Next
        End With
        ' GridCalculation(1) runs once all lines are in, the same call Save makes before reading
        ' the totals.
        GridCalculation(1)
    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' Each edit recalculates the row being edited.
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    ''' <summary>Looks up a stored debit note of this company and shows it with its lines.</summary>
    Private Sub DN_Help(Optional ByVal ReturnId As Long = 0)
        ' A note loads only on an idle screen, so an open entry is never overwritten.
        If Optype <> "" Then Exit Sub
        ' With a ReturnId, as passed from a register, the search text is dropped and the filter
        ' pins that one note; otherwise the typed note no is the search text. Both searches are
        ' limited to this company.
        Dim Getid As clsGblSearch.ELMEVEX_MatrialReturnGridSearch = New clsGblSearch().MartialRetSearchHead(IIf(ReturnId = 0, Trim(TextBoxMRNo.Text), ""), " and MH.Company_Id=" & Val(gblCompDet.CompanyId) & IIf(ReturnId = 0, "", " and MH.Return_Id=" & ReturnId))
        If Not Getid.Ret Then Exit Sub
        ClearText()
        TextBoxMRNo.Text = Getid.Mr_No
        TextBoxMRNo.Tag = Getid.Return_Id
        ' The note date comes as dd/MM/yyyy text and is parsed with the invariant culture.
        DateTimePickerMRNoDt.Value = Date.ParseExact(Trim(Getid.Mr_Date), "dd/MM/yyyy", CultureInfo.InvariantCulture)
        ' NewRef selects index 1 and anything else index 0, matching how Save maps the index back.
        ComboBoxBillType.SelectedIndex = IIf(Trim(Getid.DNType) = "NewRef", 1, 0)
        TxtPurchaseBillNo.Text = Getid.PO_Receipt_No
        ' The bill id kept in this Tag is what Delete passes to the service.
        TxtPurchaseBillNo.Tag = Getid.GRN_Id
        TxtPurNo.Text = Getid.PurInvNo
        TextBoxName.Text = Getid.Customer_Name
        TextBoxName.Tag = Getid.Supplier_Id
        TxtWarehouse.Text = Getid.WareHouse
        TxtWarehouse.Tag = Getid.WareHouse_Id
        txtCurrency.Tag = Getid.CurrencyId
        txtExRate.Text = Format(Val(Getid.EXCHANGE_RATE), "0.00")
        TextBoxRemarks.Text = Getid.Remarks
        txtRegType.Text = Getid.RegisterType
        txtStateCode.Text = Getid.StateCode
        ChckboxIgstapplicable.Checked = (Trim(Getid.IGSTApplicable) = "Y")
        txtDebitDisc.Text = Format(Val(Getid.MaterialReturn_DiscAmt), Gen_Roundoff_Format)
        ' A round-off sign of - selects index 1; anything else selects index 0.
        cmbRoundOff.SelectedIndex = IIf(Trim(Getid.RoundOff) = "-", 1, 0)
        txtRoundOff.Text = Format(Val(Getid.RoundOffAmt), Gen_Roundoff_Format)
        ' Stored lines use the same column names as the bill query, so Fill_Lines shows both the
        ' same way.
        Fill_Lines(ModMain.FillDatasetFromQuery("select D.PurDtlId,D.Category_Id,D.Product_Details_Id,P.Product_Details_Description,P.ItemCode,D.Act_UOM,D.UOM_Id,U.UOM_Code," &
            "D.ConQty,D.Pur_Qty,D.Return_Qty,D.Rate,D.Discount_Percentage,D.GSTPer,D.TaxId,D.CGSTPer,D.SGSTId,D.SGSTPer,D.IGSTId,D.IGSTPer" &
            " from ELMEVEX_MaterialReturn_Detail as D left outer join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=D.Product_Details_Id" &
            " left outer join ELMEVEX_UOM_MST as U on U.UOM_Id=D.UOM_Id where D.Return_Id=@Id order by D.Return_Dtl_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Getid.Return_Id)}}))
        ToolbarWhenDisplay(tbrGeneral)
    End Sub

    Private Sub TextBoxMRNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxMRNo.KeyDown
        ' Enter or F2 in the note number box searches, but only while idle.
        If Optype = "" And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then DN_Help()
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Stores the debit note (ELMEVEX_MaterialReturn_Header) and its lines (ELMEVEX_MaterialReturn_Detail) through
    ''' SuppilerReturnSave: the goods go out of the note's warehouse and the bill is debited with the net amount. A
    ''' line may not send back more than the bill line still has (the server answers "Return Qty Exceeds Purchase Qty").
    ''' </summary>
    Private Sub Save()
        ' Only an open Add or Edit can save.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        ' A note without a chosen bill is refused before anything is built.
        If Val(TxtPurchaseBillNo.Tag) = 0 Then MsgBox("Please Select Purchase Bill No", MsgBoxStyle.Information, Me.Text) : TxtPurchaseBillNo.Focus() : Exit Sub
        ' Amounts are recalculated before the total boxes are read into the header.
        GridCalculation(1)
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("ELMEVEX_MaterialReturn_Header")
        ' Each entry is name:type, or just a name for a String column; e.g. Return_Id:Int64 gives
        ' an Int64 column Return_Id, while Mr_Date gives a String one.
        For Each Col As String In {"Return_Id:Int64", "Mr_No:Int64", "Mr_Date", "DNType", "PurId:Int64", "Supp_Id:Int64", "Company_Id:Int64", "Branch_Id:Int64",
                                   "WareHouse_Id:Int64", "CurrencyId:Int64", "EXCHANGE_RATE:Double", "Total_Amount:Double", "Discount_Amount:Double", "ExciseAmt:Double",
                                   "VAT_Amount:Double", "SGSTAmt:Double", "IGSTAmt:Double", "Net_Amount:Double", "Remarks", "PBType", "StateCode",
                                   "RoundOff", "RoundOffAmt:Double", "Round_off_status", "MaterialReturn_DiscAmt:Double", "Fiscal_Year", "Created_By:Int64", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' The note id is the loaded note's Tag, 0 for a new note; Mr_No is Val of the box, 0 when
        ' it is empty.
        row("Return_Id") = Val(TextBoxMRNo.Tag) : row("Mr_No") = Val(TextBoxMRNo.Text)
        row("Mr_Date") = DtToYMD(DateTimePickerMRNoDt.Value)
        row("DNType") = IIf(ComboBoxBillType.SelectedIndex = 1, "NewRef", "AgainstRef")
        row("PurId") = Val(TxtPurchaseBillNo.Tag) : row("Supp_Id") = Val(TextBoxName.Tag)
        row("Company_Id") = Val(gblCompId) : row("Branch_Id") = Val(gblBranchId)
        row("WareHouse_Id") = Val(TxtWarehouse.Tag)
        ' An exchange rate of 0 is sent as 1.
        row("CurrencyId") = Val(txtCurrency.Tag) : row("EXCHANGE_RATE") = IIf(Val(txtExRate.Text) = 0, 1, Val(txtExRate.Text))
        row("Total_Amount") = Val(TextBoxTotalAmount.Text) : row("Discount_Amount") = Val(TextBoxDiscount.Text)
        ' The CGST total goes out as VAT_Amount.
        row("ExciseAmt") = Val(txtExciseAmt.Text) : row("VAT_Amount") = Val(txtCGSTAmt.Text)
        row("SGSTAmt") = Val(txtSGSTAmt.Text) : row("IGSTAmt") = Val(txtIGSTAmt.Text)
        row("Net_Amount") = Val(TextBoxNetAmount.Text)
        row("Remarks") = Trim(TextBoxRemarks.Text) : row("PBType") = IIf(RbtImport.Checked, "Import", "Local")
        row("StateCode") = Trim(txtStateCode.Text)
        ' RoundOff carries the combo's text, the sign that DN_Help reads back.
        row("RoundOff") = cmbRoundOff.Text : row("RoundOffAmt") = Val(txtRoundOff.Text)
        row("Round_off_status") = IIf(CheckBoxRoundoff.Checked, "Y", "N")
        row("MaterialReturn_DiscAmt") = Val(txtDebitDisc.Text)
        row("Fiscal_Year") = gblFiscalYear : row("Created_By") = gblUserId
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_MaterialReturn_Detail")
        For Each Col As String In {"Return_Dtl_Id:Int64", "Return_Id:Int64", "PurDtlId:Int64", "Category_Id:Int64", "Product_Details_Id:Int64", "Act_UOM:Int64",
                                   "UOM_Id:Int64", "ConQty:Double", "Pur_Qty:Double", "Return_Qty:Double", "Rate:Double", "Discount_Percentage:Double", "DiscAmt:Double",
                                   "GSTPer:Double", "TaxId:Int64", "CGSTPer:Double", "SGSTId:Int64", "SGSTPer:Double", "IGSTId:Int64", "IGSTPer:Double", "Amount:Double", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With GridDetails
            ' Rows with no product id in their CellTag are skipped.
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLProduct
                If Val(.CellTag) = 0 Then Continue For
                row = Dt.NewRow
                ' Each line goes out with detail id 0 and OpType New, in Edit as well, tied to the
                ' note id from the Tag.
                row("Return_Dtl_Id") = 0 : row("Return_Id") = Val(TextBoxMRNo.Tag)
                row("Product_Details_Id") = Val(.CellTag)
                .Col = COLCategory : row("Category_Id") = Val(.CellTag)
                .Col = COLAct_Unit : row("Act_UOM") = Val(.CellTag)
                .Col = COLUnit : row("UOM_Id") = Val(.CellTag)
                .Col = COLSecOrderedQty : row("ConQty") = Val(.CellTag)
                ' The open bill quantity and the bill line id come from the same cell: its text
                ' and its CellTag.
                .Col = ColAct_Rec_Qty : row("Pur_Qty") = Val(.Text) : row("PurDtlId") = Val(.CellTag)
                .Col = ColAct_Ret_Qty : row("Return_Qty") = Val(.Text)
                .Col = ColReturnRate : row("Rate") = Val(.Text)
                .Col = ColDiscPer : row("Discount_Percentage") = Val(.Text)
                .Col = ColDisAmt : row("DiscAmt") = Val(.Text)
                .Col = ColGSTPer : row("GSTPer") = Val(.Text)
                .Col = ColCGSTLedger : row("TaxId") = Val(.CellTag)
                .Col = ColCGSTPer : row("CGSTPer") = Val(.Text)
                .Col = ColSGSTLedger : row("SGSTId") = Val(.CellTag)
                .Col = ColSGSTPer : row("SGSTPer") = Val(.Text)
                .Col = ColIGSTLedger : row("IGSTId") = Val(.CellTag)
                .Col = ColIGSTPer : row("IGSTPer") = Val(.Text)
                .Col = ColAmt : row("Amount") = Val(.Text)
                row("OpType") = "New"
                ' Only lines with a return quantity above 0 are sent; e.g. bill lines with return
                ' quantities 2, blank and 0 send one line.
                If Val(row("Return_Qty")) > 0 Then Dt.Rows.Add(row)
            Next
        End With
        ' A note with no quantity to return is refused before anything is sent.
        If Dt.Rows.Count = 0 Then MsgBox("Please Enter the Return Qty", MsgBoxStyle.Information, Me.Text) : Exit Sub
        MyDataSet.Tables.Add(Dt)

        Dim xmlDoc As New Xml.XmlDocument
        ' The DataSet goes to the service as the document element of its own XML.
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().SuppilerReturnSave(xmlDoc.DocumentElement)
        ' The reply is the saved note's Return_Id; a reply with Val 0 is shown as the message, and
        ' the entry stays open.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Optype = ""
        ' The stored note number is read back by that id and shown, with the id in the Tag, so the
        ' screen now holds the saved note for Print and Delete.
        TextBoxMRNo.Text = ModMain.FillDatasetFromQuery("select Mr_No from ELMEVEX_MaterialReturn_Header where Return_Id=@Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Result)}}).Tables(0).Rows(0)(0).ToString
        TextBoxMRNo.Tag = Val(Result)
        ToolbarWhenDisplay(tbrGeneral)
    End Sub

#End Region

    ' Print: the debit note's item lines (USP_MaterialReturn_Detail_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' The note id comes from the number box Tag, which is 0 after ClearText; the header values
        ' printed are the ones on screen.
        VoucherPrint(Me, Val(TextBoxMRNo.Tag), "@Return_Id", "USP_MaterialReturn_Detail_RdlcPrint", "MaterialReturn_Print",
                     "VoucherNo", TextBoxMRNo.Text, "VoucherDate", Format(DateTimePickerMRNoDt.Value, "dd/MM/yyyy"), "Ledger", TextBoxName.Text, "Amount", TextBoxNetAmount.Text, "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
