' Works out the lines and totals of a material return. Item_Help takes several products from the
' multi-pick product help and writes one grid row for each, with units, purchase rate and GST
' percentages. It looks up each GST ledger by percentage and category in an XML file beside the
' program, then calls GridCalculation. Get_Stock gives each picked line its stock on hand in the
' line's unit. GridCalculation first lets Calc_Rate_Qty bring the edited row's quantities in step,
' then sums every ticked row into the footer boxes. The grid cells carry the line data between
' these methods: ids ride on CellTag and shown values on Text.
Namespace ELMEVEX
Partial Public Class FormMaterialReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stock on hand of the product (in the chosen warehouse when working with inventory), in the
    ''' unit ActUOM: the primary unit as stored, a secondary unit times the conversion quantity.
    ''' </summary>
    Private Function Get_Stock(ByVal ProductId As Long, ByVal ActUOM As Long) As Double
        Dim ds As DataSet
        Try
            ' Sum and max without GROUP BY return one row even when nothing matches, and the
            ' isnull defaults make that row stock 0, unit 0 and conversion 1. The warehouse
            ' condition is added only when working with inventory and a warehouse is picked,
            ' though @Warehouse_Id is always passed.
            ds = ModMain.FillDatasetFromQuery("select isnull(sum(Stock),0) as Stock,isnull(max(UOM_Id),0) as UOM_Id,isnull(max(ConQty),1) as ConQty" &
                " from ELMEVEX_View_Product_Details_ForAllTrans where CompanyId=@Company_Id and Product_Details_Id=@Product_Details_Id" &
                If(WithInv = "Y" And Val(TxtWarehouse.Tag) <> 0, " and Warehouse_Id=@Warehouse_Id", ""), {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)},
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId},
                New WovenServ.SqlParameter With {.ParameterName = "@Warehouse_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TxtWarehouse.Tag)}})
            ' A missing data set or table also counts as no stock.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Return 0
            With ds.Tables(0).Rows(0)
                ' Stock stored in the unit asked for is returned as is; for any other ActUOM it is
                ' multiplied by the conversion quantity, so 10 stored with ConQty 12 gives 120.
                Return If(Val(.Item("UOM_Id")) = ActUOM, Val(.Item("Stock")), Val(.Item("Stock")) * Val(.Item("ConQty")))
            End With
        Catch ex As Exception
            ' A failing query is reported and counts as no stock, so the caller carries on with 0.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Lines picked from the product list for a return without a purchase bill (bill type index
    ''' 1): one row per pick from the active row down, with units, purchase rate, GST split and the
    ''' GST ledgers from Taxledgetdetails.Xml.
    ''' </summary>
    Private Sub Item_Help(ByVal lngActCol As Long, ByVal lngActRow As Long)
        ' Only active products are offered.
        Dim strWhere As String = " and V.Active = 'Y'"
        Dim FilterStr As String = ""
        Dim objSearch As New clsGblSearch
        Dim rsItems As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
        Dim TaxDs As New DataSet
        Dim TaxCols(,) As Integer = {{ColCGSTLedger, ColCGSTPer}, {ColSGSTLedger, ColSGSTPer}, {ColIGSTLedger, ColIGSTPer}}
        Dim TaxCats() As String = {"CGST", "SGST", "IGST"}
        Try
            With GridDetails
                For k As Integer = 1 To .MaxRows
                    .Row = k : .Col = COLProduct
                    ' Products already on the grid are collected from the product cells' tags, so
                    ' the help never offers a product twice: tags 12 and 40 give "Not in (12,40)"
                    ' once the trailing comma is cut off below.
                    If Val(.CellTag) <> 0 Then FilterStr = FilterStr & Val(.CellTag) & ","
                Next
                If FilterStr <> "" Then strWhere = strWhere & " And Product_Details_Id Not in (" & Strings.Left(FilterStr, FilterStr.Length - 1) & ")"
                If WithInv = "Y" And Val(TxtWarehouse.Tag) <> 0 Then strWhere = strWhere & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                .Row = lngActRow : .Col = lngActCol
                ' The active cell's text is the search text; the last argument tells the help
                ' whether to search by item code or by product, depending on the column the help
                ' was opened from.
                rsItems = objSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strWhere, If(lngActCol = COLItemCode, "COLItemCode", "COLProduct"))
                ' Nothing picked leaves the grid untouched.
                If Not rsItems.Ret Then Exit Sub
                ' The file is read only after a pick; its first table must hold TaxPer, TaxCat,
                ' Customer_Name and Customer_Id for the ledger lookup below.
                TaxDs.ReadXml(Application.StartupPath & "\Taxledgetdetails.Xml")
                ' Rows are added for every pick, and the picks are then written into consecutive
                ' rows starting at the active row.
                .MaxRows = .MaxRows + rsItems.Product_Details_Id.Length
                lngActRow = .ActiveRow
                For I As Integer = 0 To rsItems.Product_Details_Id.Length - 1
                    .Row = lngActRow
                    .Col = COLSel : .Text = 1
                    .Col = COLCategory : .Text = Trim(rsItems.Category_Description(I)) : .CellTag = Val(rsItems.Category_Id(I))
                    .Col = COLItemCode : .Text = Trim(rsItems.ItemCode(I))
                    .Col = COLProduct : .Text = Trim(rsItems.Product_Details_Description(I)) : .CellTag = Val(rsItems.Product_Details_Id(I))
                    .Col = COLHSNCode : .Text = Trim(rsItems.P_HSNCode(I))
                    ' The actual unit and the line unit both start as the product's own unit.
                    .Col = COLAct_Unit : .Text = Trim(rsItems.UOM_Description(I)) : .CellTag = Val(rsItems.UOM_Id(I))
                    .Col = COLUnit : .Text = Trim(rsItems.UOM_Description(I)) : .CellTag = Val(rsItems.UOM_Id(I))
                    .Col = COLSecUnit : .Text = Trim(rsItems.SUOM_Description(I)) : .CellTag = Val(rsItems.Snd_UOM(I))
                    ' Stock goes on the ordered quantity cell's tag, with the product's own unit
                    ' passed as ActUOM; the stock box then shows the last picked product's stock.
                    .Col = COLOrderedQty : .CellTag = Get_Stock(Val(rsItems.Product_Details_Id(I)), Val(rsItems.UOM_Id(I)))
                    Me.TextBoxStockQty.Text = .CellTag
                    ' The conversion quantity rides on the secondary ordered quantity cell's tag.
                    .Col = COLSecOrderedQty : .CellTag = Val(rsItems.ConQty(I))
                    .Col = ColAct_Rate : .Text = Format(Val(rsItems.Purchase_Rate(I)), "#0.00")
                    .Col = ColReturnRate : .Text = Format(Val(rsItems.Purchase_Rate(I)), gen_Roundoff_Format)
                    .Col = ColPriRate : .Text = Format(Val(rsItems.Purchase_Rate(I)), "#0.00")
                    ' Secondary rate is the purchase rate per secondary unit: a rate of 120 with
                    ' ConQty 12 gives 10.00.
                    .Col = ColSecRate : .Text = Format(Val(rsItems.Purchase_Rate(I)) / Val(rsItems.ConQty(I)), "#0.00")
                    .Col = ColGSTPer : .Text = Format(Val(rsItems.Tax_Percentage(I)), "#0.00")
                    .Col = ColCGSTPer : .Text = Format(Val(rsItems.CGSTPer(I)), "#0.00")
                    .Col = ColSGSTPer : .Text = Format(Val(rsItems.SGSTPer(I)), "#0.00")
                    ' IGST takes the whole GST percentage, while CGST and SGST take their own
                    ' splits.
                    .Col = ColIGSTPer : .Text = Format(Val(rsItems.Tax_Percentage(I)), "#0.00")
                    For t As Integer = 0 To 2
                        .Col = TaxCols(t, 1)
                        ' Each percentage just written is read back and matched as a Single, so
                        ' "9.00" for CGST is looked up as TaxPer '9' with TaxCat 'CGST'. A match
                        ' fills that tax's ledger name and id; no match leaves the ledger cell as
                        ' it was.
                        Dim dr() As DataRow = TaxDs.Tables(0).Select("TaxPer ='" & CSng(Val(.Text)) & "' AND TaxCat = '" & TaxCats(t) & "'")
                        If dr.Length > 0 Then .Col = TaxCols(t, 0) : .Text = Trim(dr(0)("Customer_Name")) : .CellTag = Val(dr(0)("Customer_Id"))
                    Next
                    .Col = COLSerial : .CellTag = Trim(rsItems.CheckBoxSerialNo(I))
                    ' A product whose serial flag is "N" gets a static text serial cell, so no
                    ' serial numbers can be typed for it.
                    If .CellTag = "N" Then .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    lngActRow = lngActRow + 1
                Next
            End With
            ' The totals are recalculated once all picked lines are in.
            GridCalculation(GridDetails.ActiveRow)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Brings the edited line's quantities in step, then works out every line in use (amount =
    ''' actual return quantity x return rate, the discount from the discount %) and the footer:
    ''' excise on lines with an excise ledger, GST on lines with a tax ledger (CGST and SGST within
    ''' the company's state, IGST outside it or for SEZ with IGST ticked), other charges, less the
    ''' debit discount, with the round-off worked out while a new or edited return is open.
    ''' </summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        Dim dblAmt, dblDis, dblTaxable, dblTotAmt, dblTotDis, dblExc, dblCGST, dblSGST, dblIGST, dblAED As Double
        ' GST applies only to a local party that is neither SEZ nor Composition. blnIntra splits
        ' it into CGST and SGST when the party's state code equals the company's. IGST applies
        ' outside the state, and also to an SEZ party with IGST ticked even when it is not local.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
        Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)
        Dim blnIGST As Boolean = (blnGST And Not blnIntra) Or (ChckboxIgstapplicable.Checked And Trim(txtRegType.Text) = "SEZ")
        ' Calc_Rate_Qty runs on the edited row before the loop, so the amounts below use its
        ' updated quantity and rate.
        Calc_Rate_Qty(IntActRow)
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                ' Unticked rows count for nothing.
                If Val(.Text) = 0 Then Continue For
                .Col = ColAct_Ret_Qty : dblAmt = Val(.Text)
                ' The amount is actual return quantity times return rate, rounded to the round-off
                ' format: 3 at 12.50 gives 37.50.
                .Col = ColReturnRate : dblAmt = Val(Format(dblAmt * Val(.Text), Gen_Roundoff_Format))
                ' The foreign-currency amount is the amount times the exchange rate; it is kept on
                ' the line's tag and summed for the footer.
                .Col = ColRateInAED : .CellTag = dblAmt * Val(txtExRate.Text) : dblAED += dblAmt * Val(txtExRate.Text)
                .Col = ColAmt : .Text = If(dblAmt = 0, "", Format(dblAmt, Gen_Roundoff_Format))
                ' The discount is a percentage of the amount: 10 % of 37.50 is 3.75, leaving 33.75
                ' taxable.
                .Col = ColDiscPer : dblDis = dblAmt * Val(.Text) / 100
                .Col = ColDisAmt : .Text = Format(dblDis, Gen_Roundoff_Format)
                dblTotAmt += dblAmt : dblTotDis += dblDis
                dblTaxable = dblAmt - dblDis
                .Col = ColExciseLedger
                ' Excise and each GST part are counted only when the line has a ledger id for it,
                ' so a line without that ledger adds no tax.
                If Val(.CellTag) <> 0 Then .Col = ColExcisePer : dblExc += dblTaxable * Val(.Text) / 100
                If blnIntra Then
                    .Col = ColCGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = ColCGSTPer : dblCGST += dblTaxable * Val(.Text) / 100
                    .Col = ColSGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = ColSGSTPer : dblSGST += dblTaxable * Val(.Text) / 100
                ElseIf blnIGST Then
                    .Col = ColIGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = ColIGSTPer : dblIGST += dblTaxable * Val(.Text) / 100
                End If
            Next
        End With
        ' Each tax is rounded once on its total rather than per line, so the footer boxes and the
        ' net use the same figures.
        dblExc = Format(dblExc, Gen_Roundoff_Format) : dblCGST = Format(dblCGST, Gen_Roundoff_Format)
        dblSGST = Format(dblSGST, Gen_Roundoff_Format) : dblIGST = Format(dblIGST, Gen_Roundoff_Format)
        ' An amount of 1000 with 50 discount, no debit discount, 45 CGST and 45 SGST gives a net
        ' of 1040 before round-off.
        Dim dblNet As Double = dblTotAmt - dblTotDis - Val(txtDebitDisc.Text) + dblExc + dblCGST + dblSGST + dblIGST + Val(TxtOtherChargeAct.Text)
        ' The round-off is worked out only while a return is being added or edited with round-off
        ' ticked; in every other case the round-off box and its sign are applied as they stand.
        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked Then
                ' Rounds to a whole amount, halves up: 1234.56 gives 0.44 to add (index 0), 1234.40
                ' gives 0.40 to take off (index 1).
                Dim dblRounded As Double = Math.Round(dblNet, MidpointRounding.AwayFromZero)
                txtRoundOff.Text = Format(Math.Abs(dblRounded - dblNet), Gen_Roundoff_Format)
                cmbRoundOff.SelectedIndex = If(dblRounded < dblNet, 1, 0)
            End If
        End If
        ' Index 0 adds the round-off and index 1 takes it off.
        If cmbRoundOff.SelectedIndex = 0 Then dblNet += Val(txtRoundOff.Text) Else dblNet -= Val(txtRoundOff.Text)
        TextBoxTotalAmount.Text = Format(dblTotAmt, Gen_Roundoff_Format)
        TextBoxDiscount.Text = Format(dblTotDis, Gen_Roundoff_Format)
        txtExciseAmt.Text = Format(dblExc, Gen_Roundoff_Format)
        txtCGSTAmt.Text = Format(dblCGST, Gen_Roundoff_Format)
        txtSGSTAmt.Text = Format(dblSGST, Gen_Roundoff_Format)
        txtIGSTAmt.Text = Format(dblIGST, Gen_Roundoff_Format)
        TextBoxNetAmount.Text = Format(dblNet, Gen_Roundoff_Format)
        txtAmountAED.Text = Format(dblAED, Gen_Roundoff_Format)
    End Sub

End Class
End Namespace
