' Records the receipt of a stored material transfer into the receiving warehouse. Add clears the
' screen and sets Optype to New. Enter or F2 in the transfer number then picks a transfer that
' still has goods to come, copies its warehouses, and fills the grid through Lines_Of and
' Fill_Lines. The quantities received are typed into the grid, and Save sends a header and its
' lines as one XML document to MaterialTransferReceiptSave. A successful save reloads the receipt
' through Retrive_Edit, which leaves the form idle. The pick helps answer only in New or Edit, the
' receipt lookup only while idle, and Delete calls its own service method directly.
Namespace ELMEVEX
Partial Public Class FormMaterialTransferReceipt
    Inherits System.Windows.Forms.Form

#Region "Initialize"

    ''' <summary>The idle screen: all cleared, the receipt number left open to look a saved receipt up.</summary>
    Private Sub ClearText()
        ' An empty Optype is the idle mode: the receipt lookup answers, while Save and the other
        ' helps do not.
        Optype = ""
        ' The Tag holds the stored receipt's id; an empty Tag reads as 0 through Val, which Save
        ' sends as the id of a new receipt.
        TextBoxTRNo.Text = "" : TextBoxTRNo.Tag = ""
        DateTimePickerTrDate.Value = Today
        ' The receiving branch starts as the logged-in branch, and the branch help can change it
        ' in New or Edit.
        TextBoxBranchName.Text = gblBranchDet.Branch_Name : TextBoxBranchName.Tag = gblBranchId
        ' The Tag holds the picked transfer's id, which both the grid help and Save require.
        TextBoxMtrNo.Text = "" : TextBoxMtrNo.Tag = ""
        DateTimePickerMtrDate.Value = Today
        TextBoxName.Text = "" : TextBoxName.Tag = ""
        TxtWarehouse.Text = "" : TxtWarehouse.Tag = ""
        TextBoxRemarks.Text = ""
        LabelPaymentCaption.Visible = False
        With GridDetails
            ' Setting MaxRows to 0 drops every line, then 1 leaves a single empty line.
            .MaxRows = 0
            .MaxRows = 1
            ' Each entry is "column:caption"; the caption is written into row 0, the grid's header
            ' row, of the numbered column.
            For Each H In {COLSel & ":Sel", COLCategory & ":Category", COLItemCode & ":Item Code", COLProduct & ":Product", COLAct_Unit & ":Act Unit",
                           COLUnit & ":Unit", COLSecUnit & ":Sec Unit", COLActStockQty & ":Act Stock", COLPriStockQty & ":Stock", COLStockQty & ":Sec Stock",
                           COLActTransQty & ":Act Trans Qty", COLPriTransQty & ":Transfer Qty", COLTransQty & ":Sec Trans Qty", COLActReceiveQty & ":Act Receive Qty",
                           COLPriReceiveQty & ":Receive Qty", COLReceiveQty & ":Sec Receive Qty", COLQtyMismatch & ":Mismatch", COLRemarks & ":Remarks", COLSerial & ":Serial"}
                .SetText(Val(H.Split(":"c)(0)), 0, H.Split(":"c)(1))
            Next
        End With
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
        ' Enable_Disable_Controls(False) also locked the receipt number, so it is reopened here
        ' for lookups.
        TextBoxTRNo.Enabled = True
    End Sub

    ''' <summary>
    ''' Unlike the transfer form, this also switches the branch box, so the branch stays editable in
    ''' New and Edit.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxTRNo.Enabled = Enable
        DateTimePickerTrDate.Enabled = Enable
        TextBoxMtrNo.Enabled = Enable
        TextBoxBranchName.Enabled = Enable
        TextBoxName.Enabled = Enable
        TxtWarehouse.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        GridDetails.Enabled = Enable
    End Sub

#End Region

