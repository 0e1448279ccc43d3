' Enters a material transfer that moves goods out of one warehouse of the current company toward
' another. The toolbar sets a mode in Optype: empty while idle, or New, Edit or Delete, and Save
' acts only in those three. Warehouses are picked through help boxes that keep the id in the box's
' Tag. Products are picked with Enter or F2 in the grid, and Get_Stock supplies each product's
' stock in the source warehouse. Save packs a header table and a detail table into one XML
' document for BranchTransferSave, and on success reloads the stored transfer through
' Retrive_Edit, which leaves the form idle with Edit and Delete offered.
Namespace ELMEVEX
Partial Public Class FormMaterialTransfer
    Inherits System.Windows.Forms.Form

#Region "Initialize"

    ''' <summary>The idle screen: all cleared, the number left open to look a saved transfer up.</summary>
    Private Sub ClearText()
        ' An empty Optype is the idle mode, so Save does nothing until Add, Edit or Delete sets
        ' it.
        Optype = ""
        ' The Tag holds the stored transfer's id; an empty Tag reads as 0 through Val, which Save
        ' sends as the id of a new transfer.
        TextBoxMTRNo.Text = "" : TextBoxMTRNo.Tag = ""
        DateTimePickerMtrDate.Value = Today
        ' The branch always comes from the logged-in globals; no control on this form changes it.
        TextBoxBranchName.Text = gblBranchDet.Branch_Name : TextBoxBranchName.Tag = gblBranchId
        TxtWarehouse.Text = "" : TxtWarehouse.Tag = ""
        TextBoxName.Text = "" : TextBoxName.Tag = ""
        TextBoxRemarks.Text = ""
        LabelPaymentCaption.Visible = False
        With GridDetails
            ' Setting MaxRows to 0 drops every line, then 1 leaves a single empty line to type
            ' into.
            .MaxRows = 0
            .MaxRows = 1
            ' Each entry is "column:caption"; the number before the colon picks the column and the
            ' text after it is written into row 0, the grid's header row; the last entry gets an
            ' empty caption.
            For Each H In {COLSel & ":Sel", COLCategory & ":Category", COLItemCode & ":Item Code", COLProduct & ":Product", COLAct_Unit & ":Act Unit",
                           COLUnit & ":Unit", COLSecUnit & ":Sec Unit", COLActStockQty & ":Act Stock", COLPriStockQty & ":Stock", COLStockQty & ":Sec Stock",
                           COLActTransQty & ":Act Qty", COLPriTransQty & ":Transfer Qty", COLTransQty & ":Sec Qty", COLRemarks & ":Remarks",
                           COLSerial & ":Serial", COLAddTrans & ":"}
                .SetText(Val(H.Split(":"c)(0)), 0, H.Split(":"c)(1))
            Next
        End With
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
        ' Enable_Disable_Controls(False) also locked the number box, so it is reopened here to let
        ' a stored transfer be looked up.
        TextBoxMTRNo.Enabled = True
    End Sub

    ''' <summary>
    ''' Switches every input of the form at once; callers set the number box afterwards, since it
    ''' must be open when idle and locked while adding or editing.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxMTRNo.Enabled = Enable
        DateTimePickerMtrDate.Enabled = Enable
        TxtWarehouse.Enabled = Enable
        TextBoxName.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        GridDetails.Enabled = Enable
        ButtonRowAdd.Enabled = Enable
        ButtonRowDelete.Enabled = Enable
    End Sub

#End Region

