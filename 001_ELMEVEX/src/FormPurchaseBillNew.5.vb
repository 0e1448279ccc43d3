' Handles keyboard work in a purchase bill's line-item spreadsheet, and the column layout that
' depends on the bill type. The key-down handler refuses all keys until a supplier is chosen. It
' then recalculates a row when Return or an arrow leaves a rate, quantity or tax column, opens
' lookup help on F1, F2 or Return, and moves the cursor along a fixed column order. It also
' deletes or inserts rows in whichever tab is showing, either the item grid or the other-charges
' grid. The key-up handler clears a row's dependent cells once a key cell is emptied, so stale
' tags and amounts do not linger. Both handlers share CurrentRow, TShift and the grid's Row/Col
' cursor, which each step sets before it reads Text or CellTag.
Namespace ELMEVEX
Partial Public Class FormPurchaseBillNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every key press in GridDetails, before the key reaches the cell. Several independent
    ''' checks run in sequence: recalculation, help and navigation, row delete or insert, focus
    ''' moves, master-form shortcuts and refresh of the invoice-rate panel. One key can trigger more
    ''' than one of them; for example, Return both recalculates the row and moves the cursor.
    ''' </summary>
    Private Sub GridDetail_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        Dim TextVal As String
        Dim ColIndex As Long
        Dim RowIndex As Long
        Dim addrow As Integer = 0


        '--Added Code for Validate Supplier Code and Name
        If Val(TextBoxSupplierCode.Tag) = 0 Then
            MsgBox(TBSMODCommon.Global_SelectSupplier_Message, MsgBoxStyle.Information, Me.Text)
            txtLedgerName.Focus()
            Exit Sub
        End If

        ' The Shift state is kept in TShift so that the Shift+Delete check further down can read
        ' it after the With block.
        If e.shift <> 0 Then
            TShift = 1
        Else
            TShift = 0
        End If

        With GridDetails
            ' F1 on the actual-rate column shows previous purchase details for the product on the
            ' active row. The product id is read from the product cell's CellTag, and a tag of 0
            ' means no product was picked, so nothing opens.
            If .ActiveCol = ColActRate Then
                If e.keyCode = Keys.F1 Then
                    .Row = .ActiveRow
                    .Col = COLProduct
                    If Val(.CellTag) = 0 Then
                    Else
                        Get_Previous_PurchaseDtl(Val(.CellTag))
                        PanelSperad2.Visible = True
                    End If
                End If
            End If

            If .ActiveCol = ColActRate Then
                If e.keyCode = Keys.F1 Then
                    .Row = .ActiveRow
                    .Col = COLProduct
                    If Val(.CellTag) = 0 Then
                    Else
                        Get_Previous_PurchaseDtl(Val(.CellTag))
                        PanelSperad2.Visible = True
                    End If
                End If
            End If


            ' The grid cursor must be on the product cell of the active row, because CellTag is
            ' read from whatever Row/Col is current.
            .Row = .ActiveRow
            .Col = COLProduct
            ' CurrentRow is only assigned when the cursor leaves the excise column for the next
            ' row, or reset to 0 by the key-up handler. A row different from it therefore reloads
            ' the previous-invoice rates for that product, and the rate display is cleared when
            ' there is no product or no supplier.
            If Me.CurrentRow <> .ActiveRow Then
                If (Val(.CellTag) > 0) And (Val(TextBoxSupplierCode.Tag) > 0) Then
                    Get_Previous_InvoiceDtl(Val(.CellTag))
                Else
                    Clear_InvoiceRate()
                End If
            End If




            ' Return and the vertical arrows commit the cell being left. For the listed columns,
            ' primary/secondary values are recalculated first. The row totals are recomputed only
            ' for the rate, sales-rate, received-quantity and actual-quantity columns, plus the
            ' literal column 16.
            If e.keyCode = Keys.Return Or e.keyCode = Keys.Up Or e.keyCode = Keys.Down Then

                Select Case .ActiveCol
                    Case ColActQuantity, ColActRate, COLRate, COLS_Rate, ColActSalesRate, COLSalesPriRate, COLSalesSecRate, COLOrderQunatity, COLCSTPer, COLDiscountPer, COLDiscAmt, COLCGSTLedger, COLCGSTPer, COLReceivedQunatity, COLS_ReceivedQunatity, COLBalanceQunatity, COLAmount
                        CalculationPrimarySec(.ActiveCol, .ActiveRow)
                        If .ActiveCol = ColActRate Or .ActiveCol = ColActSalesRate Or .ActiveCol = 16 Or .ActiveCol = COLReceivedQunatity Or .ActiveCol = ColActQuantity Then
                            GridCalculationRows(GridDetails.ActiveRow)
                        End If
                End Select

                ' A change to the discount amount or discount percentage goes through Chg_CalcDisc
                ' with the column that changed. The row total is recomputed afterwards so that it
                ' includes the discount.
                If .ActiveCol = COLDiscAmt Or .ActiveCol = COLDiscountPer Then
                    Chg_CalcDisc(.ActiveRow, .ActiveCol)
                    GridCalculationRows(GridDetails.ActiveRow)
                End If
            End If

            ' F2 calls GridHelp in "F2" mode and Return calls it with an empty mode, with "F2" as
            ' the last argument in both cases. ColIndex and RowIndex are saved before the call,
            ' and the navigation below switches on the saved column rather than on whatever is
            ' active after help returns.
            If e.keyCode = Keys.F2 Or e.keyCode = Keys.Return Then
                ColIndex = .ActiveCol
                RowIndex = .ActiveRow
                If e.keyCode = Keys.F2 Then
                    GridHelp(.ActiveCol, .ActiveRow, "F2", "F2")
                Else
                    GridHelp(.ActiveCol, .ActiveRow, "", "F2")
                End If

                ' Entry order along a row: a PO number, receipt number, item code or chosen
                ' product goes to the actual quantity when Cursorfocusdirecttoinvoice is "Y", and
                ' otherwise to the other-description column. From there the order runs quantity,
                ' actual rate, discount %, excise %, then the next row's product. For example,
                ' Return on the quantity column moves to the actual rate, and Return on the actual
                ' rate moves to the discount %.
                Select Case ColIndex
                    Case COLPONO
                        If Cursorfocusdirecttoinvoice = "Y" Then
                            GridDetails.SetActiveCell(ColActQuantity, .ActiveRow)
                            GridDetails.Focus()
                        Else

                            GridDetails.SetActiveCell(COLOtherDesc, .ActiveRow)
                            GridDetails.Focus()
                        End If
                    Case COLIRNo
                        If Cursorfocusdirecttoinvoice = "Y" Then
                            GridDetails.SetActiveCell(ColActQuantity, .ActiveRow)
                            GridDetails.Focus()
                        Else

                            GridDetails.SetActiveCell(COLOtherDesc, .ActiveRow)
                            GridDetails.Focus()
                        End If
                    Case COLItemCode
                        If Cursorfocusdirecttoinvoice = "Y" Then
                            GridDetails.SetActiveCell(ColActQuantity, .ActiveRow)
                            GridDetails.Focus()
                        Else

                            GridDetails.SetActiveCell(COLOtherDesc, .ActiveRow)
                            GridDetails.Focus()
                        End If

                    Case COLProduct
                        .Col = COLProduct
                        ' A product cell without a product id in its CellTag keeps the cursor on
                        ' the product cell, so the row cannot move on until a product is picked.
                        If Val(.CellTag) <> 0 Then
                            If Cursorfocusdirecttoinvoice = "Y" Then
                                GridDetails.SetActiveCell(ColActQuantity, .ActiveRow)
                                GridDetails.Focus()
                            Else

                                GridDetails.SetActiveCell(COLOtherDesc, .ActiveRow)
                                GridDetails.Focus()
                            End If

                        Else

                            GridDetails.SetActiveCell(COLProduct, .ActiveRow)
                            GridDetails.Focus()
                        End If

                    Case COLOtherDesc
                        GridDetails.SetActiveCell(ColActQuantity, .ActiveRow)
                        GridDetails.Focus()
                    Case ColActUOM
                        GridDetails.SetActiveCell(ColActQuantity, .ActiveRow)
                        GridDetails.Focus()
                    Case ColActRate
                        GridDetails.SetActiveCell(COLDiscountPer, .ActiveRow)
                        GridDetails.Focus()
                    Case ColActSalesRate
                        GridDetails.SetActiveCell(COLDiscountPer, .ActiveRow)
                        GridDetails.Focus()
                    Case COLDiscountPer 'Discount %
                        GridDetails.SetActiveCell(COLExcisePer, .ActiveRow)
                        GridDetails.Focus()
                    Case ColActQuantity
                        GridDetails.SetActiveCell(ColActRate, .ActiveRow)
                        GridDetails.Focus()
                    Case COLExcisePer
                        ' The excise column ends the row. The cursor drops to the product column
                        ' of the following row, and the row is recorded in CurrentRow so that the
                        ' rate refresh above does not reload it on the next key.
                        GridDetails.SetActiveCell(COLProduct, .ActiveRow + 1)
                        GridDetails.Focus()
                        Me.CurrentRow = .ActiveRow
                    ' Return on the serial column looks at the next row to choose where to land.
                    ' If the current row has a PO number, the cursor goes to the next row's
                    ' description when that row also has a PO number, and to its PO number cell
                    ' when it does not. With no PO number on the current row, the cursor goes to
                    ' the next row's item code when that cell is empty, and to its description
                    ' when it is filled.
                    Case COLSerial
                        .Col = COLPONO
                        .Row = .ActiveRow
                        If Trim(.Text) <> "" Then
                            .Col = COLPONO
                            .Row = .ActiveRow + 1
                            If Trim(.Text) <> "" Then
                                GridDetails.SetActiveCell(COLOtherDesc, .ActiveRow + 1)
                                GridDetails.Focus()
                            Else
                                GridDetails.SetActiveCell(COLPONO, .ActiveRow + 1)
                                GridDetails.Focus()
                            End If
                        Else
                            .Col = COLItemCode
                            .Row = .ActiveRow + 1
                            If Trim(.Text) = "" Then

                                GridDetails.SetActiveCell(COLItemCode, .ActiveRow + 1)
                                GridDetails.Focus()
                            Else
                                GridDetails.SetActiveCell(COLOtherDesc, .ActiveRow + 1)
                                GridDetails.Focus()
                            End If
                        End If

                    Case COLDiscAmt
                        ' Uses RowIndex saved before GridHelp, so the cursor stays on the row
                        ' where Return was pressed.
                        GridDetails.SetActiveCell(COLCGSTLedger, RowIndex)
                        GridDetails.Focus()
                End Select

            End If

            ' F1 on the unit-of-measure column opens help in "F1" mode instead of opening the
            ' previous-purchase panel.
            If .ActiveCol = ColActUOM Then
                If e.keyCode = Keys.F1 Then
                    TextVal = "F1"
                    ColIndex = .ActiveCol
                    RowIndex = .ActiveRow
                    GridHelp(.ActiveCol, .ActiveRow, TextVal, "F2")
                End If
            End If
        End With

        ' Shift+Delete removes the active row from the grid on the visible tab: index 0 is the
        ' item grid and index 1 the other-charges grid. It exits when the grid is disabled or
        ' already has no rows. MaxRows is lowered here after Delete_Row, and the bill totals and
        ' other-charge totals are then recomputed so that the removed amounts drop out.
        If TShift = 1 And e.keyCode = Keys.Delete Then

            If tabBody.SelectedIndex = 0 Then
                If GridDetails.Enabled = False Then Exit Sub
                If GridDetails.MaxRows = 0 Then Exit Sub
                GridDetails.Row = GridDetails.ActiveRow
                GridDetails.Col = COLSel
                Call Delete_Row(GridDetails.ActiveRow, GridDetails, 1)
                GridDetails.MaxRows = GridDetails.MaxRows - 1
                GridDetails.Row = GridDetails.ActiveRow
                GridDetails.Focus()
                GridCalculation(1)
                GridCalc_Other()

            ElseIf tabBody.SelectedIndex = 1 Then
                If GrdOtherCharges.Enabled = False Then Exit Sub
                If GrdOtherCharges.MaxRows = 0 Then Exit Sub
                GrdOtherCharges.Row = GrdOtherCharges.ActiveRow
                GrdOtherCharges.Col = COLOSel
                Call Delete_Row(GrdOtherCharges.ActiveRow, GrdOtherCharges, 1)
                GrdOtherCharges.MaxRows = GrdOtherCharges.MaxRows - 1
                GrdOtherCharges.Row = GrdOtherCharges.ActiveRow
                GrdOtherCharges.Focus()
                GridCalculation(1)
                GridCalc_Other()
            End If

        End If

        ' Insert always appends a blank row at the end, because MaxRows is raised first and the
        ' row is inserted at the new MaxRows, not at the cursor.
        If e.keyCode = Keys.Insert Then
            If tabBody.SelectedIndex = 0 Then
                If GridDetails.Enabled = False Then Exit Sub
                GridDetails.Row = GridDetails.ActiveRow
                GridDetails.Col = COLSel
                GridDetails.MaxRows = GridDetails.MaxRows + 1
                GridDetails.InsertRows(GridDetails.MaxRows, 1)
                GridDetails.Row = Val(GridDetails.MaxRows)
                GridDetails.Focus()
            ElseIf tabBody.SelectedIndex = 1 Then
                ' Other charges are capped: the insert is refused once the grid has more than 3
                ' rows. For example, a grid with 3 rows grows to 4, and a grid with 4 rows stays
                ' at 4.
                If GrdOtherCharges.MaxRows > 3 Then Exit Sub
                If GrdOtherCharges.Enabled = False Then Exit Sub
                GrdOtherCharges.Row = GrdOtherCharges.ActiveRow
                GrdOtherCharges.Col = COLOSel
                GrdOtherCharges.MaxRows = GrdOtherCharges.MaxRows + 1
                GrdOtherCharges.InsertRows(GrdOtherCharges.MaxRows, 1)
                GrdOtherCharges.Row = Val(GrdOtherCharges.MaxRows)
                GrdOtherCharges.Focus()
            End If
        End If

        ' Tab leaves the spreadsheet and sends focus to the header panel.
        If e.keyCode = Keys.Tab Then
            Me.PanelHeader.Focus()
        End If

        With GridDetails
            ' F3 opens a master form non-modally from the literal column 4 or 6, and hands over
            ' this form's icon list for its toolbar. Any other column ignores F3.
            If e.keyCode = Keys.F3 Then
                If 4 = .ActiveCol Then
                    Dim objCategory As New FormCategoryMaster
                    objCategory.tbrGeneral.ImageList = imgIcon
                    objCategory.Show()
                ElseIf 6 = .ActiveCol Then
                    Dim objProduct As New FormProductDetails
                    objProduct.tbrGeneral.ImageList = imgIcon
                    objProduct.Show()
                End If
            End If
        End With

        With GridDetails
            ' addrow offsets ActiveRow to the row the arrow lands on. It stays 0 at the edges:
            ' Down on the last row, or Up on row 1, keeps the same row, so the lookup never reads
            ' past the grid.
            If e.keyCode = Keys.Up Or e.keyCode = Keys.Down Then
                If e.keyCode = Keys.Down And Not (.ActiveRow = .MaxRows) Then
                    addrow = 1
                ElseIf e.keyCode = Keys.Up And Not (.ActiveRow = 1) Then
                    addrow = -1
                End If
                With GridDetails
                    ' The previous-invoice rates for the product on the target row are loaded, or
                    ' cleared when that row has no product or there is no supplier. This keeps the
                    ' rate display in step with the row being entered.
                    .Row = .ActiveRow + addrow
                    .Col = COLProduct
                    If Val(.CellTag) > 0 And (Val(TextBoxSupplierCode.Tag) > 0) Then
                        Get_Previous_InvoiceDtl(Val(.CellTag))
                    Else
                        Clear_InvoiceRate()
                    End If
                    .Col = COLProduct
                    If Val(.CellTag) > 0 And (Val(TextBoxSupplierCode.Tag) > 0) Then
                        Get_Previous_InvoiceDtl(Val(.CellTag))
                    Else
                        Clear_InvoiceRate()
                    End If
                    .Col = COLProduct
                    GridDetails.Focus()
                    .Focus()
                End With

            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs after each key release. Depending on the active column, which is matched by its literal
    ''' number, it checks one key cell of the active row. Once that cell is empty, it blanks the
    ''' cells that were filled from it, so totals and tags from an earlier choice are not kept. The
    ''' checks use Len(.Text) = 0, except the discount-amount case, which uses Val.
    ''' </summary>
    Private Sub GridDetail_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyUpEvent) Handles GridDetails.KeyUpEvent
        With GridDetails
            Select Case .ActiveCol
                Case 2
                    .Row = .ActiveRow
                    ' With an empty PO number, the row's category, product, units, rates,
                    ' ordered/received/balance quantities, tax, discount and amount are blanked,
                    ' and the selection cell is reset to 0.
                    .Col = COLPONO
                    If Len(.Text) = 0 Then
                        .CellTag = ""
                        .Col = COLCategory
                        .Text = ""
                        .CellTag = ""
                        .Col = COLSel
                        .Text = Val(0)
                        .Col = COLProduct
                        .Text = ""
                        .CellTag = ""
                        .Col = COLUnit
                        .Text = ""
                        .Col = COLS_Unit
                        .Text = ""
                        .CellTag = ""
                        .Col = COLRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLS_Rate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLOrderQunatity
                        .Text = ""
                        .Col = COLCSTPer
                        .Text = ""
                        .CellTag = ""
                        .Col = COLCGSTPer
                        .Text = ""
                        .CellTag = ""
                        .Col = COLCGSTLedger
                        .Text = ""
                        .CellTag = ""
                        .Col = COLDiscountPer
                        .Text = ""
                        .Col = COLAlreadyReceivedQunatity
                        .Text = ""
                        .Col = COLReceivedQunatity
                        .Text = ""
                        .Col = COLS_ReceivedQunatity
                        .Text = ""
                        .Col = COLBalanceQunatity
                        .Text = ""
                        .Col = COLAmount
                        .Text = ""
                    End If
                Case 4
                    .Row = .ActiveRow
                    ' With an empty category, the product, unit, tax, rate and amount cells that
                    ' depended on the chosen category are blanked, and the selection cell is reset
                    ' to 0.
                    .Col = COLCategory
                    If Len(.Text) = 0 Then
                        .Text = ""
                        .CellTag = ""
                        .Col = COLSel
                        .Text = Val(0)
                        .Col = COLProduct
                        .Text = ""
                        .CellTag = ""
                        .Col = COLUnit
                        .Text = ""
                        .CellTag = ""
                        .Col = COLCGSTPer
                        .Text = ""
                        .CellTag = ""
                        .Col = COLCGSTLedger
                        .Text = ""
                        .CellTag = ""
                        .Col = COLRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLAmount
                        .Text = ""
                        .CellTag = ""
                    End If

                Case 6
                    .Row = .ActiveRow

                    ' An emptied product cell wipes almost the whole row, including PO and receipt
                    ' numbers, codes, rates, quantities, taxes and amount. CurrentRow is set to 0,
                    ' which differs from every row number, so the next key-down reloads the rate
                    ' display for the active row.
                    .Col = COLProduct
                    If Len(.Text) = 0 Then
                        .CellTag = ""
                        .Col = COLSel
                        .Text = Val(0)
                        .Col = COLIRNo
                        .Text = ""
                        .CellTag = ""
                        .Col = COLPONO
                        .Text = ""
                        .CellTag = ""
                        .Col = COLCategory
                        .Text = ""
                        .CellTag = ""
                        .Col = COLItemCode
                        .Text = ""
                        .CellTag = ""
                        .Col = COLProduct
                        .Text = ""
                        .CellTag = ""
                        .Col = COLBrand
                        .Text = ""
                        .CellTag = ""
                        .Col = COLHSNCode
                        .Text = ""
                        .CellTag = ""
                        .Col = COLOtherDesc
                        .Text = ""
                        .CellTag = ""
                        .Col = ColActRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLS_Rate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLRateinAED
                        .Text = ""
                        .CellTag = ""
                        .Col = ColActSalesRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLSalesPriRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLSalesSecRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLOrderQunatity
                        .Text = ""
                        .CellTag = ""
                        .Col = COLReceivedQunatity
                        .Text = ""
                        .CellTag = ""
                        .Col = COLS_ReceivedQunatity
                        .Text = ""
                        .CellTag = ""
                        .Col = COLBalanceQunatity
                        .Text = ""
                        .CellTag = ""
                        .Col = COLUnit
                        .Text = ""
                        .CellTag = ""
                        .Col = ColActUOM
                        .Text = ""
                        .CellTag = ""
                        .Col = COLCSTPer
                        .Text = ""
                        .CellTag = ""
                        .Col = ColActQuantity
                        .Text = ""
                        .CellTag = ""
                        .Col = ColActP_MRP
                        .Text = ""
                        .Col = COLRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLExcisePer
                        .Text = ""
                        .CellTag = ""
                        .Col = COLGSTPer
                        .Text = ""
                        .CellTag = ""
                        .Col = COLDiscountPer
                        .Text = ""
                        .CellTag = ""
                        .Col = COLAmount
                        .Text = ""
                        .CellTag = ""
                        CurrentRow = 0
                    End If

                Case 5
                    .Row = .ActiveRow
                    ' With an empty item code, the unit, rates, tax cells and amount are blanked,
                    ' but the product cell is left as it is.
                    .Col = COLItemCode
                    If Len(.Text) = 0 Then
                        .Text = ""
                        .CellTag = ""

                        .Col = COLUnit
                        .Text = ""
                        .CellTag = ""
                        .Col = COLS_Rate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLCGSTPer
                        .Text = ""
                        .CellTag = ""
                        .Col = COLCGSTLedger
                        .Text = ""
                        .CellTag = ""
                        .Col = COLS_Rate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLRate
                        .Text = ""
                        .CellTag = ""
                        .Col = COLAmount
                        .Text = ""
                        .CellTag = ""
                    End If


                ' The row is recalculated after every key release in this column, not only when
                ' the ledger is cleared, so that a changed ledger updates the row totals.
                Case 29 'CGST Ledger
                    .Row = .ActiveRow
                    .Col = COLCGSTLedger
                    If Len(.Text) = 0 Then
                        .Text = ""
                        .CellTag = ""
                    End If
                    GridCalculationRows(.ActiveRow)

                Case 10 'uom

                    .Row = .ActiveRow
                    .Col = COLUnit
                    If Len(.Text) = 0 Then
                        .CellTag = ""
                    End If

                ' The excise ledger and excise % are cleared together whichever of the two is
                ' emptied, and the row is recalculated, so a tax rate never stays without its
                ' ledger or the other way round.
                Case 28
                    .Row = .ActiveRow
                    .Col = COLExcisePer
                    If Len(.Text) = 0 Then

                        .Row = .ActiveRow
                        .Col = COLExciseLedger
                        .Text = ""
                        .CellTag = ""


                        .Row = .ActiveRow
                        .Col = COLExcisePer
                        .Text = ""
                        GridCalculationRows(.ActiveRow)

                    End If


                Case 26
                    .Row = .ActiveRow
                    .Col = COLExciseLedger

                    If Len(.Text) = 0 Then
                        .Row = .ActiveRow
                        .Col = COLExciseLedger
                        .Text = ""
                        .CellTag = ""


                        .Row = .ActiveRow
                        .Col = COLExcisePer
                        .Text = ""
                        GridCalculationRows(.ActiveRow)

                    End If


                Case 25
                    .Row = .ActiveRow
                    .Col = COLDiscAmt
                    ' Val treats both an empty cell and "0" as zero. Either way both discount
                    ' cells are blanked and set back to plain number cells, so no leftover
                    ' percentage or amount feeds the row calculation.
                    If Val(.Text) = 0 Then
                        .Row = .ActiveRow
                        .Col = COLDiscAmt
                        .Text = ""
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .Row = .ActiveRow
                        .Col = COLDiscountPer
                        .Text = ""
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    End If

                Case 24
                    .Row = .ActiveRow
                    .Col = COLDiscountPer

                    ' An empty discount % clears the discount amount too, the mirror of the case
                    ' above, but this check uses the text length, so a typed "0" here is kept.
                    If Len(.Text) = 0 Then
                        .Row = .ActiveRow
                        .Col = COLDiscAmt
                        .Text = ""
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .Row = .ActiveRow
                        .Col = COLDiscountPer
                        .Text = ""
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    End If



                ' These columns have empty cases, so key releases there change nothing.
                Case 3
                Case 7
                Case 8
                Case 9
                Case 27
            End Select
        End With
    End Sub
    ''' <summary>
    ''' A bill type chosen shows its source column (Against PO the PO number, Receipt Against PO the receipt number).
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        Hide_PO()
    End Sub

    ''' <summary>
    ''' CmbType index 0 hides both the PO number and receipt-number columns. Index 1 shows only the
    ''' PO number, and index 2 shows only the receipt number. The ordered, already-received and
    ''' balance quantity columns are hidden for all three indexes. Any other index, such as -1 with
    ''' nothing selected, leaves the columns as they were.
    ''' </summary>
    Private Sub Hide_PO()
        With GridDetails
            If CmbType.SelectedIndex = 0 Then
                .Col = COLPONO
                .ColHidden = True

                .Col = COLOrderQunatity
                .ColHidden = True

                .Col = COLAlreadyReceivedQunatity
                .ColHidden = True

                .Col = COLBalanceQunatity
                .ColHidden = True
                .Col = COLIRNo
                .ColHidden = True
            ElseIf CmbType.SelectedIndex = 1 Then
                .Col = COLPONO
                .ColHidden = False
                .Col = COLOrderQunatity
                .ColHidden = True
                .Col = COLAlreadyReceivedQunatity
                .ColHidden = True

                .Col = COLBalanceQunatity
                .ColHidden = True
                .Col = COLIRNo
                .ColHidden = True
            ElseIf CmbType.SelectedIndex = 2 Then
                .Col = COLPONO
                .ColHidden = True

                .Col = COLOrderQunatity
                .ColHidden = True

                .Col = COLAlreadyReceivedQunatity
                .ColHidden = True

                .Col = COLBalanceQunatity
                .ColHidden = True
                .Col = COLIRNo
                .ColHidden = False

            End If
        End With
    End Sub




    ''' <summary>
    ''' Looks up the round-off ledger in the customer master by Roundoffid and the current company
    ''' id. Both are passed through Val, so only numbers go into the SQL text. The query runs
    ''' through the WovenService ExecuteQuery call, and its XML result is turned into a DataSet. The
    ''' first row's name and id are then shown on lblRoundoff as Text and Tag.
    ''' </summary>
    Private Sub getRoundofldgr()
        Dim ssql As String
        Dim xmlstr As String
        Dim obj As New WovenServ.WovenService
        obj = New WovenServ.WovenService

        Dim dsrate As DataSet
        ssql = "select Customer_Name,Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Val(Roundoffid) & " and Company_Id = " & Val(gblCompDet.CompanyId)
        xmlstr = obj.ExecuteQuery(ssql).OuterXml


        dsrate = GetDataSet(xmlstr, "")
        ' The label is filled only when the XML produced at least one table, and only the first
        ' row of that table is read.
        If dsrate.Tables.Count >= 1 Then
            lblRoundoff.Text = Trim(dsrate.Tables(0).Rows(0).Item("Customer_Name"))
            lblRoundoff.Tag = Val(dsrate.Tables(0).Rows(0).Item("Customer_Id"))
        End If

    End Sub

    Private Sub FormPurchaseReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
End Namespace
