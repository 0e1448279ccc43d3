' Loads purchase receipt lines into the bill grid for editing. Retrive_Edit_new collects the
' receipt-detail ids already in GridDetails and adds them to the caller's condition. It passes
' that condition and the receipt id to a stored procedure through the web service and turns the
' returned XML into a DataSet. The first table's row fills the header totals, tax and round-off
' boxes. Each row of the second table becomes a grid row inserted at the active row, with its ids
' kept in cell tags. After the loop it stores the loaded receipt ids in getId and the quantity
' total in txtTotalQty.
Imports System.Xml
Imports ADODB
Imports FPUSpreadADO
Imports AxFPUSpreadADO

Namespace ELMEVEX
Partial Public Class FormPurchaseBillNew
#Region "Functions"


#Region "Fill Datas"

    Private Sub Retrive_Edit_new(ByVal strcond As String, ByVal PO_Receipt_Id As Long)
        ' Act_amt and Tot_qty1 are running sums over all inserted lines. Only Tot_qty1 is written
        ' out, into txtTotalQty after the loop.
        Dim Act_amt As Double
        Dim Tot_qty1 As Double
        Dim irow1 As Integer

        Try
            ' cQty is a running total across the whole loop and is not reset per line. The index-2
            ' balance reads it.
            Dim cQty As Double = 0
            Dim tq As Double = 0
            Dim balanceQTY As Double = 0
            Dim Cur_Qty As Double = 0
            Dim Col_Amt As Double = 0
            Dim Tot_Amt As Double = 0
            Dim Act_Qty As Double
            Dim Bal_Qty As Double
            Dim doc As New XmlDocument
            Dim obj As New WovenServ.WovenService
            Dim ssql() As WovenServ.SqlParameter
            Dim param1, param2 As New WovenServ.SqlParameter
            Dim sql As String
            Dim Rowpos As Long
            ' Its own data set: the previous rates looked up for each line (Get_Previous_InvoiceDtl) refill ModMain.DS.
            Dim DS As DataSet

            Dim strval As String
            strval = ""
            Rowpos = 0

            param1.ParameterName = "@strcond"
            param1.DbType = WovenServ.DbType.String
            param2.ParameterName = "@PO_Receipt_Id"
            param2.DbType = WovenServ.DbType.Int64

            Dim irows As Integer
            Dim strid As String


            ' The COLOtherDesc tag of each loaded row holds its PO_Receipt_Detail_Id. Rows with a
            ' zero tag are skipped, such as blank rows or rows not loaded from a receipt. Example:
            ' tags 12, 0, 15 give strval "12,15,".
            For irows = 1 To GridDetails.MaxRows
                GridDetails.Row = irows
                GridDetails.Col = COLOtherDesc
                If Val(GridDetails.CellTag) = 0 Then
                    Continue For
                End If
                strval = strval + CStr(Val(GridDetails.CellTag)) + ","
            Next

            ' The exclusion is added only in New and Edit modes; in any other mode every line
            ' matching strcond comes back. The trailing comma is cut first, so "12,15," becomes
            ' "12,15". strcond then ends with " and prd.PO_Receipt_Detail_Id not in (12,15)".
            If (Optype = "New") Or (Optype = "Edit") Then
                If Len(Trim(strval)) > 0 Then
                    strval = Microsoft.VisualBasic.Left(strval, strval.Length - 1)
                    strcond = strcond & " and prd.PO_Receipt_Detail_Id not in (" & strval & ")"
                End If
            End If

            param1.Value = strcond
            param2.Value = PO_Receipt_Id

            ' ReDim ssql(1) makes a two-element array, indexes 0 and 1, one slot for each
            ' parameter.
            ReDim ssql(1)
            ssql(0) = param1
            ssql(1) = param2

            ' The service returns an XML node. Its OuterXml string is what GetDataSet turns back
            ' into tables.
            sql = obj.FillDatasetFromProcedure("USP_PURCHASE_RECEIPT_RETRIVE_EDIT_PB", ssql).OuterXml()
            DS = GetDataSet(sql, "")

            ' The procedure must return a header table and a line table, and both must have rows.
            ' Otherwise the method leaves without touching the text boxes or the grid.
            If DS Is Nothing Then Exit Sub
            If DS.Tables.Count < 2 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub
            If DS.Tables(1).Rows.Count = 0 Then Exit Sub
            ' Only the first header row is read. Each amount goes through Val before formatting,
            ' so a non-numeric value becomes 0.
            txtGrossAmt.Text = Format$(Val(DS.Tables(0).Rows(0).Item("Total_Amount")), Gen_Roundoff_Format)
            txtDiscAmt.Text = Format$(Val(DS.Tables(0).Rows(0).Item("Discount_Amount")), Gen_Roundoff_Format)
            txtCGSTAmt.Text = Format$(Val(DS.Tables(0).Rows(0).Item("VAT_Amount")), Gen_Roundoff_Format)
            TextBoxCstAmount.Text = Format$(Val(DS.Tables(0).Rows(0).Item("CST_Amount")), Gen_Roundoff_Format)
            txtNetAmt.Text = Format$(Val(DS.Tables(0).Rows(0).Item("Net_Amount")), Gen_Roundoff_Format)
            txtSGSTAmt.Text = Format$(Val(DS.Tables(0).Rows(0).Item("SGSTAmt")), Gen_Roundoff_Format)
            txtIGSTAmt.Text = Format$(Val(DS.Tables(0).Rows(0).Item("IGSTAmt")), Gen_Roundoff_Format)
            txtStateCode.Text = Trim(DS.Tables(0).Rows(0).Item("StateCode"))
            CmbState.SelectedValue = CStr(Val(DS.Tables(0).Rows(0).Item("StateId")))
            txtStateCode.Text = Trim(DS.Tables(0).Rows(0).Item("StateCode"))
            CmbState.SelectedValue = CStr(Val(DS.Tables(0).Rows(0).Item("StateId")))

            ' CmbRoundoff takes the stored round-off text as is. txtRoundAmt shows the amount in
            ' the general round-off format.
            CmbRoundoff.Text = Trim(DS.Tables(0).Rows(0).Item("RoundOff"))
            txtRoundAmt.Text = Format$(Val(DS.Tables(0).Rows(0).Item("RoundOffAmt")), Gen_Roundoff_Format)

            strid = ""

            Dim i As Integer
            ' The spread control writes Text, CellTag and CellType to the cell under its current
            ' Row and Col. That is why each value below is preceded by setting both.
            With GridDetails
                ' The grid grows by the number of lines first, and as many blank rows go in at
                ' ActiveRow. Rows are then written from ActiveRow downward, so rows already
                ' there move below the new ones instead of being overwritten.
                .MaxRows = .MaxRows + DS.Tables(1).Rows.Count
                Rowpos = GridDetails.ActiveRow
                .InsertRows(Rowpos, DS.Tables(1).Rows.Count)
                For i = 0 To DS.Tables(1).Rows.Count - 1

                    .Row = Rowpos
                    .Col = COLSel
                    .Text = 1
                    .Row = Rowpos
                    .Col = COLPONO
                    .Text = Val(DS.Tables(1).Rows(i).Item("PO_No"))

                    .Row = Rowpos
                    .Col = COLForReceiptId
                    .Text = Val(DS.Tables(1).Rows(i).Item("PO_Receipt_Id"))

                    ' The receipt id just written to COLForReceiptId is read back and added to
                    ' strid. There is one entry per line, so lines from the same receipt repeat
                    ' it, for example "7,7,9,".
                    strid = strid & Val(GridDetails.Text) & ","

                    .Row = Rowpos
                    .Col = COLIRNo
                    .Text = Val(DS.Tables(1).Rows(i).Item("PO_Receipt_No"))
                    ' The same detail id is also tagged on COLOtherDesc further down. The opening
                    ' loop of a later call reads that tag, not this one.
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("PO_Receipt_Detail_Id"))


                    .Row = Rowpos

                    .Col = COLCategory

                    .Text = Trim(DS.Tables(1).Rows(i).Item("Category_Description"))

                    .Row = Rowpos
                    .Col = COLProduct
                    .Text = Trim(DS.Tables(1).Rows(i).Item("Product_Details_Description"))
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("Product_Details_Id"))
                    ' Runs once per line, with the product id taken from the line itself rather
                    ' than from the grid.
                    Get_Previous_InvoiceDtl(Val(DS.Tables(1).Rows(i).Item("Product_Details_Id")))

                    .Row = Rowpos
                    .Col = COLBrand
                    .Text = Trim(DS.Tables(1).Rows(i).Item("Brand"))

                    .Row = Rowpos
                    .Col = COLHSNCode
                    .Text = Trim(DS.Tables(1).Rows(i).Item("PHSNCode"))

                    .Row = Rowpos
                    .Col = COLOtherDesc
                    .Text = Trim(DS.Tables(1).Rows(i).Item("OtherDesc"))
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("PO_Receipt_Detail_Id"))


                    .Row = Rowpos
                    .Col = COLItemCode
                    ' The ProductCodeRequired setting picks which code is shown. The cell tag
                    ' carries PO_Detail_Id in both cases.
                    If ProductCodeRequired = "Y" Then
                        .Text = Trim(DS.Tables(1).Rows(i).Item("Product_Details_Code"))
                    Else
                        .Text = Trim(DS.Tables(1).Rows(i).Item("ItemCode"))
                    End If
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("PO_Detail_Id"))

                    .Row = Rowpos
                    .Col = COLUnit
                    .Text = Trim(DS.Tables(1).Rows(i).Item("UOM_Description"))
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("UOM_Id"))

                    .Row = Rowpos
                    .Col = COLS_Unit
                    .Text = Trim(DS.Tables(1).Rows(i).Item("SUOM_Description"))
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("Snd_UomId"))

                    .Row = Rowpos
                    .Col = COLRate
                    .Text = Val(DS.Tables(1).Rows(i).Item("Purchase_Rate"))

                    .Row = Rowpos
                    .Col = COLS_Rate
                    .Text = Val(DS.Tables(1).Rows(i).Item("Snd_Rate"))
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("ConQty"))

                    .Row = Rowpos
                    .Col = ColActQuantity
                    .Text = Format$(Val(DS.Tables(1).Rows(i).Item("Act_Qty")), "#0.00")
                    ' Tot_qty1 adds up Act_Qty as first written here. The later overwrite of this
                    ' cell when CmbType index is 2 does not change the total.
                    Tot_qty1 = Tot_qty1 + Val(.Text)


                    .Row = Rowpos
                    .Col = ColActRate
                    ' With the three-decimal setting the rate keeps the "#0.000" format. Otherwise
                    ' it uses the general round-off format and is set to a number cell.
                    If threedigit_req_in_PI_rate = "Y" Then
                        .Text = Format$(Val(DS.Tables(1).Rows(i).Item("Act_Rate")), "#0.000")
                    Else
                        .Text = Format$(Val(DS.Tables(1).Rows(i).Item("Act_Rate")), Gen_Roundoff_Format)
                        .CellType = CellTypeConstants.CellTypeNumber
                    End If

                    .Row = Rowpos
                    .Col = ColActSalesRate
                    .Text = Val(DS.Tables(1).Rows(i).Item("Act_SalesRate"))

                    .Row = Rowpos
                    .Col = ColActUOM
                    .Text = Trim(DS.Tables(1).Rows(i).Item("ActUOM_Description"))
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("Act_UOM"))

                    .Row = Rowpos
                    .Col = COLS_Rate
                    .Text = Val(DS.Tables(1).Rows(i).Item("Snd_Rate"))
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("ConQty"))

                    .Row = Rowpos
                    .Col = COLRateinAED
                    .Text = Val(DS.Tables(1).Rows(i).Item("RateinAED"))

                    .Row = Rowpos
                    .Col = COLSalesPriRate
                    .Text = Val(DS.Tables(1).Rows(i).Item("PriSalesRate"))

                    .Row = Rowpos
                    .Col = COLSalesSecRate
                    .Text = Val(DS.Tables(1).Rows(i).Item("SecSalesRate"))

                    .Row = Rowpos
                    .Col = COLCSTPer
                    ' SetText writes the cell by column and row directly. The Row and Col set just
                    ' before it do not affect this write.
                    .SetText(COLCSTPer, Rowpos, Format$(Val(DS.Tables(1).Rows(i).Item("CST_Percentage")), Gen_Roundoff_Format))

                    .Row = Rowpos
                    .Col = COLExcisePer
                    .Text = Format$(Val(DS.Tables(1).Rows(i).Item("ExcisePer")), "#0.00")


                    .Row = Rowpos
                    .Col = COLExciseLedger
                    .Text = Trim(DS.Tables(1).Rows(i).Item("ExciseLedger"))
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("ExciseId"))


                    .Row = Rowpos
                    .Col = COLDiscAmt
                    .Text = Val(DS.Tables(1).Rows(i).Item("DiscAmt"))

                    ' For "Receipt Against PO" the three GST ledger cells become static text, so
                    ' they cannot be edited. For other types the same values and tax-id tags are
                    ' written with the cell types left unchanged.
                    If CmbType.SelectedItem = "Receipt Against PO" Then
                        .Row = Rowpos
                        .Col = COLCGSTLedger
                        .Text = Trim(DS.Tables(1).Rows(i).Item("TaxDesc"))
                        .CellTag = Val(DS.Tables(1).Rows(i).Item("TaxId"))
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Row = Rowpos
                        .Col = COLSGSTLedger
                        .Text = Trim(DS.Tables(1).Rows(i).Item("SGSTLedger"))
                        .CellTag = Val(DS.Tables(1).Rows(i).Item("SGSTId"))
                        .CellType = CellTypeConstants.CellTypeStaticText

                        .Row = Rowpos
                        .Col = COLIGSTLedger
                        .Text = Trim(DS.Tables(1).Rows(i).Item("IGSTLedger"))
                        .CellTag = Val(DS.Tables(1).Rows(i).Item("IGSTId"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                    Else
                        .Row = Rowpos
                        .Col = COLCGSTLedger
                        .Text = Trim(DS.Tables(1).Rows(i).Item("TaxDesc"))
                        .CellTag = Val(DS.Tables(1).Rows(i).Item("TaxId"))
                        .Row = Rowpos
                        .Col = COLSGSTLedger
                        .Text = Trim(DS.Tables(1).Rows(i).Item("SGSTLedger"))
                        .CellTag = Val(DS.Tables(1).Rows(i).Item("SGSTId"))
                        .Row = Rowpos
                        .Col = COLIGSTLedger
                        .Text = Trim(DS.Tables(1).Rows(i).Item("IGSTLedger"))
                        .CellTag = Val(DS.Tables(1).Rows(i).Item("IGSTId"))
                    End If

                    ' Each tax percentage cell carries the same id as its ledger cell, for example
                    ' TaxId on both CGST cells. All percentage cells are static text whatever the
                    ' receipt type.
                    .Row = Rowpos
                    .Col = COLCGSTPer
                    .Text = Format$(Val(DS.Tables(1).Rows(i).Item("VAT_Percentage")), Gen_Roundoff_Format)
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("TaxId"))
                    .CellType = CellTypeConstants.CellTypeStaticText

                    .Row = Rowpos
                    .Col = COLSGSTPer
                    .Text = Format$(Val(DS.Tables(1).Rows(i).Item("SGSTPer")), Gen_Roundoff_Format)
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("SGSTId"))
                    .CellType = CellTypeConstants.CellTypeStaticText

                    .Row = Rowpos
                    .Col = COLIGSTPer
                    .Text = Format$(Val(DS.Tables(1).Rows(i).Item("IGSTPer")), Gen_Roundoff_Format)
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("IGSTId"))
                    .CellType = CellTypeConstants.CellTypeStaticText


                    .Row = Rowpos
                    .Col = COLGSTPer
                    .Text = Format$(Val(DS.Tables(1).Rows(i).Item("GSTPer")), Gen_Roundoff_Format)
                    .CellType = CellTypeConstants.CellTypeStaticText

                    .Row = Rowpos
                    .Col = COLDiscountPer
                    .Text = Format$(Val(DS.Tables(1).Rows(i).Item("Discount_Percentage")), "#0.00")

                    .Row = Rowpos
                    .Col = COLOrderQunatity
                    .Text = Format$(Val(DS.Tables(1).Rows(i).Item("Act_Qty")), "#0.00")
                    ' The order quantity shows the line's Act_Qty. The same value is also added to
                    ' the running cQty.
                    cQty = cQty + Val(.Text)

                    .Row = Rowpos
                    .Col = COLRate
                    ' COLRate's cell tag is reused to hold the billed quantity for the check that
                    ' follows.
                    .CellTag = Val(DS.Tables(1).Rows(i).Item("IRBilledQty"))
                    If Val(.CellTag) <> 0 Then
                        .Col = COLAlreadyReceivedQunatity
                        .CellType = CellTypeConstants.CellTypeNumber
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        ' Example: Act_Qty 10 and IRBilledQty 4 show -6.00 here and a balance of
                        ' 6. The balance cell is formatted with the general round-off format.
                        Act_Qty = Val(DS.Tables(1).Rows(i).Item("IRBilledQty")) - Val(DS.Tables(1).Rows(i).Item("Act_Qty"))
                        .Text = Act_Qty.ToString("0.00")
                        balanceQTY = Val(.Text)

                        .Col = COLBalanceQunatity
                        .CellType = CellTypeConstants.CellTypeNumber
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        ' Balance equals this line's Act_Qty minus this line's IRBilledQty.
                        Bal_Qty = Val(Val(DS.Tables(1).Rows(i).Item("Act_Qty")) - Val(DS.Tables(1).Rows(i).Item("IRBilledQty")))
                        .Text = Bal_Qty.ToString(Gen_Roundoff_Format)

                    Else
                        ' With no billed quantity the already-received cell is 0. The balance then
                        ' reduces to the full Act_Qty.
                        .Col = COLAlreadyReceivedQunatity
                        .Text = Val(0)
                        balanceQTY = Val(0)

                        .Col = COLBalanceQunatity
                        Bal_Qty = Val(Val(DS.Tables(1).Rows(i).Item("Act_Qty")) - Val(DS.Tables(1).Rows(i).Item("IRBilledQty")))
                        .Text = Bal_Qty.ToString(Gen_Roundoff_Format)
                    End If
                    ' For CmbType index 2 the quantity is reduced by IRUpdatedQty and locked as
                    ' static text. Only the second CellType assignment takes effect. Example:
                    ' Act_Qty 10 and IRUpdatedQty 3 show 7.
                    If CmbType.SelectedIndex = 2 Then
                        .Row = Rowpos
                        .Col = ColActQuantity
                        .Text = Val(DS.Tables(1).Rows(i).Item("Act_Qty")) - Val(DS.Tables(1).Rows(i).Item("IRUpdatedQty"))
                        .CellType = CellTypeConstants.CellTypeNumber
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Col = COLRate
                        .CellTag = Val(DS.Tables(1).Rows(i).Item("IRBilledQty"))
                        If Val(.CellTag) <> 0 Then
                            .Col = COLAlreadyReceivedQunatity
                            .CellType = CellTypeConstants.CellTypeNumber
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                            ' In this branch the already-received cell shows IRUpdatedQty instead
                            ' of billed minus actual.
                            Act_Qty = Val(DS.Tables(1).Rows(i).Item("IRUpdatedQty"))
                            .Text = Act_Qty.ToString("0.00")
                            balanceQTY = Val(DS.Tables(1).Rows(i).Item("IRUpdatedQty"))

                            .Col = COLBalanceQunatity
                            .CellType = CellTypeConstants.CellTypeNumber
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                            ' cQty already includes this line's Act_Qty. The balance is therefore
                            ' the Act_Qty of the lines before this one.
                            Bal_Qty = Val(cQty - Val(DS.Tables(1).Rows(i).Item("Act_Qty")))
                            .Text = Bal_Qty.ToString(Gen_Roundoff_Format)
                        End If

                    End If

                    ' The received cell shows IRUpdatedQty for type index 2 and IRBilledQty for
                    ' any other type.
                    If CmbType.SelectedIndex = 2 Then
                        .Row = Rowpos
                        .Col = COLReceivedQunatity
                        .Text = Val(DS.Tables(1).Rows(i).Item("IRUpdatedQty"))
                        Cur_Qty = Val(DS.Tables(1).Rows(i).Item("IRUpdatedQty"))
                    Else
                        .Row = Rowpos
                        .Col = COLReceivedQunatity
                        .Text = Val(DS.Tables(1).Rows(i).Item("IRBilledQty"))
                        Cur_Qty = Val(DS.Tables(1).Rows(i).Item("IRBilledQty"))
                    End If

                    .Row = Rowpos
                    .Col = COLS_ReceivedQunatity
                    .Text = Val(DS.Tables(1).Rows(i).Item("Snd_RQty"))
                    .Row = Rowpos
                    tq = Val(DS.Tables(1).Rows(i).Item("IRUpdatedQty"))

                    ' A non-zero IRUpdatedQty overrides the already-received value set above, for
                    ' every receipt type.
                    If tq <> 0 Then
                        .Col = COLAlreadyReceivedQunatity
                        .Text = Val(DS.Tables(1).Rows(i).Item("IRUpdatedQty"))
                    End If


                    .Row = Rowpos
                    .Col = COLAmount
                    ' The amount is written in the round-off format, while Act_amt adds the
                    ' unformatted value.
                    .SetText(COLAmount, Rowpos, Format$(Val(DS.Tables(1).Rows(i).Item("Amount")), Gen_Roundoff_Format))
                    Act_amt = Act_amt + Val(DS.Tables(1).Rows(i).Item("Amount"))

                    .Row = Rowpos
                    .Col = COLSerial
                    ' "N" in the serial cell tag marks the row, and the cell is made static text.
                    .CellTag = "N"
                    .CellType = CellTypeConstants.CellTypeStaticText

                    ' ColHidden hides the whole balance column, not just this cell. Repeating it
                    ' on each line has the same effect as doing it once.
                    .Col = COLBalanceQunatity
                    .ColHidden = True


                    ' Runs for the current row before Rowpos moves on, so it sees the values just
                    ' written.
                    CalculationPrimarySec(13, Rowpos)
                    Dim Objects As New Object
                    Dim EventArgs As _DSpreadEvents_EditChangeEvent

                    ' The call is made as if the actual-quantity column had been edited, with row
                    ' argument 1. Rowpos has already moved to the next row when the handler runs.
                    EventArgs = New _DSpreadEvents_EditChangeEvent(ColActQuantity, 1)

                    Rowpos += 1

                    GridDetail_EditChange(Objects, EventArgs)


                    irow1 += 1

                Next

                ' The trailing comma is removed before the list goes to getId. If strid stays
                ' empty, getId keeps its previous value.
                If strid.Length > 1 Then
                    strid = Microsoft.VisualBasic.Left(strid, strid.Length - 1)
                    getId = strid.ToString
                End If
            End With

            ' The grid is enabled after the rows are filled.
            GridDetails.Enabled = True

            ' The total reflects only the lines inserted by this call, not rows already in the
            ' grid.
            txtTotalQty.Text = Format$(Tot_qty1, Gen_Roundoff_Format)


        Catch ex As Exception
            ' Any failure is only shown in a message box. Rows already inserted and values already
            ' written before the failure stay in the grid.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

#End Region

#End Region

End Class
End Namespace