#Region "Toolbar and form events"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                ' The receipt number stays locked and the focus goes to the transfer number,
                ' because a transfer must be picked before any line can be filled.
                TextBoxTRNo.Enabled = False
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxMtrNo.Focus()
            Case "Edit"
                Optype = "Edit"
                Enable_Disable_Controls(True)
                TextBoxTRNo.Enabled = False
                ' Edit keeps the receipt tied to its transfer: the transfer box is locked, and its
                ' key handler also answers only in New.
                TextBoxMtrNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Delete bypasses Save; the service gets the receipt's id and its transfer's id,
                ' and an empty answer means success.
                Dim Result As String = New WovenServ.WovenService().USP_MaterialTransRec_Delete(Val(TextBoxTRNo.Tag), Val(TextBoxMtrNo.Tag))
                ' Any other answer is shown as the message, and the form keeps the receipt.
                If Trim(Result) <> "" Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                ClearText()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ClearText()
            Case "Help"
                Receipt_Help()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub FormMaterialTransferReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ClearText()
    End Sub

    Private Sub FormMaterialTransferReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormMaterialTransferReceipt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub tbrGeneral_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbrGeneral.KeyDown
        ' Keys pressed while the toolbar has focus get the same Escape handling as the form.
        FormMaterialTransferReceipt_KeyDown(sender, e)
    End Sub

    Private Sub FormMaterialTransferReceipt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Talt = 0
    End Sub

    Private Sub FormMaterialTransferReceipt_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub FormMaterialTransferReceipt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

    End Sub

    Private Sub FormMaterialTransferReceipt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

#End Region