#Region "Toolbar and form events"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the button's Tag string; a Tag not listed here does nothing.
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                ' The number stays locked because Save sends the id as 0 and then reloads whatever
                ' id the service returns.
                TextBoxMTRNo.Enabled = False
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                TxtWarehouse.Focus()
            Case "Edit"
                ' Edit keeps the transfer loaded by Retrive_Edit, including the id in
                ' TextBoxMTRNo.Tag that Save sends back.
                Optype = "Edit"
                Enable_Disable_Controls(True)
                TextBoxMTRNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Delete goes through Save, which skips the warehouse checks and the grid and
                ' sends the header with OpType Delete.
                Optype = "Delete"
                Save()
            Case "Save"
                Save()
            Case "Mode"
                ' Mode abandons the entry after confirmation and returns to the idle screen.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ClearText()
            Case "Help"
                Transfer_Help()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub FormMaterialTransfer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ClearText()
    End Sub

    Private Sub FormMaterialTransfer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormMaterialTransfer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormMaterialTransfer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Talt = 0
    End Sub

    Private Sub FormMaterialTransfer_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub FormMaterialTransfer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

    End Sub

    Private Sub FormMaterialTransfer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

    ''' <summary>The warehouse the goods leave (TxtWarehouse) or go to (TextBoxName), picked by the warehouse help.</summary>
    Private Sub Warehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWarehouse.KeyDown, TextBoxName.KeyDown
        ' Only F2 or Enter opens the help; any other key leaves the box as typed.
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        Dim Box = CType(sender, TextBox)
        ' The typed text seeds the search, and the extra condition limits the list to the current
        ' company's warehouses.
        Dim GetId As clsGblSearch.ELMEVEX_WarehouseType = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(Box.Text), " and TBM.Company_Id=" & Val(gblCompId))
        ' A cancelled search leaves both the text and the Tag unchanged.
        If Not GetId.Ret Then Exit Sub
        Box.Text = Trim(GetId.Warehouse_Name)
        ' Save reads the id from the Tag; the text is only shown.
        Box.Tag = Val(GetId.Warehouse_Id)
    End Sub

    ''' <summary>Enter or F2 in the product column picks the product and shows its stock in the source warehouse.</summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        ' Only F2 or Enter in the product column opens the help; other keys and columns pass
        ' through.
        If (e.keyCode <> Keys.F2 And e.keyCode <> Keys.Return) Or GridDetails.ActiveCol <> COLProduct Then Exit Sub
        With GridDetails
            .Row = .ActiveRow : .Col = COLProduct
            ' The list is limited to the company and to TxtWarehouse.Tag, so the source warehouse
            ' should be picked first; with none picked, the Tag reads as 0.
            Dim GetId As clsGblSearch.ELMEVEX_ProductDetailsType = New clsGblSearch().ELMEVEX_ProductDetailsHelp_Stock(Trim(.Text), " and V.CompanyId=" & Val(gblCompId) & " and V.Warehouse_Id=" & Val(TxtWarehouse.Tag))
            If Not GetId.Ret Then Exit Sub
            ' Every id goes into the cell's CellTag, which Save reads back; a line counts only
            ' once its product cell carries an id.
            .Col = COLSel : .Text = "1"
            .Col = COLCategory : .Text = GetId.Category_Description : .CellTag = GetId.Category_Id
            .Col = COLItemCode : .Text = GetId.ItemCode
            .Col = COLProduct : .Text = GetId.Product_Details_Description : .CellTag = GetId.Product_Details_Id
            ' Both unit columns get the product's own unit, so the actual and the primary unit
            ' start out the same.
            .Col = COLAct_Unit : .Text = GetId.UOM_Description : .CellTag = GetId.UOM_Id
            .Col = COLUnit : .Text = GetId.UOM_Description : .CellTag = GetId.UOM_Id
            ' No transfer id is passed here, so the add-back part of Get_Stock runs with 0; Save
            ' looks the stock up again with the stored transfer's id.
            .Col = COLPriStockQty : .Text = Format(Get_Stock(GetId.Product_Details_Id), Gen_Roundoff_Format)
            .SetActiveCell(COLActTransQty, .Row)
        End With
    End Sub

    Private Sub ButtonRowAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowAdd.Click
        GridDetails.MaxRows += 1
    End Sub

    Private Sub ButtonRowDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowDelete.Click
        ' At least one line always stays. DeleteRows removes the active line and pulls the lines
        ' below it up, then lowering MaxRows drops the emptied last line.
        If GridDetails.MaxRows > 1 Then GridDetails.DeleteRows(GridDetails.ActiveRow, 1) : GridDetails.MaxRows -= 1
    End Sub

#End Region

