' Bulk-edits product rates. A search fills the grid from the product view, filtered by category
' and by the start of the description, and Save sends only the rows whose rates differ from those
' read, as an XML DataSet to ProductDetailsUpdate. When FillProducts loads each row, Rates stores
' a snapshot of that row's rates in the row's Tag, and Save compares the current rates against it.
' After a successful save FillProducts runs again so the snapshots match what is stored.
Namespace ELMEVEX
''' <summary>
''' Product Price Update: lists the active products (of a category and/or a description start, when given) with
''' their purchase, sales and MRP rates; the rates changed in the grid are stored through ProductDetailsUpdate.
''' </summary>
Public Class FormProductDetailUpdate
    Private Sub FormProductDetailUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub Init()
        TextBoxCategory.Text = "" : TextBoxCategory.Tag = "" : TextBoxDescription.Text = ""
        ' Clearing the rows also drops their rate snapshots, so a save right after clearing finds
        ' no changes.
        GridDetails.Rows.Clear()
        TextBoxDescription.Focus()
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Help"
                FillProducts()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, vbYesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Exit"
                Me.Close()
        End Select
    End Sub
    Private Sub FormProductDetailUpdate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub TextBoxCategory_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCategory.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        ' Only active categories are offered in the help.
        Dim Ret As clsGblSearch.ELMEVEX_ProductCategoryType = New clsGblSearch().ELMEVEX_ProductCategoryHelp(Trim(TextBoxCategory.Text), " And Active='Y'")
        ' The category id kept in the Tag becomes @Category_Id in FillProducts.
        If Ret.Ret = True Then TextBoxCategory.Tag = Ret.Category_Id : TextBoxCategory.Text = Trim(Ret.Category_Description)
    End Sub
    ''' <summary>Lists the products with their rates; each row's Tag keeps the rates as read, to find the changed rows.</summary>
    Private Sub FillProducts()
        Dim ds As DataSet
        Try
            ' @Category_Id 0 switches the category filter off, and the trailing % makes the
            ' description a prefix match, so "BOL" finds every description starting with BOL.
            ds = ModMain.FillDatasetFromQuery("select Product_Details_Id,ItemCode,Product_Details_Description,Purchase_Rate,Sales_Rate,MRP_Rate" &
                " from ELMEVEX_View_Product_Details_Master where Active='Y' and (@Category_Id=0 or Category_Id=@Category_Id)" &
                " and Product_Details_Description like @Description order by Product_Details_Description", {
                New WovenServ.SqlParameter With {.ParameterName = "@Category_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCategory.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@Description", .DbType = WovenServ.DbType.String, .Value = Trim(TextBoxDescription.Text) & "%"}})
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        GridDetails.Rows.Clear()
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim i As Integer = GridDetails.Rows.Add(dr("Product_Details_Id"), dr("ItemCode"), dr("Product_Details_Description"),
                Format(Val(dr("Purchase_Rate")), "#0.00"), Format(Val(dr("Sales_Rate")), "#0.00"), Format(Val(dr("MRP_Rate")), "#0.00"))
            ' The snapshot is taken from the formatted cells, the same source Save reads, so a row
            ' not touched always compares equal.
            GridDetails.Rows(i).Tag = Rates(GridDetails.Rows(i))
        Next
    End Sub
    Private Function Rates(ByVal Row As DataGridViewRow) As String
        ' Val turns each cell into a number, so "12.50" and "12.5" give the same text; rates 12.5,
        ' 30 and 40 give "12.5|30|40".
        Return Val(Row.Cells("Purchase_Rate").Value) & "|" & Val(Row.Cells("Sales_Rate").Value) & "|" & Val(Row.Cells("MRP_Rate").Value)
    End Function
    Private Function Save()
        ' EndEdit commits the cell still being typed in; without it the last change would not
        ' reach the comparison.
        GridDetails.EndEdit()
        Dim PsDs As New DataSet("ELMEVEX_Product_Details_MST")
        Dim Dt As New DataTable("ELMEVEX_Product_Details_MST")
        With Dt
            .Columns.Add("Product_Details_Id", Type.GetType("System.Int64"))
            .Columns.Add("Purchase_Rate", Type.GetType("System.Double"))
            .Columns.Add("Sales_Rate", Type.GetType("System.Double"))
            .Columns.Add("MRP_Rate", Type.GetType("System.Double"))
            .Columns.Add("Modify_By", Type.GetType("System.Int64"))
            .Columns.Add("Modify_Date", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        For Each Row As DataGridViewRow In GridDetails.Rows
            ' IsNewRow is the grid's blank entry row; rows whose rates still match their snapshot
            ' are skipped.
            If Row.IsNewRow OrElse Rates(Row) = CStr(Row.Tag) Then Continue For
            ' Each changed row is sent in full with all three rates, the user id, today's date
            ' through DtToYMD, and OpType "Edit".
            Dt.Rows.Add(Val(Row.Cells("Product_Details_Id").Value), Val(Row.Cells("Purchase_Rate").Value), Val(Row.Cells("Sales_Rate").Value),
                        Val(Row.Cells("MRP_Rate").Value), gblUserId, DtToYMD(Today), "Edit")
        Next
        If Dt.Rows.Count = 0 Then
            MsgBox("No Price Changed", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        PsDs.Tables.Add(Dt)
        Dim StrMessage As String
        Try
            StrMessage = New WovenServ.WovenService().ProductDetailsUpdate(GetXMLDoc(PsDs))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        ' A numeric, non-zero reply means the rates were stored; reloading refreshes the grid and
        ' every snapshot.
        If Val(StrMessage) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            FillProducts()
        Else
            MsgBox(StrMessage, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function
End Class
End Namespace
