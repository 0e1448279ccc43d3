' Holds the line-level calculations of a purchase receipt grid. Edited cells are converted between
' a primary and a secondary unit through a per-line factor. Tax ledgers are filled in by search
' help or by splitting a GST %, and the ledger ids stored in cell tags decide which lines are
' taxed. GridCalculation first keeps the unit pairs in step through Calc_Rate_Qty, then walks the
' selected lines for balances and amounts. The Cal_ helpers then total discount, cess and GST, and
' the result is written to the total, round-off and exchange-currency boxes. All methods share the
' spread's Row/Col cursor, so each one sets both before every read or write.
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.ApplicationServices
Imports FPUSpreadADO


Namespace ELMEVEX
Partial Public Class FormPurchaseReceipt
    Inherits System.Windows.Forms.Form


#Region "Dimension"
    ''' <summary>
    ''' Only "New" and "Edit" let GridCalculation recompute the round-off; in any other mode the
    ''' round-off amount and direction already in the controls are applied unchanged.
    ''' </summary>
    Private Optype As String   'NEw ,Edit , View
    ''' <summary>
    ''' When "Y", both ledger search helps add a TaxType 'Input' filter, so only input tax ledgers
    ''' are offered.
    ''' </summary>
    Private VatSepReq As String

    ''' <summary>
    ''' Text and CellTag are read through the current Row/Col, and CellTag carries ids, unit factors
    ''' and exchange-currency values beside the visible text.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Private WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Private WithEvents TextBoxDiscount As System.Windows.Forms.TextBox
    Private WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Private WithEvents TextBoxCstAmount As System.Windows.Forms.TextBox
    Private WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Private WithEvents txtLandingCost As System.Windows.Forms.TextBox
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox

    Private WithEvents txtExRate As System.Windows.Forms.TextBox
    Private WithEvents txtNetAED As System.Windows.Forms.TextBox
    Private WithEvents txtDiscAED As System.Windows.Forms.TextBox
    Private WithEvents txtVatAED As System.Windows.Forms.TextBox
    Private WithEvents txtAmtAED As System.Windows.Forms.TextBox
    Private WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Private WithEvents txtExcise As System.Windows.Forms.TextBox
    Private WithEvents txtStateCode As System.Windows.Forms.TextBox
    Private WithEvents txtRegType As System.Windows.Forms.TextBox
    Private WithEvents txtIGSTAmt As System.Windows.Forms.TextBox
    Private WithEvents txtSGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents CmbRoundoff As System.Windows.Forms.ComboBox
    Private WithEvents txtRoundAmt As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxRoundoff As System.Windows.Forms.CheckBox

#End Region
#Region "Constent"
    ''' <summary>
    ''' Column indices of GridDetails. Each actual column (what the user typed, in either unit)
    ''' feeds a primary and a secondary column derived from it.
    ''' </summary>
    Private Const ColActUOM As Integer = 10 'Actual Unit Column
    Private Const COLUnit As Integer = 11 'Unit Column
    Private Const COLS_Unit As Integer = 12 'Secondary Unit Column
    Private Const ColActQuantity As Integer = 13 'Actual Quantity Column
    Private Const ColActRate As Integer = 14 'Actual rate  Column
    Private Const COLRate As Integer = 15 'Rate Column
    Private Const COLRateinAED As Integer = 17 'Rate Column in AED
    Private Const ColActSalesRate As Integer = 18 'Actual rate  Column
    Private Const COLSalesPriRate As Integer = 19 'Rate Column
    Private Const COLSalesSecRate As Integer = 20 'Sec Rate Column
    Private Const COLOrderQunatity As Integer = 21 'Order Quanity Column


    Private Const COLCSTPer As Integer = 22 'CST %
    Private Const COLDiscountPer As Integer = 23 '%
    Private Const COLExcisePer As Integer = 27
    Private Const COLCGSTLedger As Integer = 28
    Private Const COLCGSTPer As Integer = 29 '% Column

    ''' <summary>
    ''' GridCalculation derives the balance as order quantity minus already received plus received.
    ''' </summary>
    Private Const COLAlreadyReceivedQunatity As Integer = 34 'Already Received Column
    Private Const COLReceivedQunatity As Integer = 35 'Received Quantity Column
    Private Const COLS_ReceivedQunatity As Integer = 36 'Received Quantity Column
    Private Const COLBalanceQunatity As Integer = 37 'Balance Quantity Column
    Private Const COLAmount As Integer = 38 'Amount Column