#Region "Save, find"

    ''' <summary>
    ''' The stock of a product in the source warehouse of this company; with a stored transfer's id, what that transfer
    ''' took out of it is counted back in (its lines are replaced when it is saved again).
    ''' </summary>
    Private Function Get_Stock(ByVal ProductId As Long, Optional ByVal ReturnId As Long = 0) As Double
        ' The outer sum is the stock on hand; the sub-query adds back this transfer's quantity of
        ' the product taken from the same warehouse. Example: 40 on hand and the stored transfer
        ' moved 10 out gives 50, the most an edited line may ask for. Coalesce turns an empty sum
        ' into 0.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select coalesce(sum(Stock),0) + (select coalesce(sum(Transfer_Qty),0) from ELMEVEX_BrachReturn_Detail as D inner join ELMEVEX_BrachReturn_Header as H on H.Return_Id=D.Return_Id" &
            " where D.Return_Id=@Return_Id and D.Product_Id=@Product_Id and H.WareHouse_Id=@Warehouse_Id) as Stock from ELMEVEX_Stock_Warehouse where Product_Details_Id=@Product_Id and CompanyId=@Company_Id and WarehouseId=@Warehouse_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Return_Id", .DbType = WovenServ.DbType.Int64, .Value = ReturnId},
            New WovenServ.SqlParameter With {.ParameterName = "@Product_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId},
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Warehouse_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TxtWarehouse.Tag)}})
        ' With no data the stock is 0, so any positive quantity then fails the check in Save.
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Return 0
        Return Val(ds.Tables(0).Rows(0)("Stock"))
    End Function

    ''' <summary>
    ''' Stores the transfer (ELMEVEX_BrachReturn_Header) and its lines (ELMEVEX_BrachReturn_Detail) through
    ''' BranchTransferSave; the lines take the goods out of the source warehouse. Refused: no source or destination
    ''' warehouse, the same warehouse twice, no line, or more than the source warehouse holds.
    ''' </summary>
    Private Sub Save()
        If Optype <> "New" And Optype <> "Edit" And Optype <> "Delete" Then Exit Sub
        ' Delete needs only the id, so the warehouse checks apply to New and Edit alone.
        If Optype <> "Delete" Then
            If Val(TxtWarehouse.Tag) = 0 Then MsgBox("Please Select From Warehouse", MsgBoxStyle.Information, Me.Text) : TxtWarehouse.Focus() : Exit Sub
            If Val(TextBoxName.Tag) = 0 Then MsgBox("Please Select To Warehouse", MsgBoxStyle.Information, Me.Text) : TextBoxName.Focus() : Exit Sub
            If Val(TextBoxName.Tag) = Val(TxtWarehouse.Tag) Then MsgBox("From and To Warehouse Should Not Be Same", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("ELMEVEX_BrachReturn_Header")
        ' Each entry is "name:type"; "System." is put before the type for Type.GetType, and an
        ' entry without a colon becomes a String column. Example: "Mtr_No:Int64" gives an Int64
        ' column Mtr_No, and "Remarks" gives a String column. These names become the element names
        ' in the XML.
        For Each Col As String In {"Return_Id:Int64", "Mtr_No:Int64", "Mtr_Date", "WareHouse_Id:Int64", "ToBranch_Id:Int64", "Remarks", "Branch_Id:Int64",
                                   "Company_Id:Int64", "Fiscal_Year", "Created_By:Int64", "Created_On", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' 0 for a new transfer, the stored id for Edit and Delete.
        row("Return_Id") = Val(TextBoxMTRNo.Tag)
        row("Mtr_No") = Val(TextBoxMTRNo.Text)
        ' Dates go as text through DtToYMD, which is why Mtr_Date and Created_On are String
        ' columns.
        row("Mtr_Date") = DtToYMD(DateTimePickerMtrDate.Value)
        row("WareHouse_Id") = Val(TxtWarehouse.Tag)
        row("ToBranch_Id") = Val(TextBoxName.Tag)
        row("Remarks") = Trim(TextBoxRemarks.Text)
        row("Branch_Id") = Val(gblBranchId)
        row("Company_Id") = Val(gblCompId)
        row("Fiscal_Year") = gblFiscalYear
        row("Created_By") = gblUserId
        row("Created_On") = DtToYMD(Today)
        ' The header carries the mode, so one service call handles new, edited and deleted
        ' transfers.
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_BrachReturn_Detail")
        For Each Col As String In {"Return_Dtl_Id:Int64", "Return_Id:Int64", "Category_Id:Int64", "Product_Id:Int64", "UOM_Id:Int64", "Act_UOM:Int64",
                                   "ConQty:Double", "Act_StockQty:Double", "ActTransQty:Double", "Transfer_Qty:Double", "Remarks", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        If Optype <> "Delete" Then
            With GridDetails
                For IntRow As Integer = 1 To .MaxRows
                    .Row = IntRow : .Col = COLProduct
                    ' A line whose product cell has no id is skipped, which is how the empty
                    ' trailing line is ignored.
                    If Val(.CellTag) = 0 Then Continue For
                    row = Dt.NewRow
                    ' Each line goes with a detail id of 0 and OpType New, whatever the header's
                    ' mode.
                    row("Return_Dtl_Id") = 0
                    row("Return_Id") = Val(TextBoxMTRNo.Tag)
                    row("Product_Id") = Val(.CellTag)
                    Dim Product As String = .Text
                    .Col = COLCategory : row("Category_Id") = Val(.CellTag)
                    .Col = COLUnit : row("UOM_Id") = Val(.CellTag)
                    ' If the actual-unit cell has no id, the line's unit id stands in for it.
                    .Col = COLAct_Unit : row("Act_UOM") = IIf(Val(.CellTag) = 0, row("UOM_Id"), Val(.CellTag))
                    ' The quantity is entered in the product's unit (Act = primary), so the primary quantity is the one entered.
                    .Col = COLActTransQty : row("ActTransQty") = Val(.Text) : row("Transfer_Qty") = Val(.Text)
                    ' The primary transfer column is overwritten with the entered quantity, so the
                    ' grid shows what is sent.
                    .Col = COLPriTransQty : .Text = row("Transfer_Qty")
                    .Col = COLRemarks : row("Remarks") = Trim(.Text)
                    row("ConQty") = 0
                    row("OpType") = "New"
                    ' The first line with a blank, zero or negative quantity stops the whole save,
                    ' and nothing is sent.
                    If Val(row("Transfer_Qty")) <= 0 Then MsgBox("Please Enter the Transfer Qty", MsgBoxStyle.Information, Me.Text) : Exit Sub
                    ' Passing the stored transfer's id counts its own earlier quantity back in, so
                    ' re-saving an unchanged transfer is not refused for lack of stock; the fresh
                    ' figure is also shown in the stock column.
                    Dim Stock As Double = Get_Stock(row("Product_Id"), Val(TextBoxMTRNo.Tag))
                    .Col = COLPriStockQty : .Text = Format(Stock, Gen_Roundoff_Format)
                    ' Example: with a stock of 50, a quantity of 55 is refused with the product's
                    ' name, and 50 passes.
                    If Val(row("Transfer_Qty")) > Stock Then MsgBox("Transfer Qty Exceeds Stock : " & Product, MsgBoxStyle.Information, Me.Text) : Exit Sub
                    ' The stock found at save time is stored with the line; Retrive_Edit shows
                    ' this stored figure, not a fresh one.
                    row("Act_StockQty") = Stock
                    Dt.Rows.Add(row)
                Next
            End With
            If Dt.Rows.Count = 0 Then MsgBox("Please Enter the Product Details", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        MyDataSet.Tables.Add(Dt)

        Dim xmlDoc As New Xml.XmlDocument
        ' GetXml writes one element per row, named after the tables and columns built above, and
        ' the service gets the root element.
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().BranchTransferSave(xmlDoc.DocumentElement)
        If Optype = "Delete" Then
            ' For Delete an empty answer means success; any other text is shown as the message and
            ' the form stays as it is.
            If Trim(Result) = "" Then MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text) : ClearText() Else MsgBox(Result, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Otherwise the answer is expected to be the stored transfer's id; an answer that reads as
        ' 0 through Val is shown as the message.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Reloading by the returned id shows the saved number and ends the mode through ClearText.
        Retrive_Edit(Val(Result))
    End Sub

    Private Sub Transfer_Help()
        ' Searches the current company's transfers from the typed number; a pick loads it, and a
        ' cancel changes nothing.
        Dim GetId As clsGblSearch.ELMEVEX_BranchTransfer = New clsGblSearch().ELMEVEX_BranchTransferHelp(Trim(TextBoxMTRNo.Text), " and BRH.Company_Id=" & Val(gblCompId))
        If GetId.Ret Then Retrive_Edit(GetId.Return_Id)
    End Sub

    ''' <summary>Shows a stored transfer with its lines, ready for Edit or Delete.</summary>
    Private Sub Retrive_Edit(ByVal ReturnId As Long)
        ' Two result sets come back: the header with both warehouse names, where the left joins
        ' leave a missing name empty, and the lines in their stored order.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select BRH.Return_Id,BRH.Mtr_No,BRH.Mtr_Date,BRH.WareHouse_Id,CM.WareHouse_Name,BRH.ToBranch_Id,CMM.WareHouse_Name as ToWareHouse_Name,BRH.Remarks" &
            " from ELMEVEX_BrachReturn_Header as BRH left outer join ELMEVEX_COMPANY_WAREHOUSE as CM on BRH.WareHouse_Id=CM.WareHouse_Id left outer join ELMEVEX_COMPANY_WAREHOUSE as CMM on BRH.ToBranch_Id=CMM.WareHouse_Id where BRH.Return_Id=@Return_Id;" &
            " select BRD.Category_Id,PD.Category_Description,PD.ItemCode,BRD.Product_Id,PD.Product_Details_Description,BRD.Act_UOM,BRD.UOM_Id,PD.UOM_Description,BRD.Act_StockQty,BRD.ActTransQty,BRD.Transfer_Qty,BRD.Remarks" &
            " from ELMEVEX_BrachReturn_Detail as BRD inner join ELMEVEX_View_Product_Details_Master as PD on PD.Product_Details_Id=BRD.Product_Id where BRD.Return_Id=@Return_Id order by BRD.Return_Dtl_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Return_Id", .DbType = WovenServ.DbType.Int64, .Value = ReturnId}})
        ' An unknown id or a missing line set leaves the form as it was.
        If ds Is Nothing OrElse ds.Tables.Count < 2 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        ' Clearing first resets the grid and the mode, so the transfer is shown locked until Edit.
        ClearText()
        With ds.Tables(0).Rows(0)
            TextBoxMTRNo.Tag = Val(.Item("Return_Id")) : TextBoxMTRNo.Text = Val(.Item("Mtr_No"))
            DateTimePickerMtrDate.Value = CDate(.Item("Mtr_Date"))
            TxtWarehouse.Tag = Val(.Item("WareHouse_Id")) : TxtWarehouse.Text = Trim(.Item("WareHouse_Name").ToString)
            TextBoxName.Tag = Val(.Item("ToBranch_Id")) : TextBoxName.Text = Trim(.Item("ToWareHouse_Name").ToString)
            TextBoxRemarks.Text = Trim(.Item("Remarks").ToString)
        End With
        With GridDetails
            ' The grid keeps at least one line even when the transfer has none.
            .MaxRows = Math.Max(1, ds.Tables(1).Rows.Count)
            For i As Integer = 0 To ds.Tables(1).Rows.Count - 1
                Dim r As DataRow = ds.Tables(1).Rows(i)
                .Row = i + 1
                .Col = COLSel : .Text = "1"
                .Col = COLCategory : .Text = Trim(r("Category_Description").ToString) : .CellTag = Val(r("Category_Id"))
                .Col = COLItemCode : .Text = Trim(r("ItemCode").ToString)
                .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Id"))
                ' Both unit columns show the same unit name, and only their CellTags differ.
                .Col = COLAct_Unit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("Act_UOM"))
                .Col = COLUnit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id"))
                .Col = COLPriStockQty : .Text = Format(Val(r("Act_StockQty")), Gen_Roundoff_Format)
                .Col = COLActTransQty : .Text = Format(Val(r("ActTransQty")), Gen_Roundoff_Format)
                .Col = COLPriTransQty : .Text = Format(Val(r("Transfer_Qty")), Gen_Roundoff_Format)
                .Col = COLRemarks : .Text = Trim(r("Remarks").ToString)
            Next
        End With
        ToolbarWhenEditOrDelete(tbrGeneral)
    End Sub

#End Region

End Class
End Namespace
