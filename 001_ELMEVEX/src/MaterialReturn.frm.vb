' Looks up and fills cells in the material-return grid when help is requested on the category,
' product, item code or unit column. Before any lookup it requires a warehouse when WithInv is "Y"
' and always requires a supplier, read from the ids stored in TxtWarehouse.Tag and
' TextBoxName.Tag. For the product and item code columns, unless bill type index 1 routes to
' Item_Help, it needs an IR number in TxtPurNo.Tag. It then builds a filter that skips products
' already in the grid, runs a multi-row search, adds one grid row per result and fills it with
' that line's data. GridCalculation is called on each new row. Every read and write goes through
' the grid's shared Row/Col cursor, so each .Text or .CellTag access applies to whichever cell was
' selected last.
#Region "Imports"
Imports System.Math
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel 'requires reference to "Microsoft Excel 14.0 Object Library 
#End Region

Namespace ELMEVEX
Partial Public Class FormMaterialReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the column and row where help was asked for, and branches only on the column; columns
    ''' other than category, product, item code and unit fall through the Select and do nothing
    ''' after the warehouse and supplier checks.
    ''' </summary>
    Private Sub GridHelp(ByVal lngActCol As Long, ByVal lngActRow As Long)
        ' strWhere gathers SQL fragments that each start with "and" and may end with an Order by
        ' clause, so the finished string is shaped to follow an existing WHERE condition, not to
        ' stand alone.
        Dim strWhere As String = ""
        ' FilterStr gathers the product ids already present in the grid as a comma-separated list
        ' for a NOT IN clause.
        Dim FilterStr As String = ""
        Dim FinalStr As String = ""
        Dim I As Long


        ' The warehouse check runs only when WithInv is "Y". Val of a blank or non-numeric Tag
        ' gives 0, which counts as no warehouse chosen.
        If WithInv = "Y" Then
            If Val(TxtWarehouse.Tag) = 0 Then
                MsgBox(Global_SelectWarehouse_Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                TxtWarehouse.Focus()
                Exit Sub
            End If
        End If
        ' Every help column needs a supplier. The same Tag id later limits the receipt search to
        ' that supplier's purchases.
        If Val(TextBoxName.Tag) = 0 Then
            MsgBox("Please Select Supplier ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            If TextBoxName.Enabled Then TextBoxName.Focus()
            Exit Sub
        End If
        With GridDetails
            ' Local results of quantity times ConQty, overwritten for each added row; they are not
            ' grid column indexes.
            Dim COLSecQty As Double
            Dim COLPoQty As Double
            Select Case lngActCol
                ' Category help offers only active categories. A pick writes the description to
                ' the cell text and the id to CellTag, then ticks COLSel on the same row.
                Case COLCategory
                    strWhere = " and Active = 'Y'"
                    Dim objSearch As New clsGblSearch
                    Dim rsSales As New clsGblSearch.ELMEVEX_ProductCategoryType
                    ' Only the column is set before reading, so the search is seeded with whatever
                    ' text sits in the category cell of the grid's current row.
                    .Col = COLCategory
                    rsSales = objSearch.ELMEVEX_ProductCategoryHelp(Trim(.Text), strWhere)
                    If rsSales.Ret = True Then
                        .Row = lngActRow
                        .Col = COLCategory
                        .Text = Trim(rsSales.Category_Description)
                        ' Ids are kept in CellTag and read back elsewhere with Val(.CellTag); the
                        ' product branches below use this one as a category filter.
                        .CellTag = Val(rsSales.Category_Id)
                        .Col = COLSel
                        .Text = 1
                    End If
                    objSearch = Nothing
                    rsSales = Nothing
                Case COLProduct
                    ' Bill type index 1 hands both product and item code help to Item_Help. Any
                    ' other index pulls lines from the chosen IR, so that IR must be set first.
                    If ComboBoxBillType.SelectedIndex = 1 Then
                        Call Item_Help(lngActCol, lngActRow)
                    Else
                        ' With no IR id there is nothing to search. Focus moves to the supplier
                        ' box only if it is enabled.
                        If Val(TxtPurNo.Tag) = 0 Then
                            MsgBox("Please Select IR No ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                            If TextBoxName.Enabled = True Then TextBoxName.Focus()
                            Exit Sub
                        End If

                        Dim k As Integer

                        ' Scans every row and keeps the nonzero product ids, so the search leaves
                        ' out products already on the grid. For example, rows tagged 12, 0 and 7
                        ' give "12,7," and, after trimming, " And PRD.Product_Details_Id Not in
                        ' (12,7)". The loop leaves .Row on the last row.
                        For k = 1 To .MaxRows
                            .Row = k
                            .Col = COLProduct
                            If Val(.CellTag) = 0 Then
                            Else
                                FilterStr = FilterStr & Val(.CellTag) & ","
                            End If
                        Next
                        ' The NOT IN clause is added only when at least one id was found, so an
                        ' empty grid never produces "Not in ()". The Left call drops the trailing
                        ' comma.
                        If Len(Trim(FilterStr)) > 0 Then
                            FilterStr = Strings.Left(FilterStr, FilterStr.Length - 1)
                            strWhere = strWhere & " And PRD.Product_Details_Id Not in (" & FilterStr & ")"
                        End If

                        Dim objSearch As New clsGblSearch
                        Dim rsItems As New clsGblSearch.ELMEVEX_MatrialReturnGridMulti

                        ' Sets the cursor back to the requested row after the scan moved it, so
                        ' the category filter reads this row's category id.
                        .Row = lngActRow
                        .Col = COLCategory
                        ' A category already picked on this row narrows the results to that
                        ' category. An empty category leaves every category open.
                        If Val(.CellTag) > 0 Then
                            strWhere = strWhere & " and PDM.Category_Id = " & Val(.CellTag)
                        End If
                        .Col = COLProduct
                        ' Results are always limited to the current company. They are also limited
                        ' to the supplier, whose id was already checked as nonzero above.
                        strWhere = strWhere & " And PRH.Company_Id =" & Val(gblCompDet.CompanyId)
                        If Val(TextBoxName.Tag) > 0 Then
                            strWhere = strWhere & " And PRH.Supplier_Id = " & Val(TextBoxName.Tag)

                        End If
                        ' Keeps only lines where SecReturn_Qty is still below Snd_RQty and
                        ' Act_Rate still exceeds Pri_ReturnedRate. Lines that fail either test
                        ' never appear in the help.
                        strWhere = strWhere & " and SecReturn_Qty < Snd_RQty "
                        strWhere = strWhere & " And Act_Rate > Pri_ReturnedRate "
                        If Val(TxtPurNo.Tag) > 0 Then
                            strWhere = strWhere & " And  PRH.PurId = " & Val(Me.TxtPurNo.Tag)
                        End If

                        ' The Order by must come after every filter fragment, since the string is
                        ' simply concatenated. Newest PurId comes first.
                        strWhere = strWhere & " Order by PRH.PurId Desc"

                        .Col = COLProduct
                        ' The search runs only when this row has no product yet. A row that
                        ' already holds a product is not refilled from the product column.
                        If Val(.CellTag) = 0 Then
                            rsItems = objSearch.ELMEVEX_MatrialRetPORecGrdHelpMultiHelp(Trim(.Text), strWhere)
                            If rsItems.Ret = True Then
                                ' Adds one grid row per result before filling. Filling starts at
                                ' the grid's ActiveRow, not the row passed in, and moves down one
                                ' row per result. For example, with MaxRows 5, active row 3 and
                                ' two results, MaxRows becomes 7 and rows 3 and 4 are written.
                                .MaxRows = .MaxRows + rsItems.Product_Details_Id.Length
                                lngActRow = .ActiveRow
                                For I = 0 To rsItems.Product_Details_Id.Length - 1

                                    .Row = lngActRow
                                    .Col = COLSel
                                    .Text = 1

                                    ' In Edit mode the COLSel CellTag of each filled row is
                                    ' blanked, while its text is still set to 1.
                                    If Optype = "Edit" Then
                                        .CellTag = ""

                                    End If

                                    .Col = COLCategory
                                    .Text = Trim(rsItems.Category_Description(I).ToString())
                                    .CellTag = Val(rsItems.Category_Id(I).ToString())

                                    .Col = COLItemCode
                                    .Text = Trim(rsItems.ItemCode(I).ToString())
                                    .Col = COLProduct
                                    .Text = Trim(rsItems.Product_Details_Description(I).ToString())
                                    .CellTag = Val(rsItems.Product_Details_Id(I).ToString())
                                    .Col = COLHSNCode
                                    .Text = Trim(rsItems.P_hsnCode(I).ToString())

                                    .Col = COLUnit
                                    .Text = Trim(rsItems.UOM_Description(I).ToString())
                                    .CellTag = Val(rsItems.UOM_Id(I).ToString())

                                    .Col = COLSecUnit
                                    .Text = Trim(rsItems.secUOM_Description(I).ToString())
                                    .CellTag = Val(rsItems.Snd_UomId(I).ToString())

                                    .Col = COLOrderedQty
                                    .Text = Format(Val(rsItems.Order_Quantity(I).ToString()), "#0.00")
                                    ' The ordered-quantity CellTag holds the stock that Get_Stock
                                    ' returns for the product in its actual UOM. The same value is
                                    ' copied to TextBoxStockQty, so after the loop that box shows
                                    ' the stock of the last row added.
                                    .CellTag = Get_Stock(Val(rsItems.Product_Details_Id(I).ToString()), Val(rsItems.Act_UOM(I).ToString()))
                                    Me.TextBoxStockQty.Text = .CellTag

                                    .Col = ColReceived
                                    .Text = Trim(rsItems.Received_Quantity(I).ToString("#0.00"))
                                    ' The received column's CellTag keeps Ret_Qty from the search
                                    ' row next to the displayed received quantity.
                                    .CellTag = Val(rsItems.Ret_Qty(I).ToString())

                                    .Col = COLSecOrderedQty
                                    ' Secondary ordered quantity is the order quantity times
                                    ' ConQty. For example, 10 ordered with ConQty 12 shows
                                    ' "120.00". ConQty itself stays in this cell's CellTag.
                                    COLPoQty = Val(rsItems.Order_Quantity(I).ToString()) * Val(rsItems.ConQty(I).ToString())
                                    .Text = COLPoQty.ToString("#0.00")
                                    .CellTag = Val(rsItems.ConQty(I).ToString())

                                    .Col = ColSecReceived
                                    ' Secondary received works the same way: 4 received times
                                    ' ConQty 12 shows "48.00". The CellTag holds PurSecRetQty.
                                    COLSecQty = Val(rsItems.Received_Quantity(I).ToString()) * Val(rsItems.ConQty(I).ToString())
                                    .Text = COLSecQty.ToString("#0.00")
                                    .CellTag = Val(rsItems.PurSecRetQty(I).ToString())

                                    .Col = ColRateInAED
                                    .Text = Trim(rsItems.RateinAED(I).ToString("#0.00"))
                                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                    .Col = ColPriRate
                                    .Text = Trim(rsItems.PriRate(I).ToString("#0.00"))

                                    .Col = ColSecRate
                                    .Text = Trim(rsItems.SecRate(I).ToString("#0.00"))

                                    .Col = ColCGSTLedger
                                    .Text = Trim(rsItems.Tax_Description(I).ToString())
                                    .CellTag = Val(rsItems.TaxId(I).ToString())

                                    .Col = ColCGSTPer
                                    .Text = Trim(rsItems.VAT_Percentage(I).ToString("#0.00"))

                                    .Col = ColSGSTLedger
                                    .Text = Trim(rsItems.SGSTLedger(I).ToString())
                                    .CellTag = Val(rsItems.SGSTId(I).ToString())

                                    .Col = ColSGSTPer
                                    .Text = Trim(rsItems.SGSTPer(I).ToString("#0.00"))

                                    .Col = ColIGSTLedger
                                    .Text = Trim(rsItems.IGSTLedger(I).ToString())
                                    .CellTag = Val(rsItems.IGSTId(I).ToString())

                                    .Col = ColIGSTPer
                                    .Text = Trim(rsItems.IGSTPer(I).ToString("#0.00"))

                                    .Col = ColGSTPer
                                    .Text = Val(rsItems.GSTPer(I).ToString("#0.00"))

                                    .Col = ColDiscPer
                                    .Text = Trim(rsItems.Discount_Percentage(I).ToString("#0.00"))

                                    .Col = COLAct_Unit
                                    .Text = Trim(rsItems.ActualUOMDesc(I).ToString())
                                    .CellTag = Val(rsItems.Act_UOM(I).ToString())

                                    .Col = ColAct_Rate
                                    .Text = Trim(rsItems.Act_Rate(I).ToString("#0.00"))

                                    Dim strstdate1 As Double
                                    Dim strstdate2 As Double
                                    ' strstdate1 is Act_Rate rounded with gen_Roundoff_Format, and
                                    ' strstdate2 is Act_Rate minus Pri_ReturnedRate rounded the
                                    ' same way. The formatted strings are converted back to Double
                                    ' on assignment.
                                    strstdate1 = Format(Val(rsItems.Act_Rate(I).ToString()), gen_Roundoff_Format)

                                    .Col = ColReturnRate
                                    ' The return-rate cell shows the rate still open, Act_Rate
                                    ' minus Pri_ReturnedRate. Its CellTag keeps the rate already
                                    ' returned.
                                    .Text = Format(Val(rsItems.Act_Rate(I).ToString()) - Val(rsItems.Pri_ReturnedRate(I).ToString()), gen_Roundoff_Format)


                                    strstdate2 = Format(Val(rsItems.Act_Rate(I).ToString()) - Val(rsItems.Pri_ReturnedRate(I).ToString()), gen_Roundoff_Format)
                                    .CellTag = Format(Val(rsItems.Pri_ReturnedRate(I).ToString()), gen_Roundoff_Format)
                                    ' The two values match only when Pri_ReturnedRate rounds to
                                    ' zero. For example, Act_Rate 50 with 0 returned gives 50 = 50
                                    ' and leaves the row open. With 5 returned it gives 50 against
                                    ' 45, so ColAct_Ret_Qty is set to 0 and locked.
                                    If strstdate1 = strstdate2 Then
                                    Else
                                        .Col = ColAct_Ret_Qty
                                        .Text = 0
                                        .Lock = True
                                    End If

                                    ' The alignment goes to whichever column is current after the
                                    ' If: ColAct_Ret_Qty when it was locked, otherwise
                                    ' ColReturnRate.
                                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                    .Col = ColAct_Rec_Qty
                                    .Text = Trim(rsItems.Act_RecQty(I).ToString("#0.00"))
                                    ' The actual received-quantity cell carries UpdateRetQty in
                                    ' its CellTag.
                                    .CellTag = Val(rsItems.UpdateRetQty(I).ToString())

                                    .Col = ColExcisePer
                                    .Text = Val(rsItems.ExcisePer(I).ToString("#0.00"))

                                    .Col = ColDisAmt
                                    .Text = Val(rsItems.DiscAmt(I).ToString("#0.00"))

                                    .Col = ColExciseLedger
                                    .Text = Trim(rsItems.ExciseLedger(I).ToString())
                                    .CellTag = Val(rsItems.ExciseId(I).ToString("#0.00"))

                                    ' Only the CellTags of ColReturn and ColSecReturn are set
                                    ' here, holding the primary and secondary quantities already
                                    ' returned. Their text is not written.
                                    .Col = ColReturn
                                    .CellTag = Val(rsItems.PurPriRetQty(I).ToString("#0.00"))

                                    .Col = ColSecReturn
                                    .CellTag = Val(rsItems.PurSecRetQty(I).ToString("#0.00"))
                                    Get_Stock(Val(rsItems.Product_Details_Id(I).ToString()), Val(rsItems.Act_UOM(I).ToString()))

                                    .Col = COLSerial
                                    ' The serial flag goes into COLSerial's CellTag. For products
                                    ' flagged "N" the cell becomes static text, so it cannot be
                                    ' edited on that row.
                                    .CellTag = Trim(rsItems.CheckBoxSerialNo(I).ToString())

                                    If Trim(rsItems.CheckBoxSerialNo(I).ToString()) = "N" Then
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    End If

                                    ' The row counter moves ahead before GridCalculation, so
                                    ' lngActRow - 1 is the row just filled. Each row is calculated
                                    ' as soon as it is written.
                                    lngActRow = lngActRow + 1
                                    GridCalculation(lngActRow - 1)
                                Next I
                            End If
                        End If
                    End If
                ' Works like the product branch, but the search is seeded from the item code
                ' cell's text. It runs without first checking whether the row already holds a
                ' product.
                Case COLItemCode
                    If ComboBoxBillType.SelectedIndex = 1 Then
                        Call Item_Help(lngActCol, lngActRow)
                    Else
                        If Val(TxtPurNo.Tag) = 0 Then
                            MsgBox("Please Select IR No ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                            If TextBoxName.Enabled = True Then TextBoxName.Focus()
                            Exit Sub
                        End If

                        Dim k As Integer

                        ' Gathers existing product ids the same way as the product branch, so
                        ' items already on the grid are left out of the results.
                        For k = 1 To .MaxRows
                            .Row = k
                            .Col = COLProduct
                            If Val(.CellTag) = 0 Then
                            Else
                                FilterStr = FilterStr & Val(.CellTag) & ","
                            End If
                        Next
                        If Len(Trim(FilterStr)) > 0 Then
                            FilterStr = Strings.Left(FilterStr, FilterStr.Length - 1)
                            strWhere = strWhere & " And PRD.Product_Details_Id Not in (" & FilterStr & ")"
                        End If

                        Dim objSearch As New clsGblSearch
                        Dim rsItems As New clsGblSearch.ELMEVEX_MatrialReturnGridMulti

                        ' Moves the cursor back to the requested row, which the scan left on the
                        ' last row, before reading its category filter.
                        .Row = lngActRow
                        .Col = COLCategory
                        If Val(.CellTag) > 0 Then
                            strWhere = strWhere & " and PDM.Category_Id = " & Val(.CellTag)
                        End If
                        .Col = COLItemCode
                        strWhere = strWhere & " And PRH.Company_Id =" & Val(gblCompDet.CompanyId)
                        If Val(TextBoxName.Tag) > 0 Then
                            strWhere = strWhere & " And PRH.Supplier_Id = " & Val(TextBoxName.Tag)

                        End If
                        ' Uses the same quantity and rate conditions as the product branch, so
                        ' only lines with return room left are offered.
                        strWhere = strWhere & " and SecReturn_Qty < Snd_RQty "
                        strWhere = strWhere & " And Act_Rate > Pri_ReturnedRate "
                        If Val(TxtPurNo.Tag) > 0 Then
                            strWhere = strWhere & " And  PRH.PurId = " & Val(Me.TxtPurNo.Tag)
                        End If

                        strWhere = strWhere & " Order by PRH.PurId Desc"
                        .Col = COLItemCode
                        ' Runs unconditionally, whereas the product branch checks for an empty
                        ' product cell first.
                        rsItems = objSearch.ELMEVEX_MatrialRetPORecGrdHelpMultiHelp(Trim(.Text), strWhere)
                        If rsItems.Ret = True Then
                            .MaxRows = .MaxRows + rsItems.Product_Details_Id.Length
                            ' As in the product branch, filling starts at ActiveRow after the row
                            ' count grows by the number of results.
                            lngActRow = .ActiveRow

                            For I = 0 To rsItems.Product_Details_Id.Length - 1
                                .Row = lngActRow
                                .Col = COLSel
                                .Text = 1

                                If Optype = "Edit" Then
                                    .CellTag = ""

                                End If
                                .Col = COLCategory
                                .Text = Trim(rsItems.Category_Description(I).ToString())
                                .CellTag = Val(rsItems.Category_Id(I).ToString())

                                .Col = COLItemCode
                                .Text = Trim(rsItems.ItemCode(I).ToString())

                                .Col = COLProduct
                                .Text = Trim(rsItems.Product_Details_Description(I).ToString())
                                .CellTag = Val(rsItems.Product_Details_Id(I).ToString())

                                .Col = COLHSNCode
                                .Text = Trim(rsItems.P_hsnCode(I).ToString())


                                .Col = COLUnit
                                .Text = Trim(rsItems.UOM_Description(I).ToString())
                                .CellTag = Val(rsItems.UOM_Id(I).ToString())

                                .Col = COLSecUnit
                                .Text = Trim(rsItems.secUOM_Description(I).ToString())
                                .CellTag = Val(rsItems.Snd_UomId(I).ToString())

                                .Col = COLOrderedQty
                                .Text = Format(Val(rsItems.Order_Quantity(I).ToString()), "#0.00")
                                .CellTag = Get_Stock(Val(rsItems.Product_Details_Id(I).ToString()), Val(rsItems.Act_UOM(I).ToString()))
                                Me.TextBoxStockQty.Text = .CellTag


                                .Col = ColReceived
                                .Text = Trim(rsItems.Received_Quantity(I).ToString("#0.00"))
                                .CellTag = Val(rsItems.Ret_Qty(I).ToString())


                                .Col = COLSecOrderedQty
                                ' Secondary ordered and received quantities are the primary
                                ' quantities times ConQty, with ConQty kept in the CellTag.
                                COLPoQty = Val(rsItems.Order_Quantity(I).ToString()) * Val(rsItems.ConQty(I).ToString())
                                .Text = COLPoQty.ToString("#0.00")
                                .CellTag = Val(rsItems.ConQty(I).ToString())

                                .Col = ColSecReceived
                                COLSecQty = Val(rsItems.Received_Quantity(I).ToString()) * Val(rsItems.ConQty(I).ToString())
                                .Text = COLSecQty.ToString("#0.00")
                                .CellTag = Val(rsItems.PurSecRetQty(I).ToString())

                                .Col = ColRateInAED
                                .Text = Trim(rsItems.RateinAED(I).ToString("#0.00"))
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = ColPriRate
                                .Text = Trim(rsItems.PriRate(I).ToString("#0.00"))

                                .Col = ColSecRate
                                .Text = Trim(rsItems.SecRate(I).ToString("#0.00"))

                                .Col = ColCGSTLedger
                                .Text = Trim(rsItems.Tax_Description(I).ToString())
                                .CellTag = Val(rsItems.TaxId(I).ToString())

                                .Col = ColCGSTPer
                                .Text = Trim(rsItems.VAT_Percentage(I).ToString("#0.00"))

                                .Col = ColSGSTLedger
                                .Text = Trim(rsItems.SGSTLedger(I).ToString())
                                .CellTag = Val(rsItems.SGSTId(I).ToString())

                                .Col = ColSGSTPer
                                .Text = Trim(rsItems.SGSTPer(I).ToString("#0.00"))

                                .Col = ColIGSTLedger
                                .Text = Trim(rsItems.IGSTLedger(I).ToString())
                                .CellTag = Val(rsItems.IGSTId(I).ToString())

                                .Col = ColIGSTPer
                                .Text = Trim(rsItems.IGSTPer(I).ToString("#0.00"))

                                .Col = ColGSTPer
                                .Text = Trim(rsItems.GSTPer(I).ToString("#0.00"))
                                .Col = ColCGSTPer
                                .Text = Trim(rsItems.VAT_Percentage(I).ToString("#0.00"))

                                .Col = ColDiscPer
                                .Text = Trim(rsItems.Discount_Percentage(I).ToString("#0.00"))

                                .Col = COLAct_Unit
                                .Text = Trim(rsItems.ActualUOMDesc(I).ToString())
                                .CellTag = Val(rsItems.Act_UOM(I).ToString())

                                .Col = ColAct_Rate
                                .Text = Trim(rsItems.Act_Rate(I).ToString("#0.00"))

                                Dim strstdate1 As Double
                                Dim strstdate2 As Double
                                ' Same rule as the product branch: rows whose Pri_ReturnedRate
                                ' rounds to nonzero get ColAct_Ret_Qty set to 0 and locked.
                                strstdate1 = Format(Val(rsItems.Act_Rate(I).ToString()), gen_Roundoff_Format)

                                .Col = ColReturnRate
                                .Text = Format(Val(rsItems.Act_Rate(I).ToString()) - Val(rsItems.Pri_ReturnedRate(I).ToString()), gen_Roundoff_Format)

                                strstdate2 = Format(Val(rsItems.Act_Rate(I).ToString()) - Val(rsItems.Pri_ReturnedRate(I).ToString()), gen_Roundoff_Format)
                                .CellTag = Format(Val(rsItems.Pri_ReturnedRate(I).ToString()), gen_Roundoff_Format)
                                If strstdate1 = strstdate2 Then
                                Else
                                    .Col = ColAct_Ret_Qty
                                    .Text = 0
                                    .Lock = True
                                End If


                                ' Applies to ColAct_Ret_Qty when the lock branch ran, otherwise to
                                ' ColReturnRate.
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight


                                .Col = ColAct_Rec_Qty
                                .Text = Trim(rsItems.Act_RecQty(I).ToString("#0.00"))
                                .CellTag = Val(rsItems.UpdateRetQty(I).ToString())

                                .Col = ColExcisePer
                                .Text = Trim(rsItems.ExcisePer(I).ToString("#0.00"))

                                .Col = ColDisAmt
                                .Text = Val(rsItems.DiscAmt(I).ToString("#0.00"))

                                .Col = ColExciseLedger
                                .Text = Trim(rsItems.ExciseLedger(I).ToString())
                                .CellTag = Val(rsItems.ExciseId(I).ToString("#0.00"))

                                ' Only the previously returned quantities are stored here, as
                                ' CellTags. The cell text stays as it was.
                                .Col = ColReturn
                                .CellTag = Val(rsItems.PurPriRetQty(I).ToString("#0.00"))

                                .Col = ColSecReturn
                                .CellTag = Val(rsItems.PurSecRetQty(I).ToString("#0.00"))
                                Get_Stock(Val(rsItems.Product_Details_Id(I).ToString()), Val(rsItems.Act_UOM(I).ToString()))

                                .Col = COLSerial
                                .CellTag = Trim(rsItems.CheckBoxSerialNo(I).ToString())
                                ' Products whose serial flag is "N" get a static-text serial cell.
                                If Trim(rsItems.CheckBoxSerialNo(I).ToString()) = "N" Then
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                End If
                                ' Moves to the next row, then recalculates the row just written.
                                lngActRow = lngActRow + 1
                                GridCalculation(lngActRow - 1)
                            Next I
                        End If
                    End If
                ' strWhere is still empty in this branch, so the unit search gets no extra filter.
                Case COLUnit
                    Dim objSearch As New clsGblSearch
                    Dim rsUOM As New clsGblSearch.ELMEVEX_UOMType

                    .Row = lngActRow
                    .Col = COLUnit
                    rsUOM = objSearch.ELMEVEX_UOMHelp(Trim(.Text), strWhere)
                    If rsUOM.Ret = True Then
                        .Row = lngActRow
                        .Col = COLUnit
                        .Text = Trim(rsUOM.UOM_Description)
                        ' Unlike the other id tags, the UOM id is stored trimmed but not passed
                        ' through Val.
                        .CellTag = Trim(rsUOM.UOM_Id)
                    End If
                    objSearch = Nothing
                    rsUOM = Nothing
            End Select
        End With
    End Sub
End Class
End Namespace
