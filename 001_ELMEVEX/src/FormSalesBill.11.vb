' Recalculates a sales bill grid: the primary and secondary rate and quantity of a row, each row's
' amount and exchange-rate values, and the bill totals with discount, excise, GST-type taxes and
' round-off. GridCalculationRows handles a single row: it first syncs the two unit scales through
' Calc_Rate_Qty, then writes the row's amount and exchange-converted rates. TotalCallAmt then
' walks every row of GridDetails, fills each row's discount amount, adds tax amounts from the
' selected rows of grdTaxes, and writes totals, round-off and net amount into the form's text
' boxes. A row counts only when its serial-number cell holds a nonzero value, and rows whose
' amount is zero or blank are left out of the money totals.
Imports BL
Imports System.Math
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps a row's primary and secondary rate and quantity consistent, working from whichever
    ''' side the user is editing in the active column. The conversion factor is read from the
    ''' CellTag of the COLDiscountPer cell, not from its text.
    ''' </summary>
    Private Sub Calc_Rate_Qty(ByVal introw As Integer)
        Dim dblConv As Double = 0
        Dim dblRate As Double = 0
        Dim dblQty As Double = 0
        Dim dblPriRate As Double = 0
        Dim dblproRate As Double = 0
        Dim dblPriQty As Double = 0
        Dim dblSecRate As Double = 0
        Dim dblSecQty As Double = 0
        With GridDetails
            ' Editing a primary column, or column 3, converts primary to secondary; editing a
            ' secondary column converts the other way; any other active column changes nothing.
            If .ActiveCol = COLPri_Rate Or .ActiveCol = COLPri_Qty Or .ActiveCol = 3 Then
                .Row = introw
                .Col = COLPri_Rate : dblPriRate = Val(.Text)
                .Row = introw
                .Col = COLPri_Qty : dblPriQty = Val(.Text)
                .Row = introw
                .Col = COLDiscountPer : dblConv = Val(.CellTag)
                ' A zero or missing factor leaves both sides untouched and avoids dividing by
                ' zero.
                If dblConv = 0 Then Exit Sub
                ' Rate divides and quantity multiplies, so the row's value stays the same: primary
                ' rate 100 and qty 2 with factor 4 give secondary rate 25 and qty 8.
                dblRate = Format(Val(dblPriRate / dblConv), Gen_Roundoff_Format)
                dblQty = Format(Val(dblPriQty * dblConv), Gen_Roundoff_Format)
                .Row = introw
                .Col = COLSec_Rate : .Text = Val(dblRate)
                .Row = introw
                .Col = COLSec_Qty : .Text = Val(dblQty)
            ElseIf .ActiveCol = COLSec_Qty Or .ActiveCol = COLSec_Rate Then
                .Row = introw
                .Col = COLSec_Rate : dblSecRate = Val(.Text)
                .Row = introw
                .Col = COLSec_Qty : dblSecQty = Val(.Text)
                .Row = introw
                .Col = COLDiscountPer : dblConv = Val(.CellTag)
                If dblConv = 0 Then Exit Sub
                ' The reverse of the primary branch: secondary rate 25 and qty 8 with factor 4
                ' give back primary rate 100 and qty 2.
                dblRate = Format(Val(dblSecRate * dblConv), Gen_Roundoff_Format)
                dblQty = Format(Val(dblSecQty / dblConv), Gen_Roundoff_Format)
                .Row = introw
                .Col = COLPri_Rate : .Text = Val(dblRate)
                .Row = introw
                .Col = COLPri_Qty : .Text = Val(dblQty)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the sum of COLAct_Qty over the grid passed in, skipping rows whose serial number is
    ''' zero or blank; the parameter is untyped, so every member access is late-bound.
    ''' </summary>
    Function cal_Qty(ByVal Grddetails) As Double
        Dim i As Integer
        With Grddetails
            ' Rows are addressed from 1 to MaxRows, and an empty grid returns 0.
            For i = 1 To .MaxRows
                .row = i
                .col = COLSno
                If Val(.text) <> 0 Then
                    .row = i
                    .col = COLAct_Qty '-------------- qty
                    cal_Qty += Val(.text)
                End If
            Next
        End With
    End Function

    Private Sub StartBackgroundProcess()

    End Sub
    ''' <summary>
    ''' Recalculates one row after an edit; the two conversion calls must run before the quantity
    ''' and rate are read, so that the amount uses the updated values.
    ''' </summary>
    Private Sub GridCalculationRows(ByVal IntActRow As Integer)
        Calc_Rate_Qty(IntActRow)
        Dim IntRow As Integer
        Dim IntCol As Integer
        Dim dblQty As Double = 0
        Dim dblRate As Double = 0
        Dim dblPriRate As Double = 0
        Dim dblPriQty As Double = 0
        Dim dblSecQty As Double = 0
        Dim dblSecRate As Double = 0
        Dim dblAmt As Double = 0
        Dim dblCST As Double = 0
        Dim dblEx As Double = 0
        Dim dblCGST As Double = 0
        Dim dblTotCGST As Double = 0
        Dim dblTotalQty As Double = 0
        Dim dblTotalAmt As Double = 0
        Dim dblTotalExQty As Double = 0
        Dim dblTotalTaxQty As Double = 0
        Dim dblTotalSecQty As Double = 0
        Dim dblProcessingrate As Double = 0
        Dim dblProcessingrateInAED As Double = 0
        Dim dblrateinAED As Double = 0
        Dim dblAEDAmount As Double = 0
        Dim dblExPer As Double = 0
        Dim dblDis As Double = 0
        Dim dblConv As Double = 0
        Dim dblSecConvfac As Double = 0

        With GridDetails
            .Row = IntActRow : .Col = COLSno
            ' Rows without a serial number are treated as empty and are not calculated.
            If Val(.Text) <> 0 Then

                'Conversion Calculation
                ConvertPri_Sec_Values(IntActRow)

                .Row = IntActRow
                .Col = COLAct_Qty : dblQty = Val(.Text)  ''actual qty

                .Row = IntActRow
                .Col = COLAct_Qty : dblTotalSecQty += Val(.Text) 'cal total actual qty
                .Row = IntActRow
                .Col = COLAct_Rate : dblRate = Format(Val(.Text), "")
                .Row = IntActRow
                .Col = COLProcessRate : dblProcessingrate = Format(Val(.Text), "")


                ' Amount is quantity times the sum of rate and processing rate, e.g. qty 10 at
                ' rate 5 plus processing 1 gives 60, formatted with the general round-off format
                ' and then converted back to Double.
                dblAmt = Format(Val(dblQty * (dblRate + dblProcessingrate)), Gen_Roundoff_Format)
                .Row = IntActRow
                .Col = COLAmount
                ' A zero amount blanks the cell, so TotalCallAmt later skips this row when it sums
                ' amounts, discount and AED values.
                If dblAmt = 0 Then .Text = "" Else .Text = Format(dblAmt, Gen_Roundoff_Format)


                .Row = IntActRow
                ' The exchange-rate converted processing rate is shown as text, and its line total
                ' (converted rate times quantity) is kept in the CellTag.
                .Col = COLProcessRateinAED : dblProcessingrateInAED = dblProcessingrate * Val(txtExRate.Text)
                .Text = Format(dblProcessingrateInAED, Gen_Roundoff_Format)
                .CellTag = Val(dblProcessingrateInAED) * Val(dblQty)
                .Row = IntActRow
                .Col = COLRateinAED : dblrateinAED = dblRate * Val(txtExRate.Text)
                If dblrateinAED = 0 Then
                    .Text = ""
                    .CellTag = 0
                Else
                    .Text = Format(dblrateinAED, Gen_Roundoff_Format)
                    ' With exchange rate 2, rate 5 and processing 1 at qty 10, the text shows 10
                    ' and the tag holds (10 + 2) * 10 = 120; TotalCallAmt sums this column's text,
                    ' not the tag.
                    .CellTag = (Val(dblrateinAED + dblProcessingrateInAED)) * Val(dblQty)
                End If

                ' Row is not set again here; it is still IntActRow from the lines above.
                .Col = COLExcisePer : dblExPer = Val(.Text)

                .Row = IntActRow
                .Col = COLCSTPer : dblCST = Val(.Text) 'cal cst

                .Row = IntActRow
                .Col = COLCGSTDesc
                If Trim(.Text) <> "" Then
                    .Row = IntActRow
                    .Col = COLCGSTPer : dblCGST = Val(.Text) 'cal cgst
                End If

                .Row = IntActRow
                .Col = COLDiscountPer : dblDis = Val(.Text) 'Discount % calculation

            End If
        End With
    End Sub

    ''---total call for amount
    Public Function TotalCallAmt(ByVal IntActRow As Integer)
        ' TotalCallAmt recomputes all bill totals from the grids and the header fields. It has no
        ' return type and never assigns a result, so its effect lies entirely in the cells and
        ' text boxes it writes.
        Dim IntTempRow As Integer
        Dim dblQty As Double = 0
        Dim dblRate As Double = 0
        Dim dblProcessingrate As Double = 0
        Dim dblProcessingrateInAED As Double = 0
        Dim dblrateinAED As Double = 0
        Dim dblAmt As Double = 0
        Dim dblDis As Double = 0
        Dim dblConv As Double = 0
        Dim dblProPer As Double = 0
        Dim dblCSTPer As Double
        Dim dblVATPer As Double
        Dim dblSecVATPer As Double
        Dim dblGrPer As Double
        Dim dblCST As Double
        Dim dblVAT As Double
        Dim dblSecVAT As Double
        Dim dblExc As Double = 0
        Dim dblPckg As Double = 0
        Dim dblOctroi As Double = 0
        Dim dblFreight As Double = 0
        Dim dblTotalQty As Double
        Dim dblTotalAmt As Double
        Dim dblTotalExQty As Double
        Dim dblTotalTaxQty As Double
        Dim dblTotalSecQty As Double
        Dim dblTotalExc As Double
        Dim dblTotalPckg As Double
        Dim dblTotalCST As Double
        Dim dblTotalVAT As Double
        Dim dblTotalSecVAT As Double
        Dim dblTotalOctroi As Double
        Dim dblTotalFreight As Double
        Dim dblTax As Double
        Dim dblTotalTax As Double
        Dim dblTotalAmountAED As Double = 0
        Dim dblTotalDiscAmount As Double = 0
        Dim dblCGST As Double = 0
        Dim dblizgstper As Double = 0
        Dim dblizgst As Double = 0
        Dim dblActCgst As Double = 0
        Dim dblActIgst As Double = 0
        Dim dblActSgst As Double = 0

        With GridDetails
            ' Quantity is totalled for every numbered row, even when the row's amount is zero.
            For IntTempRow = 1 To .MaxRows

                .Row = IntTempRow
                .Col = COLSno

                If Val(.Text) <> 0 Then

                    .Col = COLAct_Qty
                    dblTotalSecQty += Val(.Text) '----total qty taxable


                    .Col = COLAmount
                    ' Only rows with a nonzero amount add to the amount, excise, discount and AED
                    ' totals.
                    If Val(.Text) <> 0 Then
                        .Col = COLAmount
                        dblTotalAmt += Val(.Text)

                        .Col = COLAmount : dblAmt = Val(.Text) '----item amount

                        ' Row discount is amount times discount percent / 100; an amount of 1000
                        ' at 10% gives 100.
                        .Col = COLDiscountPer : dblDis = Val(dblAmt) * Val(.Text) / 100

                        .Col = COLExciseLedger

                        ' Excise is charged only on rows whose excise-ledger cell carries a
                        ' nonzero tag.
                        If Val(.CellTag) <> 0 Then

                            ' The excise base uses the discount from the current discount
                            ' percentage. For example, an amount of 1000
                            ' less a discount of 100 at 10% excise adds 90.
                            .Col = COLExcisePer : dblTotalExc += Val(dblAmt - dblDis) * Val(.Text) / 100


                        End If

                        .Col = COLAmount
                        dblAmt = Val(.Text)


                        .Col = COLDiscountPer
                        dblProPer = Val(.Text)

                        ' The discount amount is recomputed and written back into COLDiscAmt on
                        ' every counted row, replacing whatever the cell held.
                        If Val(.Text) = 0 Then
                            .Col = COLDiscAmt : dblDis = Val(dblAmt) * dblProPer / 100
                            .Text = Format(dblDis, Gen_Roundoff_Format)

                        Else
                            .Col = COLDiscAmt : dblDis = Val(dblAmt) * dblProPer / 100
                            .Text = Format(dblDis, Gen_Roundoff_Format)

                        End If

                        .Col = COLDiscAmt
                        dblTotalDiscAmount += dblDis

                        .Col = COLRateinAED : dblTotalAmountAED += Val(.Text)
                    End If

                End If
            Next IntTempRow

            ' The bill-level discount typed in txtBillDisc is kept in dblTotalCST and is
            ' subtracted from the net amount further down.
            dblTotalCST = Val(txtBillDisc.Text)
            ' Grid-based tax percentages apply only to a local sale with a registration type that
            ' is neither SEZ nor Composition and with a zero sales-ledger percentage.
            If Trim(txtRegType.Text) <> "SEZ" And Val(txtSalesLedgerPer.Text) = 0 And Trim(txtRegType.Text) <> "Composition" Then
                If RbtLocal.Checked Then

                    ' Same state code as the company gives CGST plus the tax from column 40, held
                    ' in dblSecVATPer; any other state gives the column 42 tax, held in dblVATPer.
                    If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                        dblCGST = Format(Cal_CSTVATPercentage(GridDetails, COLCGSTPer, COLAmount, COLDiscAmt, COLExcisePer), Gen_Roundoff_Format)
                        dblSecVATPer = Format(Cal_CSTVATPercentage(GridDetails, 40, COLAmount, COLDiscAmt, COLExcisePer), Gen_Roundoff_Format)
                        dblVATPer = Format(0, Gen_Roundoff_Format)
                    Else
                        dblCGST = Format(0, Gen_Roundoff_Format)
                        dblSecVATPer = Format(0, Gen_Roundoff_Format)
                        dblVATPer = Format(Cal_CSTVATPercentage(GridDetails, 42, COLAmount, COLDiscAmt, COLExcisePer), Gen_Roundoff_Format)
                    End If
                End If
            End If
            ' An SEZ party with IGST ticked takes the column 42 tax alone, overriding any values
            ' set above.
            If ChckboxIgstapplicable.Checked = True And Trim(txtRegType.Text) = "SEZ" Then
                dblCGST = Format(0, Gen_Roundoff_Format)
                dblSecVATPer = Format(0, Gen_Roundoff_Format)
                dblVATPer = Format(Cal_CSTVATPercentage(GridDetails, 42, COLAmount, COLDiscAmt, COLExcisePer), Gen_Roundoff_Format)
            End If


            txtAmountAED.Text = Format(dblTotalAmountAED, Gen_Roundoff_Format)

            TextBoxTotalAmount.Text = Format(dblTotalAmt, Gen_Roundoff_Format)
            TextBoxDiscount.Text = Format(Val(dblTotalDiscAmount), Gen_Roundoff_Format)
            With grdTaxes
                Dim dblCgstPer As Double = 0
                Dim dblSgstPer As Double = 0
                Dim dblIgstPer As Double = 0

                ' Gen_Reqd_Roundoff gives the number of decimal places used to round each tax
                ' amount.
                Dim intrdRoundOff As Integer = Val(Gen_Reqd_Roundoff)
                Dim i As Integer
                For i = 1 To grdTaxes.MaxRows
                    dblCgstPer = 0
                    dblSgstPer = 0
                    dblIgstPer = 0
                    .Row = i
                    .Col = COLTSel
                    If Val(.Text) <> 0 Then

                        .Row = i : .Col = COLTTaxType
                        If Trim(.Text) = "CGST" Then
                            .Row = i
                            .Col = COLTTaxPer
                            dblCgstPer = Val(.Text)
                            .Row = i
                            .Col = COLTAmount

                            ' A tax row's amount is the total amount less total discount, times
                            ' its percent / 100: 1000 less 100 at 9% gives 81. It is added to the
                            ' figures from Cal_CSTVATPercentage, not put in their place.
                            .Text = Round((dblTotalAmt - dblTotalDiscAmount) * dblCgstPer / 100, intrdRoundOff, MidpointRounding.AwayFromZero)
                            dblCGST += Val(.Text)
                        ElseIf Trim(.Text) = "SGST" Then
                            .Row = i
                            .Col = COLTTaxPer
                            dblSgstPer = Val(.Text)
                            .Row = i
                            .Col = COLTAmount

                            .Text = Round((dblTotalAmt - dblTotalDiscAmount) * dblSgstPer / 100, intrdRoundOff, MidpointRounding.AwayFromZero)
                            .Col = COLTAmount
                            ' dblSecVATPer and dblVATPer hold amounts at this point, not
                            ' percentages: the SGST total and the IGST total.
                            dblSecVATPer += Val(.Text)
                        ElseIf Trim(.Text) = "IGST" Then
                            .Row = i
                            .Col = COLTTaxPer
                            dblIgstPer = Val(.Text)
                            .Row = i
                            .Col = COLTAmount
                            .Text = Round((dblTotalAmt - dblTotalDiscAmount) * dblIgstPer / 100, intrdRoundOff, MidpointRounding.AwayFromZero)
                            .Col = COLTAmount
                            dblVATPer += Val(.Text)

                        End If


                    End If
                Next
            End With
            txtCGSTAmt.Text = Format(dblCGST, "")
            txtSGSTAmt.Text = Format(dblSecVATPer, "")

            txtIGSTAmt.Text = Format(dblVATPer, "")


            ' Net = amount - row discounts - bill discount + excise + the three tax totals +
            ' packing, then other charges are added; packing is not assigned in this method, so it
            ' adds zero.
            dblTotalAmt = Val(dblTotalAmt - dblTotalDiscAmount - dblTotalCST) + dblTotalExc + dblCGST + dblSecVATPer + dblVATPer + dblTotalPckg
            dblTotalAmt += Val(TxtOtherCharge.Text)

            TextBoxCSTAmount.Text = Format(dblTotalPckg, Gen_Roundoff_Format)

            'TXTROUNDOFF'
            If Optype = "New" Or Optype = "Edit" Then
                If CheckBoxRoundoff.Checked = True Then
                    Dim dblRoundoffValue As Double = 0
                    Dim dblNetRoundoff As Double = 0
                    ' Rounds the net to a whole number with halves going away from zero; the
                    ' difference goes to txtRoundOff and its sign to cmbRoundOff.
                    dblRoundoffValue = Round(dblTotalAmt, MidpointRounding.AwayFromZero)

                    ' 1234.60 rounds to 1235, giving 0.40 with index 0 (add); 1234.40 rounds to
                    ' 1234, giving 0.40 with index 1 (subtract).
                    If dblRoundoffValue > dblTotalAmt Then
                        dblNetRoundoff = Format(dblRoundoffValue - dblTotalAmt, Gen_Roundoff_Format)
                        txtRoundOff.Text = dblNetRoundoff
                        cmbRoundOff.SelectedIndex = 0

                    ElseIf dblRoundoffValue < dblTotalAmt Then
                        dblNetRoundoff = Format(dblTotalAmt - dblRoundoffValue, Gen_Roundoff_Format)
                        txtRoundOff.Text = dblNetRoundoff
                        cmbRoundOff.SelectedIndex = 1

                    ElseIf dblRoundoffValue = dblTotalAmt Then
                        dblNetRoundoff = 0
                        txtRoundOff.Text = dblNetRoundoff
                        cmbRoundOff.SelectedIndex = 0

                    End If

                End If
                ' Unticked, the round-off typed (or brought from the challans) stands; unticking drops it.
            End If

            ' Applied in every mode, including a round-off that was typed or loaded: index 0 adds
            ' it and any other index subtracts it.
            If cmbRoundOff.SelectedIndex = 0 Then
                dblTotalAmt += Val(txtRoundOff.Text)
            Else
                dblTotalAmt -= Val(txtRoundOff.Text)
            End If

            TextBoxNetAmount.Text = Format(dblTotalAmt, Gen_Roundoff_Format)

            txtExcise.Text = Format(Val(dblTotalExc), Gen_Roundoff_Format)

            txtTotalQty.Text = Format(dblTotalSecQty, "")
            ' Overwrites the AED total written earlier from the row sums with the final net amount
            ' times the exchange rate.
            txtAmountAED.Text = Format(dblTotalAmt * Val(txtExRate.Text), Gen_Roundoff_Format)
        End With

    End Function

End Class
End Namespace