#Region "Helps and grid"

    ''' <summary>Looks a stored receipt of this company up (the toolbar's Search, or Enter / F2 in the receipt number).</summary>
    Private Sub Receipt_Help()
        ' The typed number seeds the search, and the condition limits it to the current company's
        ' receipts; a cancel changes nothing.
        Dim GetId As clsGblSearch.ELMEVEX_MaterilaTrasRecSearch = New clsGblSearch().ELMEVEX_MatTransRecSearchHelp(Trim(TextBoxTRNo.Text), " and MTH.Company_Id=" & Val(gblCompId))
        If GetId.Ret Then Retrive_Edit(GetId.Mt_Return_Id)
    End Sub

    Private Sub TextBoxTRNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTRNo.KeyDown
        ' The lookup runs only while idle, so it cannot replace a receipt being entered.
        If Optype = "" And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then Receipt_Help()
    End Sub

    ''' <summary>The branch that takes the goods in (this company's), picked by the branch help.</summary>
    Private Sub TextBoxBranchName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBranchName.KeyDown
        ' Only F2 or Enter, and only in New or Edit; other keys and modes leave the box alone.
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        ' The list is limited to the current company's branches.
        Dim GetId As clsGblSearch.ELMEVEX_CompanyBranchType = New clsGblSearch().ELMEVEX_CompanyBranchTransHelp(Trim(TextBoxBranchName.Text), " and TBM.Company_Id=" & Val(gblCompId))
        If Not GetId.Ret Then Exit Sub
        TextBoxBranchName.Text = Trim(GetId.Branch_Name)
        ' Save reads the receiving branch's id from this Tag.
        TextBoxBranchName.Tag = Val(GetId.Branch_Id)
    End Sub

    ''' <summary>The warehouse the goods left (TextBoxName) or come into (TxtWarehouse), picked by the warehouse help.</summary>
    Private Sub Warehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWarehouse.KeyDown, TextBoxName.KeyDown
        ' Same gate as the branch help: only F2 or Enter, and only in New or Edit.
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        Dim Box = CType(sender, TextBox)
        Dim GetId As clsGblSearch.ELMEVEX_WarehouseType = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(Box.Text), " and TBM.Company_Id=" & Val(gblCompId))
        If Not GetId.Ret Then Exit Sub
        Box.Text = Trim(GetId.Warehouse_Name)
        ' Save reads TxtWarehouse.Tag as the receiving warehouse and TextBoxName.Tag as the
        ' source.
        Box.Tag = Val(GetId.Warehouse_Id)
    End Sub

    ''' <summary>A help box emptied by typing loses what it had picked.</summary>
    Private Sub Help_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBranchName.KeyUp, TextBoxName.KeyUp, TxtWarehouse.KeyUp, TextBoxMtrNo.KeyUp
        ' Clearing the Tag makes Save see 0 for an emptied box instead of the earlier pick.
        If Trim(CType(sender, TextBox).Text) = "" Then CType(sender, TextBox).Tag = ""
    End Sub

    Private Sub LabelTRNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTRNo.Click
        ' Clicking a caption acts as F2 in its box and goes through the same mode checks.
        TextBoxTRNo_KeyDown(TextBoxTRNo, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub LabelBranch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBranch.Click
        TextBoxBranchName_KeyDown(TextBoxBranchName, New KeyEventArgs(Keys.F2))
    End Sub

    ''' <summary>The transfer's number and its date (Label3) both come with the transfer help.</summary>
    Private Sub LabelMrtNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelMrtNo.Click, Label3.Click
        TextBoxMtrNo_KeyDown(TextBoxMtrNo, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub LabelName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelName.Click
        Warehouse_KeyDown(TextBoxName, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub LblWarehouse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblWarehouse.Click
        Warehouse_KeyDown(TxtWarehouse, New KeyEventArgs(Keys.F2))
    End Sub

    ''' <summary>
    ''' Enter or F2 in the product column lists the lines of the picked transfer; the lines ticked there, of those still
    ''' to be received (or taken in by this receipt), become the receipt's lines.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        ' Only F2 or Enter in the product column, and only after a transfer has been picked.
        If (e.keyCode <> Keys.F2 And e.keyCode <> Keys.Return) Or GridDetails.ActiveCol <> COLProduct Or Val(TextBoxMtrNo.Tag) = 0 Then Exit Sub
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        GridDetails.Row = GridDetails.ActiveRow : GridDetails.Col = COLProduct
        ' The help lists the picked transfer's lines, seeded by the typed product text, and hands
        ' back the ids of the ticked products.
        Dim GetId As clsGblSearch.ELMEVEX_MaterialTransMulti = New clsGblSearch().ELMEVEX_ProductDetaMTHelpMulti(Trim(GridDetails.Text), " and BRH.Return_Id=" & Val(TextBoxMtrNo.Tag), 3)
        If Not GetId.Ret Then Exit Sub
        ' Both ids are passed, so during Edit the lines this receipt already holds come with their
        ' stored quantities next to the lines still to come.
        Dim Lines As DataTable = Lines_Of(Val(TextBoxTRNo.Tag), Val(TextBoxMtrNo.Tag))
        ' Select() returns a separate array of rows, so removing rows from the table inside the
        ' loop does not disturb it. Example: with products 5 and 9 ticked, only the lines of 5 and
        ' 9 stay.
        For Each r As DataRow In Lines.Select()
            If Array.IndexOf(GetId.Product_Id, CLng(Val(r("Product_Id")))) < 0 Then Lines.Rows.Remove(r)
        Next
        ' The grid is rebuilt from scratch, so lines typed earlier are replaced by the ticked
        ' ones.
        Fill_Lines(Lines)
    End Sub

    ''' <summary>A line whose product is emptied is dropped: Save takes the lines that have a product.</summary>
    Private Sub GridDetails_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyUpEvent) Handles GridDetails.KeyUpEvent
        If GridDetails.ActiveCol <> COLProduct Then Exit Sub
        GridDetails.Row = GridDetails.ActiveRow : GridDetails.Col = COLProduct
        ' An emptied product cell loses its id, so Save's check on that CellTag skips the line.
        If Trim(GridDetails.Text) = "" Then GridDetails.CellTag = ""
    End Sub

    ''' <summary>The quantity received takes a number.</summary>
    Private Sub GridDetails_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyPressEvent) Handles GridDetails.KeyPressEvent
        If GridDetails.ActiveCol <> COLPriReceiveQty Then Exit Sub
        GridDetails.Row = GridDetails.ActiveRow : GridDetails.Col = COLPriReceiveQty
        ' CheckNumber gets the cell's current text and the pressed key; when it returns True,
        ' setting keyAscii to 0 cancels the key.
        If New clsGblSearch().CheckNumber(GridDetails.Text, 2, New KeyPressEventArgs(ChrW(e.keyAscii))) Then e.keyAscii = 0
    End Sub

    Private Sub GridDetails_Advance(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_AdvanceEvent) Handles GridDetails.Advance

    End Sub

    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked

    End Sub

    Private Sub GridDetails_ClickEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_ClickEvent) Handles GridDetails.ClickEvent

    End Sub

    Private Sub GridDetails_DblClick(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_DblClickEvent) Handles GridDetails.DblClick

    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange

    End Sub

    ''' <summary>
    ''' Picks a transfer of this company that is still to be received in full, and lists its lines with what is still
    ''' to come as the quantity received.
    ''' </summary>
    Private Sub TextBoxMtrNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxMtrNo.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        ' A transfer can be picked only for a new receipt.
        If Optype <> "New" Then Exit Sub
        ' The extra conditions keep transfers of the current company with at least one line where
        ' the transferred quantity is above what has been received so far, a missing received
        ' quantity counting as 0.
        Dim GetId As clsGblSearch.ELMEVEX_MaterilaTrasReceipt = New clsGblSearch().ELMEVEX_MaterialTransferHelp(Trim(TextBoxMtrNo.Text), " and BRH.Company_Id=" & Val(gblCompId) & " and BRD.Transfer_Qty > isnull(BRD.ReceiptQty,0)")
        If Not GetId.Ret Then Exit Sub
        ' The text shows the transfer's number, and the Tag keeps its id, which Save sends.
        TextBoxMtrNo.Text = GetId.Mtr_No : TextBoxMtrNo.Tag = GetId.Return_Id
        ' The help returns the date as day/month/year text; ParseExact with the invariant culture
        ' reads it that way whatever the machine's settings, and throws FormatException on any
        ' other form.
        DateTimePickerMtrDate.Value = CDate(DateTime.ParseExact(GetId.Mtr_Date, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture))
        ' The transfer's source warehouse goes into TextBoxName, and its destination warehouse
        ' (Tobranch_Id) becomes the receiving warehouse.
        TextBoxName.Text = GetId.FromWarehouseName : TextBoxName.Tag = GetId.FromWarehouseid
        TxtWarehouse.Text = GetId.Warehouse_Name : TxtWarehouse.Tag = GetId.Tobranch_Id
        ' With no receipt id, the grid shows the transfer's outstanding lines, each with its full
        ' outstanding quantity proposed as received.
        Fill_Lines(Lines_Of(0, GetId.Return_Id))
    End Sub