#End Region
    ''' <summary>
    ''' Rewrites the primary and secondary cells derived from the edited actual column of one row.
    ''' If the actual unit tag equals the unit tag, the typed value is in the primary unit.
    ''' Otherwise it is in the secondary unit and is converted back.
    ''' </summary>
    Private Function CalculationPrimarySec(ByVal lngActCol As Long, ByVal lngActRow As Long)
        Dim ActQty As Decimal
        Dim ActSalesRate As Decimal
        Dim ActRate As Decimal
        Dim ActUOM As Short
        Dim Unit As Short
        Dim secRate As Decimal
        Dim lngActual As Long
        With GridDetails
            .Row = lngActRow
            .Col = ColActUOM
            ' Units are compared by the ids in their tags, not by their shown text.
            ActUOM = Val(.CellTag)
            .Col = COLUnit
            Unit = Val(.CellTag)
            .Col = COLS_Rate
            ' Factor between the units: secondary quantity = primary quantity x factor, and
            ' secondary rate = primary rate / factor.
            secRate = Val(.CellTag)
            lngActual = lngActCol
            Select Case lngActual
                ' A change of unit changes the meaning of every typed value, so quantity, sales
                ' rate and purchase rate are all recomputed here. Each other case redoes only its
                ' own pair.
                Case ColActUOM

                    .Row = lngActRow
                    .Col = ColActQuantity
                    ActQty = Val(.Text)
                    ' Example with factor 12: 2 typed in the primary unit gives 2 received and 24
                    ' secondary received.
                    If ActUOM = Unit Then
                        .Col = COLReceivedQunatity
                        .Text = Format(ActQty, Gen_Roundoff_Format)
                        .Col = COLS_ReceivedQunatity
                        .Text = Format(ActQty * secRate, Gen_Roundoff_Format)
                    Else
                        .Col = COLReceivedQunatity
                        ' Typed in the secondary unit, 24 with factor 12 gives 2 in the primary
                        ' unit, and the secondary cell keeps 24.
                        .Text = Format(ActQty / secRate, Gen_Roundoff_Format)
                        .Col = COLS_ReceivedQunatity
                        .Text = Format(ActQty, Gen_Roundoff_Format)
                    End If

                    .Col = ColActSalesRate
                    ActSalesRate = Val(.Text)
                    If ActUOM = Unit Then
                        .Col = COLSalesPriRate
                        .Text = Format(ActSalesRate, Gen_Roundoff_Format)
                        .Col = COLSalesSecRate
                        ' A rate moves the other way from a quantity: primary sales rate 120 with
                        ' factor 12 gives 10 per secondary unit.
                        .Text = Format(ActSalesRate / secRate, Gen_Roundoff_Format)
                    Else
                        .Col = COLSalesPriRate
                        .Text = Format(ActSalesRate * secRate, Gen_Roundoff_Format)
                        .Col = COLSalesSecRate
                        .Text = Format(ActSalesRate, Gen_Roundoff_Format)
                    End If


                    .Col = ColActRate
                    ActRate = Val(.Text)
                    If ActUOM = Unit Then
                        .Col = COLRate
                        .Text = Format(ActRate, Gen_Roundoff_Format)
                        .Col = COLS_Rate
                        .Text = Format(ActRate / secRate, Gen_Roundoff_Format)
                    Else
                        .Col = COLRate
                        .Text = Format(ActRate * secRate, Gen_Roundoff_Format)
                        .Col = COLS_Rate
                        .Text = Format(ActRate, Gen_Roundoff_Format)
                    End If
                ' Only the sales rate pair depends on this column.
                Case ColActSalesRate

                    .Col = ColActSalesRate
                    ActSalesRate = Val(.Text)
                    If ActUOM = Unit Then
                        .Col = COLSalesPriRate
                        .Text = Format(ActSalesRate, Gen_Roundoff_Format)
                        .Col = COLSalesSecRate
                        .Text = Format(ActSalesRate / secRate, Gen_Roundoff_Format)
                    Else
                        .Col = COLSalesPriRate
                        .Text = Format(ActSalesRate * secRate, Gen_Roundoff_Format)
                        .Col = COLSalesSecRate
                        .Text = Format(ActSalesRate, Gen_Roundoff_Format)
                    End If

                ' Only the received quantity pair depends on this column.
                Case ColActQuantity

                    .Row = lngActRow
                    .Col = ColActQuantity
                    ActQty = Val(.Text)
                    If ActUOM = Unit Then
                        .Col = COLReceivedQunatity
                        .Text = Format(ActQty, Gen_Roundoff_Format)
                        .Col = COLS_ReceivedQunatity
                        .Text = Format(ActQty * secRate, Gen_Roundoff_Format)
                    Else
                        .Col = COLReceivedQunatity
                        .Text = Format(ActQty / secRate, Gen_Roundoff_Format)
                        .Col = COLS_ReceivedQunatity
                        .Text = Format(ActQty, Gen_Roundoff_Format)
                    End If

                ' Only the purchase rate pair depends on this column.
                Case ColActRate
                    .Col = ColActRate
                    ActRate = Val(.Text)
                    If ActUOM = Unit Then
                        .Col = COLRate
                        .Text = Format(ActRate, Gen_Roundoff_Format)
                        .Col = COLS_Rate
                        .Text = Format(ActRate / secRate, Gen_Roundoff_Format)
                    Else
                        .Col = COLRate
                        .Text = Format(ActRate * secRate, Gen_Roundoff_Format)
                        .Col = COLS_Rate
                        .Text = Format(ActRate, Gen_Roundoff_Format)
                    End If

            End Select
        End With
    End Function
    ''' <summary>
    ''' Opens the ledger search for the active row's VAT ledger cell, filtered by that row's tax %,
    ''' the company or common ledgers, and category VAT.
    ''' </summary>
    Private Sub VAT_Help()
        Dim TmpSQL As String = ""
        Dim TBC_Search As clsGblSearch = New clsGblSearch
        Dim TBC_CustomerClass As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch.ELMEVEX_CustomerType
        Dim FormatAlias As String = ""
        Try
            With GridDetails
                .Row = .ActiveRow
                .Col = COLCGSTPer
                ' The % goes through Val, so the quoted literal holds a plain number.
                TmpSQL = " And tc.TaxPer='" & Val(.Text) & "'"
                ' Ledgers flagged Common are offered along with the current company's own ledgers.
                TmpSQL = TmpSQL & " and (tc.Company_Id =" & Val(gblCompId) & " or Common=1) "

                If VatSepReq = "Y" Then
                    TmpSQL = TmpSQL & " and tc.TaxType= 'Input'"
                End If

                TmpSQL = TmpSQL & " and tc.TaxCat='VAT'"
                .Row = .ActiveRow
                .Col = COLCGSTLedger

                ' The ledger cell's current text seeds the search.
                TBC_CustomerClass = TBC_Search.ELMEVEX_CustomerHelp(Trim(.Text), TmpSQL, "")

                If TBC_CustomerClass.Ret Then
                    .Row = .ActiveRow
                    .Col = COLCGSTLedger
                    .Text = Trim(TBC_CustomerClass.Customer_Name)
                    ' A non-zero id in the ledger tag is what makes Cal_CSTVATPercentage tax the
                    ' line, so a cancelled search leaves the line's tax state as it was.
                    .CellTag = Val(TBC_CustomerClass.Customer_Id)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Same search as VAT_Help, but for any row, % column, ledger column and tax category the
    ''' caller passes.
    ''' </summary>
    Private Sub VAT_Help_new(ByVal rowNo As Int64, ByVal Percol As Int64, ByVal Ledgercol As Int64, ByVal TaxCat As String)
        Dim TmpSQL As String = ""
        Dim TBC_Search As clsGblSearch = New clsGblSearch
        Dim TBC_CustomerClass As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch.ELMEVEX_CustomerType
        Dim FormatAlias As String = ""
        Try
            With GridDetails
                .Row = rowNo
                .Col = Percol
                TmpSQL = " And tc.TaxPer='" & Val(.Text) & "'"
                ' Unlike VAT_Help, common ledgers are not offered here; only the current company's
                ' own ledgers match.
                TmpSQL = TmpSQL & " and (tc.Company_Id =" & Val(gblCompId) & ") "

                If VatSepReq = "Y" Then
                    TmpSQL = TmpSQL & " and tc.TaxType= 'Input'"
                End If

                ' Single quotes in TaxCat are doubled so the category stays inside its quoted
                ' literal.
                TmpSQL = TmpSQL & " and tc.TaxCat='" & Replace(TaxCat, "'", "''") & "'"
                .Row = rowNo
                .Col = Ledgercol

                TBC_CustomerClass = TBC_Search.ELMEVEX_CustomerHelp(Trim(.Text), TmpSQL, "")

                If TBC_CustomerClass.Ret Then
                    .Row = rowNo
                    .Col = Ledgercol
                    .Text = Trim(TBC_CustomerClass.Customer_Name)
                    .CellTag = Val(TBC_CustomerClass.Customer_Id)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The GST split of a line taken in by the PO help or the product help, as Retrive_Edit shows a saved line: from
    ''' the GST % CGST and SGST half each, IGST all of it, each with its ledger from Taxledgetdetails.Xml
    ''' by TaxPer and TaxCat. GridCalculation then charges CGST + SGST or IGST by the supplier's state.
    ''' </summary>
    Private Sub GST_Split(ByVal IntRow As Integer)
        Dim TaxledgerDs As New DataSet
        ' The ledger table is read from the XML file beside the executable on each call. Its first
        ' table must have TaxPer, TaxCat, Customer_Name and Customer_Id columns.
        TaxledgerDs.ReadXml(Application.StartupPath & "\Taxledgetdetails.Xml")
        GridDetails.Row = IntRow : GridDetails.Col = COLGSTPer
        Dim GSTPer1 As Double = Format(Val(GridDetails.Text), Gen_Roundoff_Format)
        ' Each tuple is (% column, ledger column, category, divisor). With GST 18, CGST and SGST
        ' get 9 each and IGST gets 18.
        For Each Tax In {Tuple.Create(COLCGSTPer, COLCGSTLedger, "CGST", 2), Tuple.Create(COLSGSTPer, COLSGSTLedger, "SGST", 2), Tuple.Create(COLIGSTPer, COLIGSTLedger, "IGST", 1)}
            Dim Per As Single = Format(Val(GSTPer1 / Tax.Item4), Gen_Roundoff_Format)
            GridDetails.Col = Tax.Item1 : GridDetails.Text = Format(Per, Gen_Roundoff_Format)
            ' A zero % still writes 0 to the % cell but leaves the ledger cell untouched.
            If Per = 0 Then Continue For
            ' The % is matched as text, so the table's TaxPer must read the same as the formatted
            ' Single, for example 9 rather than 9.00.
            Dim Found() As DataRow = TaxledgerDs.Tables(0).Select(" TaxPer ='" & Per & "' AND TaxCat = '" & Tax.Item3 & "' ")
            ' In a single-line If both statements run only when nothing matches, so the message
            ' shows once per missing category and that ledger is left as it was.
            If Found.Length = 0 Then MsgBox("Records Not Found", MsgBoxStyle.Critical) : Continue For
            ' The first matching row wins when several ledgers share a % and category.
            GridDetails.Col = Tax.Item2 : GridDetails.Text = Trim(Found(0).Item("Customer_Name")) : GridDetails.CellTag = Val(Found(0).Item("Customer_Id"))
        Next
    End Sub
    ''' <summary>
    ''' Converts years and months to a month count, using COLS_Unit (12) as the multiplier: 2 years
    ''' and 3 months give 27. Zero years leaves the result at 0 before the months are added.
    ''' </summary>
    Private Function GetActMonth(ByVal years As Integer, ByVal Months As Integer) As Integer
        If Val(years) <> 0 Then GetActMonth = years * COLS_Unit
        If Val(Months) <> 0 Then GetActMonth = GetActMonth + Months
    End Function
    ''' <summary>
    ''' Recomputes every selected line and all receipt totals.
    ''' </summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        ' Runs first so that the pair of the cell being edited is current before amounts are read.
        Calc_Rate_Qty(IntActRow)
        Dim ActQty As Double
        Dim orderQuantity As Double
        Dim AlreadyReceivedQunatity As Double
        Dim ReceivedQunatity As Double
        Dim ActRate As Double
        Dim BalQty As Double
        Dim Amount As Double
        Dim CSTPer As Double
        Dim CGSTPer As Double
        Dim DiscPer As Double
        Dim TotalQty As Double
        Dim Gross_Amount As Double
        Dim TotalAmt As Double
        Dim CSTAmount As Double
        Dim CGSTAmount As Double
        Dim SGSTAmount As Double
        Dim IGSTAmount As Double
        Dim Lancostperc As Double
        Dim Exchrate As Double
        Dim AmountinAED As Double
        Dim ExciseValue As Double
        Dim Lancostvalue As Double
        Dim CSTVATAmount As Double
        Dim Discountpercentage As Double
        Dim ExcisePercentage As Double
        Dim ExciseAmount As Double
        Lancostperc = 0
        Exchrate = 0
        TotalQty = 0

        With GridDetails

            For K As Integer = 1 To .MaxRows
                .Row = K
                .Col = COLSel
                ' Lines with a zero or empty selection cell are skipped here and in every Cal_
                ' helper, so they add nothing to any total.
                If Val(.Text) = 0 Then Continue For

                .Row = K
                .Col = COLAlreadyReceivedQunatity
                AlreadyReceivedQunatity = Val(.Text)

                .Row = K
                .Col = ColActQuantity
                ActQty = Val(.Text)

                ' With type index 1 the actual quantity counts as received. Otherwise the
                ' converted primary received quantity is used, so the total quantity and balance
                ' follow the type.
                If CmbType.SelectedIndex = 1 Then
                    .Row = K
                    .Col = ColActQuantity
                    ReceivedQunatity = Val(.Text)
                Else
                    .Row = K
                    .Col = COLReceivedQunatity
                    ReceivedQunatity = Val(.Text)
                End If

                TotalQty += ReceivedQunatity

                .Row = K
                .Col = COLOrderQunatity
                orderQuantity = Val(.Text)

                .Row = K
                .Col = COLBalanceQunatity
                ' Example: ordered 100, already received 30, received now 50 gives a balance of
                ' 20. Over-receipt shows as a negative balance.
                BalQty = orderQuantity - (AlreadyReceivedQunatity + ReceivedQunatity)
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .Text = BalQty.ToString(Gen_Roundoff_Format)

                .Row = K
                .Col = ColActRate
                ActRate = Val(.Text)

                ' The line amount is the actual quantity times the actual rate, both in the unit
                ' entered, rounded through Gen_Roundoff_Format before it is stored.
                Amount = Format(Val(ActQty * ActRate), Gen_Roundoff_Format)

                .Row = K
                .Col = COLAmount
                .Text = Amount

                .Row = K

                .Col = COLRateinAED
                Dim RateinAED As Double
                ' The exchange rate is read from the text box each time, so changing it needs a
                ' new GridCalculation to update the lines.
                RateinAED = ActRate * Val(txtExRate.Text)
                .Text = Format(RateinAED, Gen_Roundoff_Format)
                ' The tag keeps the unrounded line value in the exchange currency, which
                ' Cal_AmountinAED sums for txtAmtAED.
                .CellTag = (Val(RateinAED) * Val(ActQty))

                .Row = K
                .Col = COLCSTPer
                CSTPer = Val(.Text)

                .Row = K
                .Col = COLCGSTPer
                CGSTPer = Val(.Text)

                .Row = K
                .Col = COLDiscountPer
                DiscPer = Val(.Text)

                .Row = K
                .Col = COLExcisePer
                ExcisePercentage = Val(.Text)

            Next
        End With
        ' Totals are taken from fresh scans of the grid by the Cal_ helpers rather than from the
        ' loop above.
        Gross_Amount = Format(Cal_Cost(GridDetails, COLAmount), Gen_Roundoff_Format)
        AmountinAED = Format(Cal_AmountinAED(GridDetails, COLRateinAED), Gen_Roundoff_Format)
        Lancostvalue = Val(txtLandingCost.Text)
        ' Must run before the excise and GST helpers, because it writes each line's discount into
        ' COLDiscAmt, which they subtract to get the taxable base.
        Discountpercentage = Format(Cal_DiscPercentage(GridDetails, COLDiscAmt, COLAmount), Gen_Roundoff_Format)

        ' Despite its name, ExcisePercentage holds the cess amount from here on.
        ExcisePercentage = Format(Cal_ExcisePercentage(GridDetails, COLExcisePer, COLAmount, COLDiscAmt), Gen_Roundoff_Format)

        ' SEZ and Composition registrations, or a non-local invoice type, leave CGST, SGST and
        ' IGST at 0.
        If Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition" Then
            If RbtLocal.Checked = True Then
                ' A supplier in the company's state is charged CGST + SGST, and any other state is
                ' charged IGST. Each comes only from lines whose matching ledger tag is set.
                If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                    CGSTAmount = Format(Cal_CSTVATPercentage(GridDetails, COLCGSTPer, COLAmount, COLDiscAmt, COLExcisePer), Gen_Roundoff_Format)
                    SGSTAmount = Format(Cal_CSTVATPercentage(GridDetails, COLSGSTPer, COLAmount, COLDiscAmt, COLExcisePer), Gen_Roundoff_Format)
                    IGSTAmount = Format(0, Gen_Roundoff_Format)
                Else
                    CGSTAmount = Format(0, Gen_Roundoff_Format)
                    SGSTAmount = Format(0, Gen_Roundoff_Format)
                    IGSTAmount = Format(Cal_CSTVATPercentage(GridDetails, COLIGSTPer, COLAmount, COLDiscAmt, COLExcisePer), Gen_Roundoff_Format)
                End If
            End If
        End If
        ' Net before round-off. Example: gross 1000, discount 100, CGST 81 and SGST 81 give 1062
        ' plus any landing cost.
        TotalAmt = Val(Gross_Amount - Discountpercentage) + ExcisePercentage + CGSTAmount + SGSTAmount + IGSTAmount + CSTVATAmount + Lancostvalue

        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked = True Then

                Dim Actualnetamount As Double = 0
                Dim actualalNetAmount As Double = 0

                ' Rounds to a whole amount with halves away from zero. The difference is shown as
                ' a positive amount, and the combo holds its direction: 0 adds, 1 subtracts.
                Actualnetamount = Math.Round(TotalAmt, MidpointRounding.AwayFromZero)
                If Actualnetamount > TotalAmt Then
                    actualalNetAmount = Format(Actualnetamount - TotalAmt, Gen_Roundoff_Format)
                    txtRoundAmt.Text = actualalNetAmount
                    CmbRoundoff.SelectedIndex = 0
                ElseIf Actualnetamount < TotalAmt Then
                    actualalNetAmount = Format(TotalAmt - Actualnetamount, Gen_Roundoff_Format)
                    txtRoundAmt.Text = actualalNetAmount
                    CmbRoundoff.SelectedIndex = 1
                ElseIf Actualnetamount = TotalAmt Then
                    actualalNetAmount = 0
                    txtRoundAmt.Text = actualalNetAmount
                    CmbRoundoff.SelectedIndex = 0
                End If
            Else

            End If
        End If
        ' The net is rebuilt from the same parts plus or minus the round-off, so a hand-entered
        ' round-off is also applied when automatic round-off is off.
        If CmbRoundoff.SelectedIndex = 0 Then
            TotalAmt = Val(Gross_Amount - Discountpercentage) + ExcisePercentage + CGSTAmount + SGSTAmount + IGSTAmount + CSTVATAmount + Lancostvalue + Val(txtRoundAmt.Text)
        Else
            TotalAmt = Val(Gross_Amount - Discountpercentage) + ExcisePercentage + CGSTAmount + SGSTAmount + IGSTAmount + CSTVATAmount + Lancostvalue - Val(txtRoundAmt.Text)
        End If

        TextBoxTotalAmount.Text = Format(Gross_Amount, Gen_Roundoff_Format)
        TextBoxDiscount.Text = Format(Val(Discountpercentage), Gen_Roundoff_Format)
        txtCGSTAmt.Text = Format(CGSTAmount, Gen_Roundoff_Format)
        txtSGSTAmt.Text = Format(SGSTAmount, Gen_Roundoff_Format)
        txtIGSTAmt.Text = Format(IGSTAmount, Gen_Roundoff_Format)
        TextBoxCstAmount.Text = Format(CSTVATAmount, Gen_Roundoff_Format)
        TextBoxNetAmount.Text = Format(TotalAmt, Gen_Roundoff_Format)
        txtExcise.Text = Format(ExcisePercentage, Gen_Roundoff_Format)

        Exchrate = Val(txtExRate.Text)
        ' The exchange-currency gross comes from the per-line tags, while the other
        ' exchange-currency boxes multiply the rounded totals by the exchange rate.
        txtAmtAED.Text = Format(AmountinAED, Gen_Roundoff_Format)
        txtDiscAED.Text = Format(Val(Discountpercentage * Exchrate), Gen_Roundoff_Format)
        txtVatAED.Text = Format(CGSTAmount * Exchrate, Gen_Roundoff_Format) ''vat
        txtNetAED.Text = Format(TotalAmt * Exchrate, Gen_Roundoff_Format)
        txtTotalQty.Text = Format(TotalQty, Gen_Roundoff_Format)

    End Sub


    ''' <summary>
    ''' Keeps the primary and secondary pairs of one line in step. Editing the primary rate or
    ''' received quantity rewrites the secondary pair, and editing a secondary cell rewrites the
    ''' primary pair; column 16's tag holds the factor between the units (as in
    ''' CalculationPrimarySec).
    ''' </summary>
    Private Sub Calc_Rate_Qty(ByVal introw As Integer)
        Dim dblConv, dblRate, dblQty As Double
        With GridDetails
            .Row = introw
            .Col = COLS_Rate : dblConv = Val(.CellTag)
            ' Direction is chosen by the spread's active column, not by the row passed. When
            ' GridCalculation runs with any other column active, both pairs are left as they are.
            If .ActiveCol = COLRate Or .ActiveCol = COLReceivedQunatity Then
                .Col = COLRate : dblRate = Val(.Text)
                .Col = COLReceivedQunatity : dblQty = Val(.Text)
                ' Example with factor 12: primary rate 120 and quantity 2 give secondary rate 10
                ' and quantity 24. Val(Format(...)) stores the rounded value as a plain number.
                .Col = COLS_Rate : .Text = Val(Format(dblRate / dblConv, Gen_Roundoff_Format))
                .Col = COLS_ReceivedQunatity : .Text = Val(Format(dblQty * dblConv, Gen_Roundoff_Format))
            ' Editing the secondary pair converts back: secondary rate 10 and quantity 24 give 120
            ' and 2.
            ElseIf .ActiveCol = COLS_Rate Or .ActiveCol = COLS_ReceivedQunatity Then
                .Col = COLS_Rate : dblRate = Val(.Text)
                .Col = COLS_ReceivedQunatity : dblQty = Val(.Text)
                .Col = COLRate : .Text = Val(Format(dblRate * dblConv, Gen_Roundoff_Format))
                .Col = COLReceivedQunatity : .Text = Val(Format(dblQty / dblConv, Gen_Roundoff_Format))
            End If
        End With
    End Sub

    ''' <summary>Sum of column LCol over the lines in use (column 1 non-zero).</summary>
    Private Function Cal_Cost(ByVal Grddetails As AxFPUSpreadADO.AxfpSpread, ByVal LCol As Long) As Double
        With Grddetails
            For I As Integer = 1 To .MaxRows
                .Row = I : .Col = COLSel
                ' In a single-line If both statements after Then are conditional, so the column
                ' switch and the addition happen only for selected lines.
                If Val(.Text) <> 0 Then .Col = LCol : Cal_Cost += Val(.Text)
            Next
        End With
    End Function

    ''' <summary>Sum of the tags of column LCol, where GridCalculation keeps each line's value in the
    ''' exchange currency.</summary>
    Private Function Cal_AmountinAED(ByVal Grddetails As AxFPUSpreadADO.AxfpSpread, ByVal LCol As Long) As Double
        With Grddetails
            For I As Integer = 1 To .MaxRows
                .Row = I : .Col = COLSel
                ' Sums tags rather than text, so the total is built from unrounded line values.
                If Val(.Text) <> 0 Then .Col = LCol : Cal_AmountinAED += Val(.CellTag)
            Next
        End With
    End Function

    ''' <summary>Writes each line's discount (amount x discount %) into column LCol and returns the
    ''' total.</summary>
    Private Function Cal_DiscPercentage(ByVal Grddetails As AxFPUSpreadADO.AxfpSpread, ByVal LCol As Long, ByVal AmountCol As Long) As Double
        Dim Amount As Double
        With Grddetails
            For I As Integer = 1 To .MaxRows
                .Row = I : .Col = COLSel
                If Val(.Text) <> 0 Then
                    .Col = AmountCol : Amount = Val(.Text)
                    ' Example: amount 1000 at 10% writes 100 as the line discount.
                    .Col = COLDiscountPer : Amount = Amount * Val(.Text) / 100
                    .Col = LCol : .Text = Format(Amount, Gen_Roundoff_Format)
                    Cal_DiscPercentage += Amount
                End If
            Next
        End With
    End Function

    ''' <summary>Excise (cess) at the % of column LCol on the discounted amount of the lines that
    ''' carry an excise ledger.</summary>
    Private Function Cal_ExcisePercentage(ByVal Grddetails As AxFPUSpreadADO.AxfpSpread, ByVal LCol As Long, ByVal AmountCol As Long, ByVal DisAmountCol As Long) As Double
        Dim Amount As Double
        With Grddetails
            For I As Integer = 1 To .MaxRows
                .Row = I : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                .Col = COLExciseLedger
                ' Lines without an excise ledger id in the tag add no cess.
                If Val(.CellTag) = 0 Then Continue For
                .Col = AmountCol : Amount = Val(.Text)
                ' The discount amount must already be in DisAmountCol, which Cal_DiscPercentage
                ' fills.
                .Col = DisAmountCol : Amount -= Val(.Text)
                .Col = LCol : Cal_ExcisePercentage += Amount * Val(.Text) / 100
            Next
        End With
    End Function

    ''' <summary>GST at the % of column LCol on the discounted amount of the lines whose ledger, in
    ''' the column before LCol, is set. The excise (cess) is not part of the GST base.</summary>
    Private Function Cal_CSTVATPercentage(ByVal Grddetails As AxFPUSpreadADO.AxfpSpread, ByVal LCol As Long, ByVal AmountCol As Long, ByVal DisAmountCol As Long, ByVal ExciseAmountCol As Long) As Double
        Dim Amount As Double
        With Grddetails
            For I As Integer = 1 To .MaxRows
                .Row = I : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                ' Relies on each ledger column sitting just before its % column, as COLCGSTLedger
                ' (28) does before COLCGSTPer (29).
                .Col = LCol - 1
                If Val(.CellTag) = 0 Then Continue For
                .Col = AmountCol : Amount = Val(.Text)
                .Col = DisAmountCol : Amount -= Val(.Text)
                .Col = LCol : Cal_CSTVATPercentage += Amount * Val(.Text) / 100
            Next
        End With
    End Function

    ''' <summary>Switches the receipt's entry controls on or off together.</summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        TextboxGRNo.Enabled = Enable
        DTGRDate.Enabled = Enable
        TextBoxsupplierName.Enabled = Enable
        TextBoxDCNo.Enabled = Enable
        DTDCDate.Enabled = Enable
        TextBoxRemark.Enabled = Enable
        CmbType.Enabled = Enable
        TxtWarehouse.Enabled = Enable
        GrpInvoiceType.Enabled = Enable
        ' Disabling the grid stops line edits, and with them the recalculations those edits start.
        GridDetails.Enabled = Enable
        CmbRoundoff.Enabled = Enable
        txtRoundAmt.Enabled = Enable
        CheckBoxRoundoff.Enabled = Enable
    End Sub

End Class
End Namespace
