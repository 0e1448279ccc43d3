' Keeps the opening stock lines of one warehouse. The user picks a warehouse with F2, picks
' products with F2 in the Product column, and types quantity and rate; the value is quantity times
' rate. Save turns the grid into a typed DataTable whose rows are marked New, Edit or Delete and
' sends it as XML to BranchWiswOpeningBalanceSave. Opening_Help reloads saved lines and keeps each
' OpeningBal_Id both in the quantity cell's CellTag and in LoadedIds, so Save can compare the two
' and find lines taken out. The toolbar handler sets OpType, which Save reads to choose between
' sending grid lines and sending only deletions.
Namespace ELMEVEX
''' <summary>
''' Opening stock of the products in a warehouse of the logged-in company and branch: one row of
''' ELMEVEX_Branch_Wise_Opening_Balance per product (quantity, rate, value), saved through
''' BranchWiswOpeningBalanceSave; the stock of the product starts from it.
''' </summary>
Public Class OpeningBalanceBranchWise
    ''' <summary>
    ''' Set by the toolbar, and blanked by ClearText and before a search. Save only tells "Delete"
    ''' apart from anything else.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer
    ' The ids of the rows found by the search: a row taken out of the grid in Edit is deleted.
    Dim LoadedIds As New List(Of Long)
    ''' <summary>
    ''' Grid columns start at 1. ClearText also uses Col - 1 as the index into its heading array, so
    ''' the headings must follow this order.
    ''' </summary>
    Const COLProduct = 1
    Const COLUOM = 2
    Const COLQty = 3
    Const COLRate = 4
    Const COLAmount = 5

    Private Sub Init()
        ' ClearText disables every input, so the warehouse box is re-enabled after it, not before.
        ClearText()
        TextBoxWarehouse.Enabled = True
        TextBoxWarehouse.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        LoadedIds.Clear()
        TextBoxWarehouse.Text = "" : TextBoxWarehouse.Tag = ""
        DateTimePickerOpening.Value = Today
        LabelBranch.Text = Trim(gblBranchDet.Branch_Name) : LabelBranch.Tag = gblBranchId
        With GridDetails
            ' MaxRows goes to 0 first to drop old lines. Then the headings go into row 0, and then
            ' 10 blank rows are added.
            .MaxRows = 0
            .MaxCols = COLAmount
            Dim Heads = {"Product", "UOM", "Quantity", "Rate", "Value"}
            For Col As Integer = COLProduct To COLAmount
                .SetText(Col, 0, Heads(Col - 1))
            Next
            .MaxRows = 10
        End With
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextBoxWarehouse.Enabled = Enable
        DateTimePickerOpening.Enabled = Enable
        GridDetails.Enabled = Enable
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' ClearText blanks OpType, so New is set after it.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxWarehouse.Focus()
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ' The warehouse stays locked so loaded lines cannot move to another warehouse.
                ' Five blank rows make room for new products.
                TextBoxWarehouse.Enabled = False
                GridDetails.MaxRows = GridDetails.MaxRows + 5
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Delete skips validation. Save then sends one Delete row per loaded id, or an
                ' empty table when nothing was loaded.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Help"
                OpType = "" : Opening_Help()
        End Select
    End Sub

    Private Sub OpeningBalanceBranchWise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub OpeningBalanceBranchWise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Unused slots hold Keys.F1 so each key's position matches its button index. Array.IndexOf
        ' returns the first match, so Alt+F1 gives 3, and both placeholder slots 3 and 6 are
        ' skipped. Alt+S gives 4 and presses Save, but only while that button is visible.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxWarehouse.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        ' The company filter is a SQL fragment appended to the help's own query. The box changes
        ' only when the help returns Ret true.
        Dim Ret = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(TextBoxWarehouse.Text), " and TBM.Company_Id = " & Val(gblCompId))
        If Ret.Ret = False Then Exit Sub
        TextBoxWarehouse.Text = Trim(Ret.Warehouse_Name) : TextBoxWarehouse.Tag = Ret.Warehouse_Id
    End Sub
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode <> Keys.F2 OrElse GridDetails.ActiveCol <> COLProduct Then Exit Sub
        With GridDetails
            ' The spread reads and writes the cell named by Row and Col, so both are set before
            ' .Text is read.
            .Row = .ActiveRow : .Col = COLProduct
            Dim Ret = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(.Text), " and V.Active='Y'")
            If Ret.Ret = False Then Exit Sub
            ' Ids go in CellTag: the product id in the product cell and the UOM id in the UOM
            ' cell, and Save reads them from there. The rate starts at the purchase rate.
            .Text = Trim(Ret.Product_Details_Description) : .CellTag = Ret.Product_Details_Id
            .Col = COLUOM : .Text = Trim(Ret.UOM_Description) : .CellTag = Ret.UOM_Id
            .Col = COLRate : .Text = Val(Ret.Purchase_Rate)
        End With
    End Sub
    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' The value of a line is its quantity at its rate.
        If e.col <> COLQty And e.col <> COLRate Then Exit Sub
        With GridDetails
            .Row = e.row
            ' For quantity 3 and rate 12.5 the value cell shows 37.50. Blank or non-numeric text
            ' counts as 0 through Val.
            .Col = COLQty : Dim Qty = Val(.Text)
            .Col = COLRate : Dim Rate = Val(.Text)
            .Col = COLAmount : .Text = Format(Qty * Rate, "#0.00")
        End With
    End Sub

    ''' <summary>
    ''' Each Exit Function leaves the default False, so only reaching the end returns True. Rows
    ''' with no product id are skipped, so blank rows are allowed. At least one product line with a
    ''' quantity above 0 is needed.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If Val(TextBoxWarehouse.Tag) = 0 Then
            MsgBox("Please Select the Warehouse ", MsgBoxStyle.Information, Me.Text)
            If TextBoxWarehouse.Enabled Then TextBoxWarehouse.Focus()
            Exit Function
        End If
        Dim Lines As Integer
        With GridDetails
            For Row As Integer = 1 To .MaxRows
                .Row = Row : .Col = COLProduct
                If Val(.CellTag) = 0 Then Continue For
                .Col = COLQty
                If Val(.Text) <= 0 Then
                    MsgBox("Please Enter the Quantity ", MsgBoxStyle.Information, Me.Text)
                    .SetActiveCell(COLQty, Row)
                    Exit Function
                End If
                Lines += 1
            Next
        End With
        If Lines = 0 Then
            MsgBox("Please Select the Product ", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If OpType <> "Delete" AndAlso Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_Branch_Wise_Opening_Balance")
        Dim dt As New DataTable("ELMEVEX_Branch_Wise_Opening_Balance")
        For Each C As String In {"OpeningBal_Id", "Company_id", "Branch_id", "WareHouseId", "Product_Details_Id", "UOM_Id", "Created_By", "Modify_By"}
            dt.Columns.Add(C, Type.GetType("System.Int64"))
        Next
        For Each C As String In {"Quantity", "Rate", "Amount"}
            dt.Columns.Add(C, Type.GetType("System.Double"))
        Next
        For Each C As String In {"Opening_date", "Created_Date", "Modify_Date", "OpType"}
            dt.Columns.Add(C, Type.GetType("System.String"))
        Next
        Dim Kept As New List(Of Long)
        If OpType <> "Delete" Then
            With GridDetails
                For Row As Integer = 1 To .MaxRows
                    .Row = Row : .Col = COLProduct
                    ' Rows without a product id are skipped here, as they are in Validate_ToSave.
                    If Val(.CellTag) = 0 Then Continue For
                    Dim dr As DataRow = dt.NewRow
                    dr("Product_Details_Id") = Val(.CellTag)
                    .Col = COLUOM : dr("UOM_Id") = Val(.CellTag)
                    ' The quantity cell keeps the id of a row found by the search; a new line goes out with 0.
                    .Col = COLQty : dr("Quantity") = Val(.Text) : dr("OpeningBal_Id") = Val(.CellTag)
                    .Col = COLRate : dr("Rate") = Val(.Text)
                    ' The amount is recomputed from quantity and rate, not read from the value
                    ' cell.
                    dr("Amount") = dr("Quantity") * dr("Rate")
                    dr("OpType") = IIf(Val(dr("OpeningBal_Id")) = 0, "New", "Edit")
                    Kept.Add(Val(dr("OpeningBal_Id")))
                    dt.Rows.Add(dr)
                Next
            End With
        End If
        ' Rows found by the search and no longer in the grid (all of them for Delete) are deleted.
        For Each Id In LoadedIds.Where(Function(x) Not Kept.Contains(x))
            ' With loaded ids 7, 8 and 9 and a grid keeping 7 and 9, one Delete row with id 8 is
            ' added.
            Dim dr As DataRow = dt.NewRow
            dr("OpeningBal_Id") = Id : dr("OpType") = "Delete"
            dt.Rows.Add(dr)
        Next
        For Each dr As DataRow In dt.Rows
            ' Every row, Delete rows included, gets the company, the warehouse, the dates, and the
            ' branch from LabelBranch.Tag, which a search may set. Dates go out through DtToYMD.
            dr("Company_id") = Val(gblCompId) : dr("Branch_id") = Val(LabelBranch.Tag) : dr("WareHouseId") = Val(TextBoxWarehouse.Tag)
            dr("Opening_date") = DtToYMD(DateTimePickerOpening.Value)
            dr("Created_By") = gblUserId : dr("Created_Date") = DtToYMD(Today)
            dr("Modify_By") = gblUserId : dr("Modify_Date") = DtToYMD(Today)
        Next
        ds.Tables.Add(dt)

        Dim StrRes As String
        Cursor = Cursors.AppStarting
        Try
            StrRes = New WovenServ.WovenService().BranchWiswOpeningBalanceSave(GetXMLDoc(ds))
            ' A blank reply is taken as success by turning it into 1.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' A reply whose numeric value is not 0 counts as success and resets the form. Otherwise, a
        ' reply containing 50001, matched without regard to case, gets the duplicate message, and
        ' any other reply is shown as an error with the form left as it was.
        If Val(StrRes) <> 0 Then
            MsgBox(IIf(OpType = "Delete", "Record Deleted", "Record Saved"), MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Opening Stock Already Exists For This Product In This Warehouse", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

    Private Sub Opening_Help()
        ' The openings of the company's warehouses; with a warehouse chosen, that warehouse's.
        Dim Ret As clsGblSearch.ELMEVEX_MOQType
        Try
            ' Ids go into the filter through Val, so they are numbers. With no warehouse chosen,
            ' the search covers all warehouses of the company.
            Ret = New clsGblSearch().ELMEVEX_BranchOpeninigbalanceHelp("", " and TBM.Company_id=" & Val(gblCompId) & IIf(Val(TextBoxWarehouse.Tag) = 0, "", " and TBM.WareHouseId=" & Val(TextBoxWarehouse.Tag)))
            If Ret.Ret = False Then Exit Sub
            ' ClearText runs only after a pick and before filling, so LoadedIds and the old lines
            ' are gone. The branch then comes from the pick, not the login.
            ClearText()
            LabelBranch.Text = Trim(Ret.Branch_NAME) : LabelBranch.Tag = Ret.Branch_Id
            TextBoxWarehouse.Text = Trim(Ret.WareHouseName) : TextBoxWarehouse.Tag = Ret.WareHouseId
            ' The query takes company, branch and warehouse as @P0 to @P2 and returns lines in id
            ' order. The UOM join is outer, so a line without a UOM comes back with id 0 and a
            ' blank name.
            Dim Params = {New WovenServ.SqlParameter With {.ParameterName = "@P0", .DbType = WovenServ.DbType.Int64, .Value = Ret.company_id},
                          New WovenServ.SqlParameter With {.ParameterName = "@P1", .DbType = WovenServ.DbType.Int64, .Value = Ret.Branch_Id},
                          New WovenServ.SqlParameter With {.ParameterName = "@P2", .DbType = WovenServ.DbType.Int64, .Value = Ret.WareHouseId}}
            Dim Lines = GetDataSet(New WovenServ.WovenService().FillDatasetFromQuery("select OB.OpeningBal_Id,OB.Product_Details_Id,P.Product_Details_Description,isnull(OB.UOM_Id,0) as UOM_Id," &
                " isnull(U.UOM_Description,'') as UOM_Description,OB.Quantity,OB.Rate,OB.Amount,OB.Opening_date from ELMEVEX_Branch_Wise_Opening_Balance as OB" &
                " inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=OB.Product_Details_Id left outer join ELMEVEX_UOM_MST as U on U.UOM_Id=OB.UOM_Id" &
                " where OB.Company_id=@P0 and OB.Branch_id=@P1 and OB.WareHouseId=@P2 order by OB.OpeningBal_Id", Params).OuterXml, "").Tables(0)
            ' The grid gets exactly one row per line; blank rows appear only when Edit adds five.
            GridDetails.MaxRows = Lines.Rows.Count
            For Row As Integer = 1 To Lines.Rows.Count
                Dim L = Lines.Rows(Row - 1)
                With GridDetails
                    .Row = Row
                    .Col = COLProduct : .Text = Trim(L("Product_Details_Description")) : .CellTag = Val(L("Product_Details_Id"))
                    .Col = COLUOM : .Text = Trim(L("UOM_Description")) : .CellTag = Val(L("UOM_Id"))
                    ' The quantity cell's CellTag holds OpeningBal_Id, which Save sends back so
                    ' the line is marked Edit.
                    .Col = COLQty : .Text = Val(L("Quantity")) : .CellTag = Val(L("OpeningBal_Id"))
                    .Col = COLRate : .Text = Val(L("Rate"))
                    .Col = COLAmount : .Text = Format(Val(L("Amount")), "#0.00")
                End With
                LoadedIds.Add(Val(L("OpeningBal_Id")))
                ' This is set on every line, so the date shown is the last line's.
                DateTimePickerOpening.Value = CDate(L("Opening_date"))
            Next
            ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(9).Visible = False
            Enable_Disable_Controls(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub OpeningBalanceBranchWise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
