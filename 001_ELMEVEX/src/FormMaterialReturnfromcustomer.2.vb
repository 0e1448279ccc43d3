' Builds the bill-reference part of a customer material return and handles keys in the item grid.
' Bill references live in GrdBillRef: column 1 holds a selected flag, column 2 holds the row type
' ("Bill Ref", "Other" or "On account"), column 3 holds the bill number with its id in CellTag,
' and columns 5–8 hold the net amount, the amount already settled, the payment being applied and
' the remaining balance. "Bill Ref" rows are filled from a sales-bill search in BillRefHelp.
' "Other" rows go through OpeningBalRefHelp and RetriveForOther, which call a stored procedure.
' After each change GridCalc_BillRef rewrites the row balances and the TextBoxRefTotal and
' TxtBalAmt boxes. GetCNType resets all three grids whenever the bill type changes.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Namespace ELMEVEX
Partial Public Class FormMaterialReturnfromcustomer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column indexes into GridDetails for navigation and column visibility. ColRateInAED (20) also
    ''' serves as the row count that GetCNType resets GridDetails to, and as the cap on inserted
    ''' rows when DCAddRows is not "Y".
    ''' </summary>
    Const COLAct_SoldQty As Integer = 10
    Const ColReturn As Integer = 14
    Const ColSecReturn As Integer = 15
    Const ColReturnRate As Integer = 17

    Const ColRateInAED As Integer = 20
    Const ColDiscPer As Integer = 21
    Const COLExcisePer As Integer = 25

#Region "Windows Form Designer generated code "
    Private WithEvents TextboxGRNNo As System.Windows.Forms.TextBox
    Private WithEvents TextBoxName As System.Windows.Forms.TextBox
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Private WithEvents TextBoxStockQty As System.Windows.Forms.TextBox
    Friend WithEvents GrdOtherCharges As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GrdBillRef As AxFPSpreadADO.AxfpSpread
    Private WithEvents TextBoxRefTotal As System.Windows.Forms.TextBox
    Private WithEvents TxtBalAmt As System.Windows.Forms.TextBox
#End Region

#Region " GrdBillRef- Row Help  "
    ''' <summary>
    ''' Fills the active GrdBillRef row with an outstanding sales bill of the selected customer, or
    ''' hands "Other" rows to the opening-balance search. The customer id is read from
    ''' TextBoxName.Tag, so a ledger must be chosen first.
    ''' </summary>
    Private Sub BillRefHelp(ByVal lngActCol As Long, ByVal lngActRow As Long)


        Dim strStockNo As Object, strStock As Object
        ' Val of an empty or non-numeric Tag gives 0, which is treated as no customer selected.
        If Val(TextBoxName.Tag) = 0 Then
            MsgBox("Please Select Ledger", MsgBoxStyle.Information, Me.Text)
            TextBoxName.Focus()
            Exit Sub
        End If

        With GrdBillRef
            .Row = lngActRow
            .Col = 2
            If Trim(.Text) = "Bill Ref" Then
                Dim mintCount As Integer
                For mintCount = 1 To .MaxRows
                    .Row = mintCount
                    .Col = 2
                    If Trim(.Text) = "Bill Ref" Then
                        .Col = 3
                        ' Ids are collected from "Bill Ref" rows only, so the search leaves
                        ' out any bill already in the grid.
                        If Val(.CellTag) <> 0 Then strStockNo = strStockNo & Val(.CellTag) & ","
                    End If
                Next

                ' Drops the trailing comma; for example "12,40," becomes "12,40" and adds " And
                ' Sales_Bill_Id Not in (12,40)".
                If Len(Trim(strStockNo)) > 0 Then
                    strStockNo = VB.Left(strStockNo, strStockNo.Length - 1)
                    strStock = strStock & " And Sales_Bill_Id Not in (" & strStockNo & ")"
                End If

                If Val(TextBoxName.Tag) <> 0 Then
                    strStock = strStock & " And SBH.Customer_Id = " & Val(TextBoxName.Tag)
                Else
                    MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Critical, Me.Text)
                    If TextBoxName.Enabled = True Then TextBoxName.Focus()
                    Exit Sub
                End If

                ' Keeps only bills that still have an open amount; net 1000 with 600 received and
                ' 400 in credit notes gives 0 and is left out.
                strStock = strStock & " And (SBH.Net_Amount -(SBH.Update_Received_Amount + SBH.Update_Credit_Note_Amount)) >0  "

                strStock = strStock & " And SBH.Company_Id = " & Val(gblCompDet.CompanyId)
                strStock = strStock & " And SBH.Fiscal_Year = '" & gblFiscalYear & "'"


                Dim objGblSearch As New clsGblSearch
                Dim structBillType As clsGblSearch.ELMEVEX_SalesBillType
                .Row = lngActRow
                .Col = 3
                ' The search runs only while the row has no bill id yet, so a row that already
                ' holds a bill is not replaced here.
                If Val(.CellTag) = 0 Then
                    structBillType = objGblSearch.ELMEVEX_SalesBillHelp(Trim(.Text), strStock, False)
                End If

                If structBillType.Ret = True Then
                    ' Setting column 1 to 1 marks the row as selected, and only such rows are
                    ' counted by GridCalc_BillRef.
                    .Row = lngActRow : .Col = 1 : .Text = Val("1")
                    .Row = lngActRow
                    .Col = 3 : .Text = Trim(structBillType.Sales_Bill_No)
                    .CellTag = Val(structBillType.Sales_Bill_Id)
                    .Col = 5 : .Text = Format(Val(structBillType.Net_Amount), "#0.00")
                    ' Column 6 shows the amount already settled, as paid plus credit notes.
                    .Col = 6 : .Text = Format(Val(structBillType.Amount_Paid) + Val(structBillType.Credit_Note_Amount), "#0.00")
                    .Col = 7
                    .Col = 8 : .Text = Format(Val(structBillType.Balance_Amount), "#0.00")
                    ' Outside Edit mode a fresh "Bill Ref" row is appended so the next bill can be
                    ' picked straight away.
                    If Optype <> "Edit" Then
                        GrdBillRef.MaxRows = GrdBillRef.MaxRows + 1
                        GrdBillRef.Row = GrdBillRef.MaxRows
                        GrdBillRef.Col = 2
                        GrdBillRef.Text = "Bill Ref"
                    End If

                End If

                ' Totals are recalculated whether or not a bill was chosen.
                GridCalc_BillRef()
                objGblSearch = Nothing : structBillType = Nothing

            ElseIf Trim(.Text) = "Other" Then
                OpeningBalRefHelp()
            End If


        End With
    End Sub
    ''' <summary>
    ''' Lets the user pick several opening-balance entries at once. The filter covers the company,
    ''' debit ('Dr') entries with an unpaid amount above zero and, when one is set, the customer.
    ''' Entries already present in "Other" rows are left out. The chosen ids become an "in" list for
    ''' RetriveForOther.
    ''' </summary>
    Private Sub OpeningBalRefHelp()
        Dim Strcond As Object


        Strcond = " And Company_Id=" & Val(gblCompDet.CompanyId)
        Strcond = Strcond & " And (Amount-(UpdateReceivedAmt))>0 "

        Strcond = Strcond & " and cd.type ='Dr' "

        If Val(TextBoxName.Tag) <> 0 Then
            Strcond = Strcond & " and CustomerId=" & Val(TextBoxName.Tag)
        End If

        Dim strStockNo As Object
        With GrdBillRef
            Dim iLoop As Integer
            For iLoop = 1 To .MaxRows
                .Row = iLoop : GrdBillRef.Col = 2
                If Trim(GrdBillRef.Text) = "Other" Then
                    .Row = iLoop
                    .Col = 3
                    If Val(.CellTag) <> 0 Then strStockNo = strStockNo & Val(.CellTag) & ","
                End If
            Next

            If Len(Trim(strStockNo)) > 0 Then
                strStockNo = VB.Left(strStockNo, strStockNo.Length - 1)
                Strcond = Strcond & " And OpenDtlId Not in (" & strStockNo & ")"
            End If

            Dim objGblSearch As New clsGblSearch
            Dim structSearch As clsGblSearch.ELMEVEX_OpeningBalDetailMultiHelp
            Dim lngActRow As Object, arrBillNo As Object, arrWhere As Object

            lngActRow = .ActiveRow
            .Row = lngActRow
            .Col = 3
            ' The True argument asks the search for multiple selection, returning an array of
            ' OpenDtlId values.
            structSearch = objGblSearch.ELMEVEX_OpenBalanceDetMultipleHelp(Trim(.Text), Strcond, True)
            If structSearch.Ret = True Then

                ' Joins the selected ids; picking 5 and 9 yields " And OpenDtlId in (5,9)".
                For i As Integer = 0 To UBound(structSearch.OpenDtlId)

                    arrBillNo = arrBillNo & Val((structSearch.OpenDtlId(i))) & ","

                Next

                If Len(Trim(arrBillNo)) > 0 Then
                    arrBillNo = VB.Left(arrBillNo, arrBillNo.Length - 1)
                    arrWhere = " And OpenDtlId in (" & arrBillNo & ")"
                End If
                Call RetriveForOther(arrWhere)
            End If
        End With
    End Sub
    Private Sub RetriveForOther(ByVal Strcond As String)

        Try

            Dim Xml As String

            Dim Doc As New System.Xml.XmlDocument
            Dim wobjservice As New WovenServ.WovenService
            Dim sqlparam1(0) As WovenServ.SqlParameter

            sqlparam1(0) = New WovenServ.SqlParameter
            sqlparam1(0).ParameterName = "@Strcond"
            sqlparam1(0).DbType = WovenServ.DbType.String
            sqlparam1(0).Value = Strcond

            Xml = wobjservice.FillDatasetFromProcedure("USP_CustomerOpenBalRetriveforReceipt", sqlparam1).OuterXml
            DS = GetDataSet(Xml, "")

            If DS Is Nothing Then
                MsgBox("Opening Balance Ref Not available For This Customer", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If


            If DS.Tables.count < 1 Then
                MsgBox("Opening Balance Ref Not available For This Customer", MsgBoxStyle.Information, Me.Text)
                Exit Sub

            End If
            If DS.Tables(0).Rows.count = 0 Then
                MsgBox("Opening Balance Ref Not available For This Customer", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim MaxCount As Integer
            MaxCount = GrdBillRef.MaxRows
            Dim Count As Integer

            With GrdBillRef

                ' Each record is written into the current last row before one row is added. The
                ' first record therefore fills the existing last row, and a blank row remains at
                ' the end.
                For Count = 0 To DS.Tables(0).Rows.count - 1
                    .Row = .MaxRows
                    .Col = 1 : .Text = 1
                    .Col = 2 : .Text = "Other"
                    .Col = 3 : .Text = Trim(DS.Tables(0).Rows(Count).Item("Billno"))
                    ' The opening-balance detail id is kept in column 3's CellTag, which
                    ' OpeningBalRefHelp reads to exclude entries already added.
                    .CellTag = Val(DS.Tables(0).Rows(Count).Item("OpenDtlId"))
                    .Col = 5 : .Text = Format(Val(DS.Tables(0).Rows(Count).Item("Amount")), Gen_Roundoff_Format)
                    .Col = 6 : .Text = Format(Val(DS.Tables(0).Rows(Count).Item("UpdateReceivedAmt")), Gen_Roundoff_Format)
                    ' The balance is Amount minus UpdateReceivedAmt, for example 500 - 200 = 300.
                    .Col = 8 : .Text = Format(Val(DS.Tables(0).Rows(Count).Item("Amount")) - Val(DS.Tables(0).Rows(Count).Item("UpdateReceivedAmt")), Gen_Roundoff_Format)
                    .MaxRows = .MaxRows + 1
                Next
                GridCalc_BillRef()

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Recalculates before and after validating an edit. For edits in column 1 or 7, the row is
    ''' forced to selected and the payment is checked against what is left. Net 1000 with 300
    ''' settled and a payment of 800 gives -100, so the payment is reset to 0.
    ''' </summary>
    Private Sub GrdBillRef_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles GrdBillRef.EditChange

        GridCalc_BillRef()

        With GrdBillRef
            Select Case .ActiveCol
                Case 1, 7
                    Dim BalAmt As Object, AdValue As Object
                    Dim SubValue As Object, RSet As Object

                    .Row = .ActiveRow
                    ' Editing the flag column always sets it back to 1, so a row cannot be
                    ' deselected by typing here.
                    .Col = 1 : .Text = 1

                    .Row = .ActiveRow
                    .Col = 5 : BalAmt = Val(.Text)

                    .Col = 6 : AdValue = Val(.Text)
                    .Col = 7 : SubValue = Val(.Text)

                    RSet = Format(BalAmt - (AdValue + SubValue), Gen_Reqd_Roundoff)

                    .Col = 2
                    ' "On account" rows have no bill behind them, so no balance check applies to
                    ' them.
                    If Trim(.Text) <> "On account" Then
                        .Col = 3
                        If Val(.CellTag) <> 0 Then
                            If Val(RSet) < 0 Then
                                MsgBox("Payment amount shouldn't more than Balance amount", MsgBoxStyle.Information, Me.Text)
                                .Col = 7 : .Text = "0"
                                GrdBillRef.SetActiveCell(7, GrdBillRef.ActiveRow) : GrdBillRef.Focus()
                            End If
                        Else
                            ' A payment typed on a bill row without a bill id is cleared, and the
                            ' cursor moves to column 3 to pick the bill.
                            MsgBox("Please Select Bill No", MsgBoxStyle.Information, Me.Text)
                            .Col = 7 : .Text = "0"
                            GrdBillRef.SetActiveCell(3, GrdBillRef.ActiveRow) : GrdBillRef.Focus()
                        End If
                    End If
            End Select
        End With

        GridCalc_BillRef()

    End Sub
    ''' <summary>
    ''' The first loop recomputes column 8 as net minus (settled plus payment) for selected "Bill
    ''' Ref" and "Other" rows. Exceptions there are only shown, so the total below is still
    ''' computed.
    ''' </summary>
    Private Sub GridCalc_BillRef()
        Dim TotalValue As Double = 0
        Dim lngbalttotal As Double, lngAdjttotal As Double, lngSubttotal As Double, lngcumitotal As Double
        Dim BalSetValue As Double, AdSetValue As Double, SubSetValue As Double
        Try

            lngbalttotal = 0 : lngAdjttotal = 0 : lngSubttotal = 0 : lngcumitotal = 0

            With GrdBillRef
                For mCount As Int32 = 0 To .MaxRows
                    .Row = mCount + 1 : .Col = 2
                    If Trim(.Text) = "Bill Ref" Or Trim(.Text) = "Other" Then
                        .Row = mCount + 1 : .Col = 1
                        If Val(.Value) <> 0 Then
                            .Row = mCount + 1
                            .Col = 5
                            BalSetValue = Val(.Text)
                            lngbalttotal = lngbalttotal + Val(.Text)
                            .Col = 6
                            AdSetValue = Val(.Text)
                            lngAdjttotal = lngAdjttotal + Val(.Text)
                            .Col = 7
                            SubSetValue = Val(.Text)
                            lngSubttotal = lngSubttotal + Val(.Text)
                            .Col = 8 : .Text = Format(BalSetValue - (AdSetValue + SubSetValue), Gen_Roundoff_Format)
                            lngcumitotal = lngcumitotal + Val(.Text)

                        End If

                    End If
                Next mCount
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' Sums column 7 over every selected row of any type. With net amount 5000 and payments of
        ' 1200 and 800, the ref total is 2000 and the balance is 3000.
        With GrdBillRef
            For iRCount As Int32 = 1 To .MaxRows
                .Row = iRCount
                .Col = 1

                If Val(.Text) <> 0 Then
                    .Row = iRCount
                    .Col = 7
                    TotalValue = TotalValue + Val(.Text)
                End If
            Next
        End With
        TextBoxRefTotal.Text = Format(TotalValue, Gen_Roundoff_Format)
        TxtBalAmt.Text = Format(Val(TextBoxNetAmount.Text) - TotalValue, Gen_Roundoff_Format)
    End Sub
    Private Sub RadioButtonOpenBill_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call GetCNType()
    End Sub
    Private Sub GrdBillRef_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles GrdBillRef.Advance
    End Sub
    ''' <summary>
    ''' Up, Down and Enter (38, 40, 13) are ignored. Any other key that leaves column 3 empty also
    ''' clears the bill id and columns 4–8, so a blanked bill number keeps no stale id or amounts.
    ''' </summary>
    Private Sub GrdBillRef_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyUpEvent) Handles GrdBillRef.KeyUpEvent
        Select Case e.keyCode
            Case 38, 40, 13
            Case Else
                With GrdBillRef
                    Select Case .ActiveCol
                        Case 3
                            .Row = .ActiveRow : .Col = 3
                            If Len(.Text) = 0 Then
                                .CellTag = ""
                                .Col = 4 : .Text = "" : .Col = 5 : .Text = "" : .CellTag = ""
                                .Col = 6 : .Text = "" : .CellTag = ""
                                .Col = 7 : .Text = "" : .CellTag = ""
                                .Col = 8 : .Text = "" : .CellTag = ""
                            End If
                    End Select
                End With
        End Select
    End Sub
    Private Sub RadioButtonBillRef_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
#End Region
    ''' <summary>
    ''' Clears the bill-type dependent data first when Optype is set. Both branches empty
    ''' GridDetails and refill it to ColRateInAED (20) rows, reset other charges to 4 rows and leave
    ''' GrdBillRef with one "Bill Ref" row. Any exception ends the method silently.
    ''' </summary>
    Private Sub GetCNType()

        If Optype <> "" Then Call ClearText_BillType()

        ' Index 0 shows LabelNameError and the sold-quantity and rate columns and leaves currency
        ' blank. Every other index hides those columns and defaults the currency to "INR" with
        ' exchange rate 1.
        If ComboBoxBillType.SelectedIndex = 0 Then

            Try
                LabelNameError.Visible = True
                TextboxGRNNo.Text = ""
                TextboxGRNNo.Tag = ""
                txtCurrency.Text = ""
                txtCurrency.Tag = ""
                txtExRate.Text = ""
                TextBoxStockQty.Text = ""
                With GridDetails
                    ' Setting MaxRows to 0 first discards all existing rows before the grid is
                    ' resized.
                    .MaxRows = 0 : .MaxRows = ColRateInAED
                    .Col = COLAct_SoldQty : .ColHidden = False
                    .Col = ColAct_Rate : .ColHidden = False
                End With

                With GrdOtherCharges
                    .MaxRows = 0 : .MaxRows = 4
                End With
                With GrdBillRef
                    .MaxRows = 0 : .MaxRows = 1
                    .Row = 1 : .Col = 2 : .Text = "Bill Ref"
                End With

            Catch ex As Exception
                Exit Sub
            End Try
        Else
            Try
                LabelNameError.Visible = False
                TextboxGRNNo.Text = ""
                TextboxGRNNo.Tag = ""
                txtCurrency.Text = "INR"
                txtExRate.Text = "1"
                TextBoxStockQty.Text = ""
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = ColRateInAED
                GridDetails.Col = COLAct_SoldQty : GridDetails.ColHidden = True
                GridDetails.Col = ColAct_Rate : GridDetails.ColHidden = True
                GrdOtherCharges.MaxRows = 0 : GrdOtherCharges.MaxRows = 4
                GrdBillRef.MaxRows = 0 : GrdBillRef.MaxRows = 1

                With GrdBillRef
                    .Row = 1 : .Col = 2 : .Text = "Bill Ref"
                End With

            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub
    Private Sub ChckboxIgstapplicable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Handles the item grid's keys: stock lookup, help, column jumps, master forms, row insert and
    ''' delete, and Tab.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        Dim ActSelCol As Long
        Dim i As Long
        Dim tempRow As Integer
        tempRow = 0

        ' TShift keeps the Shift state for the Shift+Delete row delete further down.
        If e.shift <> 0 Then
            TShift = 1
        Else
            TShift = 0
        End If

        With GridDetails
            If .ActiveCol = ColReturn Or .ActiveCol = ColSecReturn Then
                ' F1 in a return column shows warehouse stock for the product id stored in the
                ' product cell's CellTag.
                If e.keyCode = Keys.F1 Then
                    .Row = .ActiveRow
                    .Col = COLProduct
                    If Val(.CellTag) <> 0 Then
                        Call Get_WareHouse_Stock_Dtl(Val(.CellTag))
                    End If
                End If
            End If

            If e.keyCode = Keys.F2 Or e.keyCode = Keys.Enter Then
                ActSelCol = .ActiveCol
                i = .ActiveRow
                ' GridHelp receives "F2" or "E" to tell which key opened it; afterwards the row is
                ' restored, and the column too unless help was opened from the last column.
                If e.keyCode = Keys.F2 Then
                    Call GridHelp(.ActiveCol, .ActiveRow, "F2")
                Else
                    Call GridHelp(.ActiveCol, .ActiveRow, "E")
                End If
                .Row = i
                If ActSelCol = .MaxCols Then
                Else
                    .Col = ActSelCol
                End If
                .Focus()
                .Action = 0
            End If

            ' ActSelCol is set only for F2 and Enter, and for other keys it stays 0. After help it
            ' moves the cursor through return, return rate, discount and excise. When the bill
            ' type index is not 1, the cursor skips from return rate straight to column 4 of the
            ' next row.
            Select Case ActSelCol
                Case COLAct_Return
                    GridDetails.SetActiveCell(ColReturnRate, .ActiveRow)
                Case ColReturnRate
                    If ComboBoxBillType.SelectedIndex = 1 Then
                        GridDetails.SetActiveCell(ColDiscPer, .ActiveRow)
                    Else
                        GridDetails.SetActiveCell(4, .ActiveRow + 1)
                    End If

                Case ColDiscPer
                    GridDetails.SetActiveCell(COLExcisePer, .ActiveRow)
                Case COLExcisePer
                    GridDetails.SetActiveCell(4, .ActiveRow + 1)
            End Select

            With GridDetails
                If e.keyCode = Keys.F3 Then
                    ' F3 opens the category or product master form, depending on the active
                    ' column, sharing this form's icon list.
                    If COLCategory = .ActiveCol Then
                        Dim frmBrandObj As New FormCategoryMaster
                        frmBrandObj.tbrGeneral.ImageList = imgIcon

                        frmBrandObj.Show()
                    ElseIf COLProduct = .ActiveCol Then
                        Dim frmBrandObj As New FormProductDetails
                        frmBrandObj.tbrGeneral.ImageList = imgIcon

                        frmBrandObj.Show()
                    End If
                End If
            End With
            If e.keyCode = Keys.Enter Or e.keyCode = Keys.Up Or e.keyCode = Keys.Down Then
                ' Points Row at the row the cursor will land on, without stepping past the first
                ' or last row; Enter keeps the same row.
                If e.keyCode = Keys.Down And .ActiveRow <> .MaxRows Then
                    tempRow = 1
                ElseIf e.keyCode = Keys.Up And .ActiveRow <> 1 Then
                    tempRow = -1
                End If
                With GridDetails
                    .Row = .ActiveRow + tempRow : .Col = COLProduct
                End With
            End If
        End With


        If e.keyCode = Keys.Insert Then
            ' When DCAddRows is not "Y", no row is inserted once the grid already holds
            ' ColRateInAED (20) rows.
            If DCAddRows = "Y" Then
                Call RowsManipulate(GridDetails.ActiveRow, True)
            Else
                If GridDetails.MaxRows >= ColRateInAED Then Exit Sub
                Call RowsManipulate(GridDetails.ActiveRow, True)

            End If
        End If


        ' Shift+Delete does nothing on a disabled or empty grid or on a row whose first column
        ' reads "Closed". Otherwise it deletes the row, recalculates, then shrinks MaxRows by one.
        If TShift = 1 And e.keyCode = Keys.Delete Then
            If Not GridDetails.Enabled Then Exit Sub
            If GridDetails.MaxRows = 0 Then Exit Sub

            GridDetails.Row = GridDetails.ActiveRow : GridDetails.Col = 1
            If Trim(GridDetails.Text) = "Closed" Then Exit Sub

            GridDetails.Row = GridDetails.ActiveRow : GridDetails.Col = 1
            Call Delete_Row(GridDetails.ActiveRow, GridDetails, 1)

            Call GridCalculation(GridDetails.ActiveRow)

            GridDetails.MaxRows = GridDetails.MaxRows - 1
            GridDetails.Row = GridDetails.ActiveRow
            GridDetails.Focus()
        End If

        If e.keyCode = Keys.Tab Then
            PanelHeader.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Changing a row's type in column 2 marks the row selected and clears the bill id and all
    ''' amounts, because a sales-bill id and an opening-balance id are looked up by different
    ''' searches. Totals are then recalculated and the cursor moves to column 3.
    ''' </summary>
    Private Sub GrdBillRef_ComboSelChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ComboSelChangeEvent) Handles GrdBillRef.ComboSelChange
        With GrdBillRef
            Select Case .ActiveCol
                Case 2
                    .Row = .ActiveRow
                    .Col = 1 : .Text = Val("1")
                    .Col = 3 : .CellTag = "" : .Text = ""
                    .Col = 4 : .Text = "" : .Col = 5 : .Text = "" : .CellTag = ""
                    .Col = 6 : .Text = "" : .Col = 7 : .Text = "" : .Col = 8 : .Text = ""
                    Call GridCalc_BillRef()
            End Select
        End With

        With GrdBillRef
            Select Case .ActiveCol
                Case 2
                    Me.GrdBillRef.SetActiveCell(3, GrdBillRef.ActiveRow)
                    Me.GrdBillRef.Focus()

            End Select
        End With
    End Sub
End Class
End Namespace
