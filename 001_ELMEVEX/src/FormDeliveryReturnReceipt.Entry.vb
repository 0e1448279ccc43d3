' Records goods that come back from a delivery note after being neither billed nor returned
' before. In New mode, picking a note fills the header through Show_DC and the grid through
' Lines_Of and Fill_Lines, with each line's receive quantity preset to what is still out. Save
' packs the header and lines into two DataTables, sends their XML to DCReturnSave, and when an id
' comes back reloads the record through Retrive_Edit. Optype, set by the toolbar and blanked by
' ClearText, gates Save and the note lookup, while Delete goes straight to the service by the
' stored return id. Grid cells keep ids in their CellTag, and Save reads them back.
Namespace ELMEVEX
Partial Public Class FormDeliveryReturnReceipt
    Inherits System.Windows.Forms.Form

#Region "Initialize"

    ''' <summary>The idle screen: all cleared, the return number left open to look a saved return up.</summary>
    Private Sub ClearText()
        Optype = ""
        TextBoxDRRNo.Text = "" : TextBoxDRRNo.Tag = ""
        DateTimePickerDRRDate.Value = Today
        ' The branch is always reset to the signed-in branch.
        TextBoxBranchName.Text = gblBranchDet.Branch_Name : TextBoxBranchName.Tag = gblBranchId
        TextBoxDCNo.Text = "" : TextBoxDCNo.Tag = ""
        DateTimePickerDcDate.Value = Today
        TextBoxCustomerName.Text = "" : TextBoxCustomerName.Tag = ""
        TxtWarehouse.Text = "" : TxtWarehouse.Tag = ""
        TextBoxRemarks.Text = ""
        LabelPaymentCaption.Visible = False
        With grdMain
            ' Setting MaxRows to 0 and then to 1 empties the grid and leaves one blank row.
            .MaxRows = 0
            .MaxRows = 1
            ' Each entry is "column:caption"; the part after the colon becomes the caption in
            ' header row 0 of that column.
            For Each H In {COLSel & ":Sel", COLCategory & ":Category", COLItemCode & ":Item Code", COLProduct & ":Product", COLUnit & ":Unit",
                           COLStockQty & ":Stock", COLDCQty & ":DN Qty", COLBilledQty & ":Billed Qty", COLReceiveQty & ":Receive Qty",
                           COLRemarks & ":Remarks", COLSerial & ":Serial"}
                .SetText(Val(H.Split(":"c)(0)), 0, H.Split(":"c)(1))
            Next
        End With
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
        ' Only the return number stays open while idle, so Help can look up a saved return by it.
        TextBoxDRRNo.Enabled = True
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxDRRNo.Enabled = Enable
        DateTimePickerDRRDate.Enabled = Enable
        TextBoxDCNo.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        grdMain.Enabled = Enable
    End Sub

#End Region

#Region "Toolbar and form events"

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                ' A new return gets its id and number back from the service on save, so the number
                ' box stays closed.
                TextBoxDRRNo.Enabled = False
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxDCNo.Focus()
            Case "Edit"
                Optype = "Edit"
                Enable_Disable_Controls(True)
                TextBoxDRRNo.Enabled = False
                ' An edited return keeps its delivery note; only the date, remarks and grid can
                ' change.
                TextBoxDCNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Deletes by the stored return id without going through Save. An empty answer
                ' means success, and any other answer is shown as the message.
                Dim Result As String = New WovenServ.WovenService().DCReturnDelete(Val(TextBoxDRRNo.Tag), "")
                If Trim(Result) <> "" Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                ClearText()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ClearText()
            Case "Help"
                ' Looks up this company's saved returns by the typed number and loads the one
                ' chosen.
                Dim GetId As clsGblSearch.ELMEVEX_DeliveryChellanType = New clsGblSearch().ELMEVEX_DCReturnDisplaySearchHelp(Trim(TextBoxDRRNo.Text), " and DCH.Company_Id=" & Val(gblCompId))
                If GetId.Ret Then Retrive_Edit(GetId.DCReturn_Id)
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    Private Sub FormDeliveryReturnReceipt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ClearText()
    End Sub

    Private Sub FormDeliveryReturnReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormDeliveryReturnReceipt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormDeliveryReturnReceipt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Talt = 0
    End Sub

    Private Sub FormDeliveryReturnReceipt_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub FormDeliveryReturnReceipt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

    End Sub

    Private Sub FormDeliveryReturnReceipt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus

    End Sub

    ''' <summary>
    ''' Picks a delivery note of this company, not cancelled, and lists its lines with goods neither billed nor returned
    ''' yet, what may still come back as the quantity received.
    ''' </summary>
    Private Sub TextBoxDCNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDCNo.KeyDown
        ' Only F2 or Enter searches, and only in New mode, because an edited return keeps its
        ' note.
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return Then Exit Sub
        If Optype <> "New" Then Exit Sub
        ' The condition limits the search to this company's notes that are not cancelled.
        Dim GetId As clsGblSearch.ELMEVEX_DeliveryChellanType = New clsGblSearch().ELMEVEX_DCReturnDisplayHelp(Trim(TextBoxDCNo.Text), " and DC.Company_Id=" & Val(gblCompId) & " and DC.Cancellation='N'")
        If Not GetId.Ret Then Exit Sub
        Show_DC(GetId.Delivery_Chellan_Id)
        ' ReturnId 0 makes Lines_Of list only the note's lines that still have goods out.
        Fill_Lines(Lines_Of(0, GetId.Delivery_Chellan_Id))
    End Sub

#End Region

#Region "Save, find"

    ''' <summary>The delivery note's number, date, customer and warehouse into the header.</summary>
    Private Sub Show_DC(ByVal DCId As Long)
        ' Warehouse id and name fall back to 0 and '' when the note has none, and Save then sends
        ' WareHouse_Id 0.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select DC.Delivery_Chellan_Id,DC.Delivery_Chellan_No,DC.Delivery_Chellan_Date,DC.Customer_Id,CM.Customer_Name,isnull(DC.WareHouse_Id,0) as WareHouse_Id," &
            " isnull(CMW.WareHouse_Name,'') as WareHouse_Name from ELMEVEX_Delivery_Chellan_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=DC.Customer_Id" &
            " left outer join ELMEVEX_COMPANY_WAREHOUSE as CMW on CMW.WareHouse_Id=DC.WareHouse_Id where DC.Delivery_Chellan_Id=@Delivery_Chellan_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@Delivery_Chellan_Id", .DbType = WovenServ.DbType.Int64, .Value = DCId}})
        ' An unknown id leaves the header as it was.
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        With ds.Tables(0).Rows(0)
            TextBoxDCNo.Tag = Val(.Item("Delivery_Chellan_Id")) : TextBoxDCNo.Text = Val(.Item("Delivery_Chellan_No"))
            DateTimePickerDcDate.Value = CDate(.Item("Delivery_Chellan_Date"))
            TextBoxCustomerName.Tag = Val(.Item("Customer_Id")) : TextBoxCustomerName.Text = Trim(.Item("Customer_Name").ToString)
            TxtWarehouse.Tag = Val(.Item("WareHouse_Id")) : TxtWarehouse.Text = Trim(.Item("WareHouse_Name").ToString)
        End With
    End Sub

    ''' <summary>
    ''' The lines of a stored return (ReturnId), or the lines of a delivery note with goods still out (DCId): the
    ''' note's line id, product, unit, delivered and billed quantities, what comes back and the remarks.
    ''' </summary>
    Private Function Lines_Of(ByVal ReturnId As Long, ByVal DCId As Long) As DataTable
        ' Receive_Qty is the stored quantity when the line belongs to ReturnId, and otherwise
        ' Quantity minus SaleQty minus ReturnQty. For example, 10 delivered, 4 billed and 2
        ' returned shows 4. A note line is listed only while Quantity exceeds SaleQty plus
        ' ReturnQty: 10 > 6 here, but with 4 billed and 6 returned it drops out. A line stored in
        ' the return is listed whatever remains.
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select DCD.Delivery_Chellan_Detail_Id,PD.Category_Id,PD.Category_Description,PD.ItemCode,DCD.Product_Details_Id,PD.Product_Details_Description," &
            " DCD.UOM_Id,UM.UOM_Description,DCD.Quantity,isnull(DCD.SaleQty,0) as SaleQty,isnull(DRD.Receive_Qty,DCD.Quantity-isnull(DCD.SaleQty,0)-isnull(DCD.ReturnQty,0)) as Receive_Qty," &
            " isnull(DRD.Remarks,'') as Remarks from ELMEVEX_Delivery_Chellan_Detail as DCD inner join ELMEVEX_View_Product_Details_Master as PD on PD.Product_Details_Id=DCD.Product_Details_Id" &
            " left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id=DCD.UOM_Id" &
            " left outer join ELMEVEX_DCReturn_Detail as DRD on DRD.Delivery_Chellan_Detail_Id=DCD.Delivery_Chellan_Detail_Id and DRD.DCReturn_Id=@DCReturn_Id" &
            " where (DCD.Delivery_Chellan_Id=@Delivery_Chellan_Id and DCD.Quantity > isnull(DCD.SaleQty,0)+isnull(DCD.ReturnQty,0)) or DRD.DCReturn_Dtl_Id is not null order by DCD.Delivery_Chellan_Detail_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@DCReturn_Id", .DbType = WovenServ.DbType.Int64, .Value = ReturnId},
            New WovenServ.SqlParameter With {.ParameterName = "@Delivery_Chellan_Id", .DbType = WovenServ.DbType.Int64, .Value = DCId}})
        ' A failed query yields an empty table, which Fill_Lines shows as one blank row.
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return New DataTable
        Return ds.Tables(0)
    End Function

    Private Sub Fill_Lines(ByVal Lines As DataTable)
        With grdMain
            .MaxRows = 0
            ' At least one row stays, so an empty list still shows a blank line.
            .MaxRows = Math.Max(1, Lines.Rows.Count)
            For i As Integer = 0 To Lines.Rows.Count - 1
                Dim r As DataRow = Lines.Rows(i)
                .Row = i + 1
                .Col = COLSel : .Text = "1"
                .Col = COLCategory : .Text = Trim(r("Category_Description").ToString) : .CellTag = Val(r("Category_Id"))
                .Col = COLItemCode : .Text = Trim(r("ItemCode").ToString)
                .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Details_Id"))
                .Col = COLUnit : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id"))
                ' The DN Qty cell's tag keeps the note line id, which Save sends as
                ' Delivery_Chellan_Detail_Id.
                .Col = COLDCQty : .Text = Format(Val(r("Quantity")), Gen_Roundoff_Format) : .CellTag = Val(r("Delivery_Chellan_Detail_Id"))
                .Col = COLBilledQty : .Text = Format(Val(r("SaleQty")), Gen_Roundoff_Format)
                ' Preset to what may still come back, or to the stored quantity; the user may
                ' lower it, and a line left at 0 is not saved.
                .Col = COLReceiveQty : .Text = Format(Val(r("Receive_Qty")), Gen_Roundoff_Format)
                .Col = COLRemarks : .Text = Trim(r("Remarks").ToString)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Stores the return (ELMEVEX_DCReturn_Header) and its lines (ELMEVEX_DCReturn_Detail) through DCReturnSave; the
    ''' lines bring the goods back into the note's warehouse. A line may not take back more than is out and unbilled
    ''' (the server answers "Return Qty Exceeds DN Qty").
    ''' </summary>
    Private Sub Save()
        ' With Optype blank, Save does nothing; Delete never comes here.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        ' Every return, new or edited, needs its delivery note, because the note supplies its
        ' lines, customer and warehouse.
        If Val(TextBoxDCNo.Tag) = 0 Then MsgBox("Please Select DN No", MsgBoxStyle.Information, Me.Text) : TextBoxDCNo.Focus() : Exit Sub
        Dim MyDataSet As New DataSet, Dt As DataTable, row As DataRow
        Dt = New DataTable("ELMEVEX_DCReturn_Header")
        ' Each entry is "name:type" with a System type name, and an entry without a colon becomes
        ' a String column; for example, "DC_ID:Int64" gives System.Int64.
        For Each Col As String In {"DCReturn_Id:Int64", "DRR_No:Int64", "DRR_Date", "DC_ID:Int64", "Customer_Id:Int64", "WareHouse_Id:Int64", "Remarks",
                                   "Branch_Id:Int64", "Company_Id:Int64", "Fiscal_Year", "Created_By:Int64", "Created_On", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' The tag holds the stored id; it is 0 for a new return because ClearText blanks it.
        row("DCReturn_Id") = Val(TextBoxDRRNo.Tag)
        row("DRR_No") = Val(TextBoxDRRNo.Text)
        row("DRR_Date") = DtToYMD(DateTimePickerDRRDate.Value)
        row("DC_ID") = Val(TextBoxDCNo.Tag)
        row("Customer_Id") = Val(TextBoxCustomerName.Tag)
        ' The note's warehouse, into which the returned goods go back.
        row("WareHouse_Id") = Val(TxtWarehouse.Tag)
        row("Remarks") = Trim(TextBoxRemarks.Text)
        row("Branch_Id") = Val(gblBranchId)
        row("Company_Id") = Val(gblCompId)
        row("Fiscal_Year") = gblFiscalYear
        row("Created_By") = gblUserId
        row("Created_On") = DtToYMD(Today)
        row("OpType") = Optype
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_DCReturn_Detail")
        For Each Col As String In {"DCReturn_Dtl_Id:Int64", "DCReturn_Id:Int64", "Delivery_Chellan_Detail_Id:Int64", "Category_Id:Int64", "Product_Details_Id:Int64",
                                   "UOM_Id:Int64", "DC_Qty:Double", "Billed_Qty:Double", "Receive_Qty:Double", "Remarks", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With grdMain
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLProduct
                ' The product tag is 0 only on the blank row, which is skipped.
                If Val(.CellTag) = 0 Then Continue For
                row = Dt.NewRow
                row("DCReturn_Dtl_Id") = 0
                row("DCReturn_Id") = Val(TextBoxDRRNo.Tag)
                ' Each id is read from its column's CellTag after Col moves there, and the note
                ' line id comes from the DN Qty cell's tag.
                row("Product_Details_Id") = Val(.CellTag)
                .Col = COLCategory : row("Category_Id") = Val(.CellTag)
                .Col = COLUnit : row("UOM_Id") = Val(.CellTag)
                .Col = COLDCQty : row("DC_Qty") = Val(.Text) : row("Delivery_Chellan_Detail_Id") = Val(.CellTag)
                .Col = COLBilledQty : row("Billed_Qty") = Val(.Text)
                .Col = COLReceiveQty : row("Receive_Qty") = Val(.Text)
                .Col = COLRemarks : row("Remarks") = Trim(.Text)
                row("OpType") = "New"
                ' Only lines with a receive quantity above 0 are sent. The Sel column is not read
                ' here, so the quantity alone decides.
                If Val(row("Receive_Qty")) > 0 Then Dt.Rows.Add(row)
            Next
        End With
        ' A return needs at least one line with a receive quantity above 0.
        If Dt.Rows.Count = 0 Then MsgBox("Please Enter the Receive Qty", MsgBoxStyle.Information, Me.Text) : Exit Sub
        MyDataSet.Tables.Add(Dt)

        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.LoadXml(MyDataSet.GetXml())
        Dim Result As String = New WovenServ.WovenService().DCReturnSave(xmlDoc.DocumentElement)
        ' The service answers the return id on success; any answer whose Val is 0 is shown as the
        ' failure text.
        If Val(Result) = 0 Then MsgBox(Result, MsgBoxStyle.Information, Me.Text) : Exit Sub
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Reloading by the returned id shows the stored number and lines and sets the toolbar for
        ' Edit or Delete.
        Retrive_Edit(Val(Result))
    End Sub

    ''' <summary>Shows a stored return with its lines, ready for Edit or Delete.</summary>
    Private Sub Retrive_Edit(ByVal ReturnId As Long)
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select DCReturn_Id,DRR_No,DRR_Date,DC_ID,Remarks from ELMEVEX_DCReturn_Header where DCReturn_Id=@DCReturn_Id", {
            New WovenServ.SqlParameter With {.ParameterName = "@DCReturn_Id", .DbType = WovenServ.DbType.Int64, .Value = ReturnId}})
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        ' ClearText blanks Optype, so a loaded return needs Edit before Save acts.
        ClearText()
        With ds.Tables(0).Rows(0)
            TextBoxDRRNo.Tag = Val(.Item("DCReturn_Id")) : TextBoxDRRNo.Text = Val(.Item("DRR_No"))
            DateTimePickerDRRDate.Value = CDate(.Item("DRR_Date"))
            TextBoxRemarks.Text = Trim(.Item("Remarks").ToString)
            ' Customer and warehouse are read again from the note, because the query above does
            ' not return them.
            Show_DC(Val(.Item("DC_ID")))
        End With
        ' DCId 0 lists only the lines stored with this return, each with its saved receive
        ' quantity.
        Fill_Lines(Lines_Of(ReturnId, 0))
        ToolbarWhenEditOrDelete(tbrGeneral)
    End Sub

#End Region

End Class
End Namespace