#End Region

#Region "Save, find"

    ''' <summary>
    ''' The lines of a stored receipt (ReceiptId), or the lines of a transfer still to be received (ReturnId): the
    ''' transfer line's id, product, units, what is still to come (or was taken in) and the remarks.
    ''' </summary>
    Private Function Lines_Of(ByVal ReceiptId As Long, ByVal ReturnId As Long) As DataTable
        ' Pending_Qty is what is still to come plus what this receipt already took in, so an
        ' edited receipt does not count its own quantity twice. Example: a line of 100 with 60
        ' received so far, 25 of it by this receipt, gives 65 pending, and Receive_Qty shows 25.
        ' For a line this receipt does not hold, Receive_Qty defaults to the outstanding 40. The
        ' where clause keeps the transfer's outstanding lines and every line this receipt holds.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select BRD.Return_Dtl_Id,BRD.Category_Id,PD.Category_Description,PD.ItemCode,BRD.Product_Id,PD.Product_Details_Description,BRD.Act_UOM,BRD.UOM_Id,PD.UOM_Description," &
            " BRD.Transfer_Qty - isnull(BRD.ReceiptQty,0) + isnull(MTD.Receive_Qty,0) as Pending_Qty,isnull(MTD.Receive_Qty,BRD.Transfer_Qty - isnull(BRD.ReceiptQty,0)) as Receive_Qty,isnull(MTD.Remarks,'') as Remarks" &
            " from ELMEVEX_BrachReturn_Detail as BRD inner join ELMEVEX_View_Product_Details_Master as PD on PD.Product_Details_Id=BRD.Product_Id" &
            " left outer join ELMEVEX_MaterialTransfer_Detail as MTD on MTD.Return_Dtl_Id=BRD.Return_Dtl_Id and MTD.Mt_Return_Id=@Mt_Return_Id" &
            " where (BRD.Return_Id=@Return_Id and BRD.Transfer_Qty > isnull(BRD.ReceiptQty,0)) or MTD.Mt_Dtl_Id is not null order by BRD.Return_Dtl_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Mt_Return_Id", .DbType = WovenServ.DbType.Int64, .Value = ReceiptId},
            New WovenServ.SqlParameter With {.ParameterName = "@Return_Id", .DbType = WovenServ.DbType.Int64, .Value = ReturnId}})
        ' With no data, an empty table is returned, and Fill_Lines then shows one blank line.
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return New DataTable
        Return ds.Tables(0)
    End Function

    Private Sub Fill_Lines(ByVal Lines As DataTable)
        With GridDetails
            .MaxRows = 0
            ' The grid keeps at least one line even when there are none to show.
            .MaxRows = Math.Max(1, Lines.Rows.Count)
            For i As Integer = 0 To Lines.Rows.Count - 1
                Dim r As DataRow = Lines.Rows(i)
                .Row = i + 1
                .Col = COLSel : .Text = "1"
                .Col = COLCategory : .Text = Trim(r("Category_Description").ToString) : .CellTag = Val(r("Category_Id"))
                .Col = COLItemCode : .Text = Trim(r("ItemCode").ToString)
                .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Id"))
                .Col = COLAct_Unit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("Act_UOM"))
                .Col = COLUnit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id"))
                ' The transfer column's CellTag carries the transfer line's id, which Save sends
                ' as Return_Dtl_Id to tie the receipt line to it.
                .Col = COLPriTransQty : .Text = Format(Val(r("Pending_Qty")), Gen_Roundoff_Format) : .CellTag = Val(r("Return_Dtl_Id"))
                ' The proposed received quantity can be typed over, and the key-press filter holds
                ' it to a number.
                .Col = COLPriReceiveQty : .Text = Format(Val(r("Receive_Qty")), Gen_Roundoff_Format)
                .Col = COLRemarks : .Text = Trim(r("Remarks").ToString)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Stores the receipt (ELMEVEX_MaterialTransfer_Header) and its lines (ELMEVEX_MaterialTransfer_Detail) through
    ''' MaterialTransferReceiptSave; the lines bring the goods into the receiving warehouse. A line may not take in
    ''' more than is still to come (the server answers "Receipt Qty Exceeds Transfer Qty").
    ''' </summary>
    Private Sub Save()
        ' Only New and Edit are saved here; Delete has its own path in the toolbar handler.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        If Val(TextBoxMtrNo.Tag) = 0 Then MsgBox("Please Select Item Transfer No", MsgBoxStyle.Information, Me.Text) : TextBoxMtrNo.Focus() : Exit Sub
        If Val(TxtWarehouse.Tag) = 0 Then MsgBox("Please Select To Warehouse", MsgBoxStyle.Information, Me.Text) : TxtWarehouse.Focus() : Exit Sub
        ' The transfer, the receiving warehouse and the branch are checked; the source warehouse
        ' is not.
        If Val(TextBoxBranchName.Tag) = 0 Then MsgBox("Please Select the Branch", MsgBoxStyle.Information, Me.Text) : TextBoxBranchName.Focus() : Exit Sub
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("ELMEVEX_MaterialTransfer_Header")
        ' Each entry is "name:type"; "System." is put before the type for Type.GetType, and an
        ' entry without a colon becomes a String column. Example: "Tr_No:Int64" gives an Int64
        ' column, and "Tr_Date" gives a String column for the DtToYMD text.
        For Each Col As String In {"Mt_Return_Id:Int64", "Tr_No:Int64", "Tr_Date", "MTR_No:Int64", "FromBranch_Id:Int64", "WareHouse_Id:Int64", "Remarks",
                                   "Branch_Id:Int64", "Company_Id:Int64", "Fiscal_Year", "Created_By:Int64", "Created_On", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' 0 for a new receipt, the stored id for Edit.
        row("Mt_Return_Id") = Val(TextBoxTRNo.Tag)
        row("Tr_No") = Val(TextBoxTRNo.Text)
        row("Tr_Date") = DtToYMD(DateTimePickerTrDate.Value)
        ' MTR_No carries the transfer's id from the Tag, not the number shown; Retrive_Edit joins
        ' the transfer header on this value.
        row("MTR_No") = Val(TextBoxMtrNo.Tag)
        ' FromBranch_Id holds the source warehouse's id from TextBoxName.Tag.
        row("FromBranch_Id") = Val(TextBoxName.Tag)
        row("WareHouse_Id") = Val(TxtWarehouse.Tag)
        row("Remarks") = Trim(TextBoxRemarks.Text)
        ' The branch chosen on the form, which may differ from the logged-in one.
        row("Branch_Id") = Val(TextBoxBranchName.Tag)
        row("Company_Id") = Val(gblCompId)
        row("Fiscal_Year") = gblFiscalYear
        row("Created_By") = gblUserId
        row("Created_On") = DtToYMD(Today)
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_MaterialTransfer_Detail")
        For Each Col As String In {"Mt_Dtl_Id:Int64", "Mt_Return_Id:Int64", "Return_Dtl_Id:Int64", "Category_Id:Int64", "Product_Id:Int64", "UOM_Id:Int64",
                                   "Act_UOM:Int64", "Transfer_Qty:Double", "Receive_Qty:Double", "Remarks", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLProduct
                If Val(.CellTag) = 0 Then Continue For
                row = Dt.NewRow
                ' Each line goes with a detail id of 0 and OpType New, whatever the header's mode.
                row("Mt_Dtl_Id") = 0
                row("Mt_Return_Id") = Val(TextBoxTRNo.Tag)
                row("Product_Id") = Val(.CellTag)
                .Col = COLCategory : row("Category_Id") = Val(.CellTag)
                .Col = COLUnit : row("UOM_Id") = Val(.CellTag)
                .Col = COLAct_Unit : row("Act_UOM") = Val(.CellTag)
                ' Transfer_Qty is the pending figure shown in the grid, and the cell's tag
                ' supplies the transfer line's id.
                .Col = COLPriTransQty : row("Transfer_Qty") = Val(.Text) : row("Return_Dtl_Id") = Val(.CellTag)
                .Col = COLPriReceiveQty : row("Receive_Qty") = Val(.Text)
                .Col = COLRemarks : row("Remarks") = Trim(.Text)
                row("OpType") = "New"
                ' Only lines with a positive received quantity are sent; a blank, zero or negative
                ' quantity leaves the line out without a message. Example: three lines receiving
                ' 5, 0 and 2 send two lines.
                If Val(row("Receive_Qty")) > 0 Then Dt.Rows.Add(row)
            Next
        End With
        ' The save is refused when no line receives anything.
        If Dt.Rows.Count = 0 Then MsgBox("Please Enter the Receive Qty", MsgBoxStyle.Information, Me.Text) : Exit Sub
        MyDataSet.Tables.Add(Dt)

        Dim xmlDoc As New Xml.XmlDocument
        ' GetXml writes one element per row, named after the tables and columns built above, and
        ' the service gets the root element.
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().MaterialTransferReceiptSave(xmlDoc.DocumentElement)
        ' A success returns the stored receipt's id; an answer that reads as 0 through Val, such
        ' as a refusal, is shown as the message.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Reloading by the returned id shows the saved number and ends the mode through ClearText.
        Retrive_Edit(Val(Result))
    End Sub

    ''' <summary>Shows a stored receipt with its lines, ready for Edit or Delete.</summary>
    Private Sub Retrive_Edit(ByVal ReceiptId As Long)
        ' The inner join to the transfer header means a receipt whose MTR_No matches no transfer
        ' is not found; the left joins leave a missing warehouse or branch name empty.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select MTH.Mt_Return_Id,MTH.Tr_No,MTH.Tr_Date,MTH.MTR_No,BRH.Mtr_No as Transfer_No,BRH.Mtr_Date,MTH.FromBranch_Id,CMM.WareHouse_Name as FromWareHouse_Name," &
            " MTH.WareHouse_Id,CM.WareHouse_Name,MTH.Remarks,MTH.Branch_Id,BM.Branch_Name from ELMEVEX_MaterialTransfer_Header as MTH inner join ELMEVEX_BrachReturn_Header as BRH on BRH.Return_Id=MTH.MTR_No" &
            " left outer join ELMEVEX_COMPANY_WAREHOUSE as CM on CM.WareHouse_Id=MTH.WareHouse_Id left outer join ELMEVEX_COMPANY_WAREHOUSE as CMM on CMM.WareHouse_Id=MTH.FromBranch_Id" &
            " left outer join ELMEVEX_COMPANY_BRANCH as BM on BM.Branch_Id=MTH.Branch_Id where MTH.Mt_Return_Id=@Mt_Return_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Mt_Return_Id", .DbType = WovenServ.DbType.Int64, .Value = ReceiptId}})
        ' An unknown id leaves the form as it was.
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        ' Clearing resets the mode to idle, so the pick helps stay shut until Edit.
        ClearText()
        With ds.Tables(0).Rows(0)
            TextBoxTRNo.Tag = Val(.Item("Mt_Return_Id")) : TextBoxTRNo.Text = Val(.Item("Tr_No"))
            DateTimePickerTrDate.Value = CDate(.Item("Tr_Date"))
            ' The Tag keeps the transfer's id for Save and Delete, and the text shows the
            ' transfer's number.
            TextBoxMtrNo.Tag = Val(.Item("MTR_No")) : TextBoxMtrNo.Text = Val(.Item("Transfer_No"))
            DateTimePickerMtrDate.Value = CDate(.Item("Mtr_Date"))
            ' The source warehouse goes back into TextBoxName and the receiving warehouse into
            ' TxtWarehouse, matching the way Save reads them.
            TextBoxName.Tag = Val(.Item("FromBranch_Id")) : TextBoxName.Text = Trim(.Item("FromWareHouse_Name").ToString)
            TxtWarehouse.Tag = Val(.Item("WareHouse_Id")) : TxtWarehouse.Text = Trim(.Item("WareHouse_Name").ToString)
            TextBoxRemarks.Text = Trim(.Item("Remarks").ToString)
            TextBoxBranchName.Tag = Val(.Item("Branch_Id")) : TextBoxBranchName.Text = Trim(.Item("Branch_Name").ToString)
        End With
        ' Given the receipt's id, Lines_Of returns the lines this receipt holds through its join,
        ' each with a pending figure that includes the receipt's own quantity.
        Fill_Lines(Lines_Of(ReceiptId, 0))
        ' Offers Edit and Delete for the loaded receipt.
        ToolbarWhenEditOrDelete(tbrGeneral)
    End Sub

#End Region

End Class
End Namespace
