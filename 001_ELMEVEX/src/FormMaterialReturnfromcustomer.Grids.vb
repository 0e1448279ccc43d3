' Manages the line, other-charge, bill-reference and stock grids of a customer material return
' form. GridHelp fills line rows from category, product and unit lookups. For each product it
' reads GST ledgers from an XML file in the startup folder, then calls GridCalculation, which
' rebuilds line amounts and footer totals and ends by refreshing the bill-reference balance.
' GridCalculation reads TxtOtherChargeAct, so GridCalc_Other must run first for current other
' charges to count. Optype gates row editing and the automatic round-off, WithInv adds the
' warehouse rule to lookups, and ClearText_BillType empties grids and totals when the bill type
' changes.
Namespace ELMEVEX
Partial Public Class FormMaterialReturnfromcustomer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the entry fields and grids when the bill type changes.
    ''' </summary>
    Private Sub ClearText_BillType()
        ' The stock quantity field shows only when Stock_Applicable is exactly "Y".
        LabelStockQty.Visible = (Stock_Applicable = "Y")
        TextBoxStockQty.Visible = (Stock_Applicable = "Y")
        TextBoxStockQty.Text = ""
        TxtSalesBillNo.Text = ""
        TxtSalesBillNo.Tag = ""
        GridDetails.MaxRows = 0
        ' Dropping to zero rows first discards all old contents, then the grid is regrown to as
        ' many blank rows as the value of ColRateInAED.
        GridDetails.MaxRows = ColRateInAED
        GrdOtherCharges.MaxRows = 0
        ' The other-charge grid is reset to four blank rows and the bill-reference grid, below, to
        ' a single blank row.
        GrdOtherCharges.MaxRows = 4
        GrdBillRef.MaxRows = 0
        GrdBillRef.MaxRows = 1
        ' Every footer total box is emptied, so no figure from the previous bill type stays on
        ' screen until GridCalculation writes them again.
        For Each Txt As TextBox In {TextBoxTotalAmount, TextBoxDiscount, txtCGSTAmt, txtSGSTAmt, txtIGSTAmt, TextBoxNetAmount, txtAmountAED,
                TxtOtherChargeAct, TxtOtherCharge, txtDutyAmt, TextBoxRefTotal, TxtBalAmt}
            Txt.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Lists the product's stock per warehouse (primary and secondary unit) in the stock panel.
    ''' </summary>
    Private Sub Get_WareHouse_Stock_Dtl(ByVal ProductId As Long)
        Dim ds As DataSet
        Try
            ' SecStock is the summed stock times the largest ConQty in the warehouse group, with 1
            ' when ConQty is null; for example 12 in stock with ConQty 6 gives 72.
            ds = ModMain.FillDatasetFromQuery("select Warehouse_Name,isnull(sum(Stock),0) as Stock,isnull(sum(Stock),0)*isnull(max(ConQty),1) as SecStock" &
                " from ELMEVEX_View_Product_Details_ForAllTrans where CompanyId=@Company_Id and Product_Details_Id=@Product_Details_Id group by Warehouse_Name", {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)},
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId}})
            ' The grid is cleared before the empty-result check, so a query with no tables leaves
            ' it empty and the panel is not shown.
            GridStock.MaxRows = 0
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
            GridStock.MaxRows = ds.Tables(0).Rows.Count
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                GridStock.SetText(COLWareHouse, i + 1, Trim(ds.Tables(0).Rows(i).Item("Warehouse_Name")))
                GridStock.SetText(COLPriStock, i + 1, Format(Val(ds.Tables(0).Rows(i).Item("Stock")), Gen_Roundoff_Format))
                GridStock.SetText(COLSecStock, i + 1, Format(Val(ds.Tables(0).Rows(i).Item("SecStock")), Gen_Roundoff_Format))
            Next
            ' The panel is shown only after a full fill; on an exception the message is shown and
            ' the panel's visibility is left as it was.
            PnlStockDtls.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Lookup for the line grid, chosen by column: 2 picks a category, 3 and 4 pick products (on
    ''' Enter only while the row has none) and 8 picks a unit. A customer must be chosen first, and
    ''' a warehouse when working with inventory.
    ''' </summary>
    Private Sub GridHelp(ByVal lngActCol As Long, ByVal lngActRow As Long, ByVal KeyType As String)
        Dim strWhere As String = ""
        Dim FilterStr As String = ""
        Dim objSearch As New clsGblSearch
        ' The warehouse check runs before the customer check, so with both missing only the
        ' warehouse message appears.
        If WithInv = "Y" And Val(TxtWarehouse.Tag) = 0 Then
            MsgBox(Global_SelectWarehouse_Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            TxtWarehouse.Focus()
            Exit Sub
        End If
        If Val(TextBoxName.Tag) = 0 Then
            MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If TextBoxName.Enabled Then TextBoxName.Focus()
            Exit Sub
        End If
        Try
            With GridDetails
                .Row = lngActRow
                Select Case lngActCol
                    Case COLCategory
                        .Col = COLCategory
                        Dim rsCat As clsGblSearch.ELMEVEX_ProductCategoryType = objSearch.ELMEVEX_ProductCategoryHelp(Trim(.Text), " and Active = 'Y'")
                        If rsCat.Ret Then
                            .Text = Trim(rsCat.Category_Description) : .CellTag = Val(rsCat.Category_Id)
                            .Col = COLSel : .Text = 1
                        End If
                    Case COLItemCode, COLProduct
                        .Col = COLProduct
                        ' On Enter ("E") a row that already holds a product is left alone; any
                        ' other KeyType reopens the lookup even over a filled row.
                        If KeyType = "E" And Val(.CellTag) <> 0 Then Exit Sub
                        ' Product ids already on any row, the active one included, are gathered so
                        ' the lookup excludes them; rows holding 5 and 9 give " And
                        ' Product_Details_Id Not in (5,9)".
                        For k As Integer = 1 To .MaxRows
                            .Row = k
                            If Val(.CellTag) <> 0 Then FilterStr = FilterStr & Val(.CellTag) & ","
                        Next
                        If FilterStr <> "" Then strWhere = " And Product_Details_Id Not in (" & Strings.Left(FilterStr, FilterStr.Length - 1) & ")"
                        If WithInv = "Y" Then strWhere = strWhere & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                        ' The active row's category, when set, narrows the product list to that
                        ' category.
                        .Row = lngActRow : .Col = COLCategory
                        If Val(.CellTag) > 0 Then strWhere = strWhere & " and Category_Id = " & Val(.CellTag)
                        .Col = lngActCol
                        Dim rsItems As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli = objSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strWhere & " and V.Active = 'Y'", If(lngActCol = COLItemCode, "COLItemCode", "COLProduct"))
                        If Not rsItems.Ret Then Exit Sub
                        Dim TaxDs As New DataSet
                        Dim TaxCols(,) As Integer = {{ColCGSTDesc, ColCGSTPer}, {COLSGSTDesc, COLSGSTPer}, {COLIGSTDesc, COLIGSTPer}}
                        Dim TaxCats() As String = {"CGST", "SGST", "IGST"}
                        ' The file is read on each product pick; if it is missing, the exception
                        ' is caught below and shown as a message.
                        TaxDs.ReadXml(Application.StartupPath & "\Taxledgetdetails.Xml")
                        ' The grid grows by the number of picked products, and filling starts at
                        ' the active row and moves down one row per product.
                        .MaxRows = .MaxRows + rsItems.Product_Details_Id.Length
                        lngActRow = .ActiveRow
                        For I As Integer = 0 To rsItems.Product_Details_Id.Length - 1
                            .Row = lngActRow
                            .Col = COLSel : .Text = 1
                            .Col = COLCategory : .Text = Trim(rsItems.Category_Description(I)) : .CellTag = Val(rsItems.Category_Id(I))
                            .Col = COLItemCode : .Text = Trim(rsItems.ItemCode(I))
                            .Col = COLProduct : .Text = Trim(rsItems.Product_Details_Description(I)) : .CellTag = Val(rsItems.Product_Details_Id(I))
                            .Col = COLHsnCode : .Text = Trim(rsItems.P_HSNCode(I))
                            .Col = COLAct_Unit : .Text = Trim(rsItems.UOM_Description(I)) : .CellTag = Val(rsItems.UOM_Id(I))
                            .Col = COLUnit : .Text = Trim(rsItems.UOM_Description(I)) : .CellTag = Val(rsItems.UOM_Id(I))
                            .Col = COLSecUnit : .Text = Trim(rsItems.SUOM_Description(I)) : .CellTag = Val(rsItems.Snd_UOM(I))
                            ' The actual rate and rate use two fixed decimals, while the return
                            ' rate uses the general round-off format.
                            .Col = ColAct_Rate : .Text = Format(Val(rsItems.Sales_Rate(I)), "#0.00")
                            .Col = ColReturnRate : .Text = Format(Val(rsItems.Sales_Rate(I)), Gen_Roundoff_Format)
                            .Col = ColRate : .Text = Format(Val(rsItems.Sales_Rate(I)), "#0.00")
                            ' The secondary rate is the sales rate divided by the conversion
                            ' quantity (120 with ConQty 12 gives 10.00), and ConQty is kept in the
                            ' cell tag.
                            .Col = ColSecRate : .Text = Format(Val(rsItems.Sales_Rate(I)) / Val(rsItems.ConQty(I)), "#0.00") : .CellTag = Val(rsItems.ConQty(I))
                            .Col = COLGSTPer : .Text = Format(Val(rsItems.Tax_Percentage(I)), "#0.00")
                            .Col = ColCGSTPer : .Text = Format(Val(rsItems.CGSTPer(I)), "#0.00")
                            .Col = COLSGSTPer : .Text = Format(Val(rsItems.SGSTPer(I)), "#0.00")
                            ' IGST takes the whole tax percentage, while CGST and SGST take their
                            ' own split figures.
                            .Col = COLIGSTPer : .Text = Format(Val(rsItems.Tax_Percentage(I)), "#0.00")
                            ' For CGST, SGST and IGST in turn, the percent just written is matched
                            ' against XML rows of the same TaxPer and TaxCat. The first match's
                            ' ledger name and id go into the matching description column, and with
                            ' no match that column is left untouched.
                            For t As Integer = 0 To 2
                                .Col = TaxCols(t, 1)
                                Dim dr() As DataRow = TaxDs.Tables(0).Select("TaxPer ='" & CSng(Val(.Text)) & "' AND TaxCat = '" & TaxCats(t) & "'")
                                If dr.Length > 0 Then .Col = TaxCols(t, 0) : .Text = Trim(dr(0)("Customer_Name")) : .CellTag = Val(dr(0)("Customer_Id"))
                            Next
                            ' The product's serial flag is kept in the tag, and "N" turns the
                            ' serial cell into static text.
                            .Col = COLSerial : .CellTag = Trim(rsItems.CheckBoxSerialNo(I))
                            If .CellTag = "N" Then .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            lngActRow = lngActRow + 1
                        Next
                        ' Totals are recalculated once, after every picked product has been
                        ' written.
                        GridCalculation(GridDetails.ActiveRow)
                    Case COLUnit
                        .Col = COLUnit
                        Dim rsUOM As clsGblSearch.ELMEVEX_UOMType = objSearch.ELMEVEX_UOMHelp(Trim(.Text), "")
                        ' The unit id is stored as trimmed text in the cell tag.
                        If rsUOM.Ret Then .Text = Trim(rsUOM.UOM_Description) : .CellTag = Trim(rsUOM.UOM_Id)
                End Select
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a blank line below the active one, or deletes the active line, while a return is open.
    ''' </summary>
    Private Sub RowsManipulate(ByVal lngActRow As Long, Optional ByVal blnAdd As Boolean = True)
        ' An empty Optype means no return is open, so the grid is not changed.
        If Optype = "" Then Exit Sub
        With GridDetails
            .Row = lngActRow
            If blnAdd = False Then
                ' The row count drops by one after Delete_Row, then the current row moves to
                ' whatever row is now active.
                Delete_Row(.ActiveRow, GridDetails, COLSel)
                .MaxRows = .MaxRows - 1
                .Row = .ActiveRow
            Else
                ' MaxRows is raised first so the grid has room, then one row is inserted just
                ' after the active row and made current.
                .MaxRows = .MaxRows + 1
                .InsertRows(Val(.ActiveRow) + 1, 1)
                .Row = Val(.ActiveRow) + 1
            End If
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Sums the amounts of the other-charge rows in use into the other charges boxes.
    ''' </summary>
    Private Sub GridCalc_Other()
        Dim Total As Double = 0
        With GrdOtherCharges
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLOSel
                ' Rows whose select column is zero or blank add nothing to the total.
                If Val(.Text) = 0 Then Continue For
                .Col = COLOAmount : Total += Val(.Text)
            Next
        End With
        ' Both boxes receive the same total; GridCalculation adds TxtOtherChargeAct into the net
        ' amount.
        TxtOtherCharge.Text = Format(Total, Gen_Roundoff_Format)
        TxtOtherChargeAct.Text = Format(Total, Gen_Roundoff_Format)
    End Sub

    ''' <summary>
    ''' Works out every line in use (amount = actual return quantity x return rate, the discount
    ''' from the discount %) and the footer: excise on lines with an excise ledger, GST on lines
    ''' with a tax ledger (CGST and SGST within the company's state, IGST outside it or for SEZ with
    ''' IGST ticked), other charges, less the credit discount, with the round-off worked out while
    ''' a new or edited return is open; then the bill references' balance.
    ''' </summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        Dim dblAmt, dblDis, dblTaxable, dblTotAmt, dblTotDis, dblExc, dblCGST, dblSGST, dblIGST, dblAED As Double
        ' GST applies only for a local party not registered as SEZ or Composition. It is
        ' intra-state when the company's state code equals the party's, giving CGST and SGST; a
        ' local regular party in another state gets IGST only, as does an SEZ party with IGST
        ' ticked.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
        Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)
        Dim blnIGST As Boolean = (blnGST And Not blnIntra) Or (ChckboxIgstapplicable.Checked And Trim(txtRegType.Text) = "SEZ")
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                ' Unselected rows are left out of every total, and their amount cells are not
                ' rewritten.
                If Val(.Text) = 0 Then Continue For
                .Col = COLAct_Return : dblAmt = Val(.Text)
                ' Each line amount is rounded before it is summed; for example 3 returned at a
                ' rate of 12.5 gives 37.5.
                .Col = ColReturnRate : dblAmt = Val(Format(dblAmt * Val(.Text), Gen_Roundoff_Format))
                ' The AED value is kept unrounded in the tag of ColRateInAED and summed for the
                ' footer.
                .Col = ColRateInAED : .CellTag = dblAmt * Val(txtExRate.Text) : dblAED += dblAmt * Val(txtExRate.Text)
                .Col = ColAmt : .Text = If(dblAmt = 0, "", Format(dblAmt, Gen_Roundoff_Format))
                ' The discount comes from the line's percent, so 37.5 at 10% gives 3.75 and a
                ' taxable 33.75.
                .Col = ColDiscPer : dblDis = dblAmt * Val(.Text) / 100
                .Col = COLDiscAmt : .Text = Format(dblDis, Gen_Roundoff_Format)
                dblTotAmt += dblAmt : dblTotDis += dblDis
                dblTaxable = dblAmt - dblDis
                .Col = COLExciseLedger
                ' Excise is charged on the taxable amount only when the row has an excise ledger.
                If Val(.CellTag) <> 0 Then .Col = COLExcisePer : dblExc += dblTaxable * Val(.Text) / 100
                If blnIntra Then
                    .Col = ColCGSTDesc
                    ' Each tax is summed unrounded across lines; for example 33.75 at 9% adds
                    ' 3.0375 to CGST.
                    If Val(.CellTag) <> 0 Then .Col = ColCGSTPer : dblCGST += dblTaxable * Val(.Text) / 100
                    .Col = COLSGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLSGSTPer : dblSGST += dblTaxable * Val(.Text) / 100
                ElseIf blnIGST Then
                    .Col = COLIGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLIGSTPer : dblIGST += dblTaxable * Val(.Text) / 100
                End If
            Next
        End With
        ' Only the summed taxes are rounded, and the formatted strings convert back into the
        ' Double totals.
        dblExc = Format(dblExc, Gen_Roundoff_Format) : dblCGST = Format(dblCGST, Gen_Roundoff_Format)
        dblSGST = Format(dblSGST, Gen_Roundoff_Format) : dblIGST = Format(dblIGST, Gen_Roundoff_Format)
        ' The net is line amounts less line discounts and the credit discount, plus excise, the
        ' three GST totals and other charges.
        Dim dblNet As Double = dblTotAmt - dblTotDis - Val(TextBoxCreditDiscount.Text) + dblExc + dblCGST + dblSGST + dblIGST + Val(TxtOtherChargeAct.Text)
        ' Outside New and Edit, the round-off amount and direction already in the boxes are reused
        ' unchanged.
        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked Then
                ' Rounds to a whole amount, halves up: 1234.56 gives 0.44 to add (index 0), 1234.40
                ' gives 0.40 to take off (index 1).
                Dim dblRounded As Double = Math.Round(dblNet, MidpointRounding.AwayFromZero)
                txtRoundOff.Text = Format(Math.Abs(dblRounded - dblNet), Gen_Roundoff_Format)
                cmbRoundOff.SelectedIndex = If(dblRounded < dblNet, 1, 0)
            End If
        End If
        ' Index 0 adds the round-off; any other index, including no selection, subtracts it.
        If cmbRoundOff.SelectedIndex = 0 Then dblNet += Val(txtRoundOff.Text) Else dblNet -= Val(txtRoundOff.Text)
        TextBoxTotalAmount.Text = Format(dblTotAmt, Gen_Roundoff_Format)
        TextBoxDiscount.Text = Format(dblTotDis, Gen_Roundoff_Format)
        txtDutyAmt.Text = Format(dblExc, Gen_Roundoff_Format)
        txtCGSTAmt.Text = Format(dblCGST, Gen_Roundoff_Format)
        txtSGSTAmt.Text = Format(dblSGST, Gen_Roundoff_Format)
        txtIGSTAmt.Text = Format(dblIGST, Gen_Roundoff_Format)
        TextBoxNetAmount.Text = Format(dblNet, Gen_Roundoff_Format)
        txtAmountAED.Text = Format(dblAED, Gen_Roundoff_Format)
        ' The bill-reference balance is refreshed last, after the net amount box has been written.
        GridCalc_BillRef()
    End Sub

End Class
End Namespace
