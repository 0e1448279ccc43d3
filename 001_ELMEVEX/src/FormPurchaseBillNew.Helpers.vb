Namespace ELMEVEX
Partial Public Class FormPurchaseBillNew
    Inherits System.Windows.Forms.Form

#Region "Procedures"

    ''' <summary>
    ''' Opens a new bill straight away when the screen is set to start in new mode (CheckType
    ''' "DefaultNew"): blank header, current branch, base currency.
    ''' </summary>
    Private Sub CheckdefaultNewmode()
        If CheckType = "DefaultNew" Then
            ClearText()
            Header_WithOut_ReadOnly()
            txtBranch.Text = gblBranchDet.Branch_Name
            txtBranch.Tag = gblBranchId
            Optype = "New"
            ToolbarWhenAdd(tbrGeneral)
            CurrencyLoad(0)
            txtLedgerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the state list from StateMst and preselects the company's state.
    ''' </summary>
    Private Sub LoadState()
        Dim WovenServiceObj As New WovenServ.WovenService
        StateDS = New DataSet
        Try
            StateDS = GetDataSet(WovenServiceObj.ExecuteQuery("Select StateId,StateName,StateCode from StateMst order by StateName asc").OuterXml)
            If StateDS Is Nothing OrElse StateDS.Tables.Count = 0 OrElse StateDS.Tables(0).Rows.Count = 0 Then Exit Sub
            CmbState.DataSource = StateDS.Tables(0)
            CmbState.ValueMember = "StateId"
            CmbState.DisplayMember = "StateName"
            CmbState.Text = gblCompDet.State
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the currency with this id (the base currency for 0) with its exchange rate; a rate
    ''' already on the bill is kept.
    ''' </summary>
    Private Sub CurrencyLoad(ByVal CurrencyId As Long)
        Dim ds As DataSet
        Try
            ds = ModMain.FillDatasetFromQuery("Select CurrencyId,Currency,EXCHANGE_RATE from CurrencyMaster where " &
                If(CurrencyId = 0, "BaseCurrency='Y' and Active='1'", "CurrencyId=@CurrencyId"),
                {New WovenServ.SqlParameter With {.ParameterName = "@CurrencyId", .DbType = WovenServ.DbType.Int64, .Value = CurrencyId}})
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
            txtCurrency.Text = Trim(ds.Tables(0).Rows(0).Item("Currency"))
            txtCurrency.Tag = Val(ds.Tables(0).Rows(0).Item("CurrencyId"))
            If Val(txtExRate.Text) = 0 Then txtExRate.Text = Format(Val(ds.Tables(0).Rows(0).Item("EXCHANGE_RATE")), "0.00")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Columns of the serial numbers entered for the bill's lines.
    ''' </summary>
    Private Sub Create_serial_Datatable()
        For Each ColName As String In {"ProductId", "SerialNo", "SerialDate", "ExpiryDate"}
            serialdt.Columns.Add(ColName)
        Next
    End Sub

    ''' <summary>
    ''' Makes the line columns that are worked out from the actual unit, quantity and rate
    ''' read-only.
    ''' </summary>
    Private Sub ChangeStatic()
        With GridDetails
            .Row = -1
            For Each IntCol As Integer In {COLRate, COLS_Rate, COLRateinAED, COLSalesPriRate, COLSalesSecRate, COLReceivedQunatity, COLS_ReceivedQunatity, COLAmount}
                .Col = IntCol
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            Next
        End With
    End Sub

    ''' <summary>
    ''' Decimal places of the rate cells of a row (of the whole rate columns for row 0): three when
    ''' threedigit_req_in_PI_rate is "Y", otherwise the general round-off digits.
    ''' </summary>
    Private Sub Change_Decimal(ByVal IntRow As Integer)
        With GridDetails
            .Row = If(IntRow = 0, -1, IntRow)
            For Each IntCol As Integer In {ColActRate, COLRate}
                .Col = IntCol
                .TypeNumberDecPlaces = If(threedigit_req_in_PI_rate = "Y", 3, Val(Gen_Reqd_Roundoff))
            Next
        End With
    End Sub

    ''' <summary>
    ''' The purchase and sales rate cells of a row are locked where the parameters forbid changing
    ''' them.
    ''' </summary>
    Private Sub EnableDisableSalesRate(ByVal IntRow As Integer)
        With GridDetails
            .Row = IntRow
            .Col = ColActRate : .Lock = (AllowPurPrice = "N")
            .Col = ColActSalesRate : .Lock = (AllowSalesPrice = "N")
        End With
    End Sub

    ''' <summary>
    ''' Warranty in months, e.g. 2 years and 3 months give 27.
    ''' </summary>
    Private Function GetActMonth(ByVal years As Integer, ByVal Months As Integer) As Integer
        Return years * 12 + Months
    End Function

#End Region

#Region "Previous rates"

    ''' <summary>
    ''' Shows the last four purchase bills of this supplier for the product (supplier invoice
    ''' number, date and rate) in the previous-price panels; panels without a bill are hidden.
    ''' </summary>
    Private Sub Get_Previous_InvoiceDtl(ByVal ProductId As Integer)
        Dim Panels() As Panel = {PanelInvoice1, PanelInvoice2, PanelInvoice3, PanelInvoice4}
        Dim Bills() As Label = {Labelinvoice11, Labelinvoice21, Labelinvoice31, Labelinvoice41}
        Dim Rates() As Label = {Labelinvoice13, Labelinvoice23, Labelinvoice33, Labelinvoice43}
        Dim ds As DataSet
        Try
            ds = ModMain.FillDatasetFromQuery("select top 4 H.PurInvNo,convert(varchar(10),H.PurInvDate,103) as PurInvDate,D.Act_Rate" &
                " from Elmevex_PurchaseBill_Hdr as H,Elmevex_PurchaseBill_Dtl as D where H.PurId=D.PurId" &
                " and H.Supplier_Id=@Supplier_Id and D.Product_Details_Id=@Product_Details_Id order by H.PurId desc", {
                New WovenServ.SqlParameter With {.ParameterName = "@Supplier_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxSupplierCode.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId}})
            For i As Integer = 0 To 3
                Dim Found As Boolean = ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > i
                Bills(i).Text = If(Found, Trim(ds.Tables(0).Rows(i).Item("PurInvNo")) & " / " & Trim(ds.Tables(0).Rows(i).Item("PurInvDate")), "")
                Rates(i).Text = If(Found, Format(Val(ds.Tables(0).Rows(i).Item("Act_Rate")), Gen_Roundoff_Format), "")
                Panels(i).Visible = Found
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the previous price labels and hides the four panels.
    ''' </summary>
    Private Sub Clear_InvoiceRate()
        For Each Lbl As Label In {Labelinvoice11, Labelinvoice13, Labelinvoice21, Labelinvoice23, Labelinvoice31, Labelinvoice33, Labelinvoice41, Labelinvoice43}
            Lbl.Text = ""
        Next
        PanelInvoice1.Visible = False
        PanelInvoice2.Visible = False
        PanelInvoice3.Visible = False
        PanelInvoice4.Visible = False
    End Sub

    ''' <summary>
    ''' Lists the earlier purchases of the product from every supplier, latest first, in GrdPurDtls.
    ''' </summary>
    Private Sub Get_Previous_PurchaseDtl(ByVal ProductId As Integer)
        Dim ds As DataSet
        Try
            ds = ModMain.FillDatasetFromQuery("select H.PurInvNo,convert(varchar(10),H.PurInvDate,103) as PurInvDate,C.Customer_Name,U.UOM_Description," &
                "D.Act_Qty,D.MRP_Rate,D.Discount_Percentage,D.Act_Rate from Elmevex_PurchaseBill_Hdr as H inner join Elmevex_PurchaseBill_Dtl as D on H.PurId=D.PurId" &
                " left outer join ELMEVEX_CUSTOMER_MST as C on H.Supplier_Id=C.Customer_Id left outer join ELMEVEX_UOM_MST as U on D.Act_UOM=U.UOM_Id" &
                " where D.Product_Details_Id=@Product_Details_Id and H.Company_Id=@Company_Id order by H.PurId desc", {
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId},
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)}})
            With GrdPurDtls
                .MaxRows = 0
                If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
                .MaxRows = ds.Tables(0).Rows.Count
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    With ds.Tables(0).Rows(i)
                        GrdPurDtls.SetText(COLPInvNo, i + 1, Trim(.Item("PurInvNo")))
                        GrdPurDtls.SetText(COLPInvDate, i + 1, Trim(.Item("PurInvDate")))
                        GrdPurDtls.SetText(COLPSupplier, i + 1, Trim(.Item("Customer_Name")))
                        GrdPurDtls.SetText(ColPIUOM, i + 1, Trim(.Item("UOM_Description")))
                        GrdPurDtls.SetText(COLPQty, i + 1, Format(Val(.Item("Act_Qty")), Gen_Roundoff_Format))
                        GrdPurDtls.SetText(ColPmrp, i + 1, Format(Val(.Item("MRP_Rate")), Gen_Roundoff_Format))
                        GrdPurDtls.SetText(ColPDisc, i + 1, Format(Val(.Item("Discount_Percentage")), "#0.00"))
                        GrdPurDtls.SetText(COLPRate, i + 1, Format(Val(.Item("Act_Rate")), Gen_Roundoff_Format))
                    End With
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Loads the open lines of the purchase orders in Strcond (lines already in the grid left out)
    ''' into the grid from the active row down.
    ''' </summary>
    Private Sub Retrive_New(ByVal Strcond As String)
        Dim strIds As String = ""
        Try
            With GridDetails
                For IntRow As Integer = 1 To .MaxRows
                    .Row = IntRow : .Col = COLItemCode
                    If Val(.CellTag) <> 0 Then strIds = strIds & Val(.CellTag) & ","
                Next
                If strIds <> "" Then Strcond = Strcond & " And PD.PO_Detail_Id Not in (" & Microsoft.VisualBasic.Left(strIds, strIds.Length - 1) & ")"
                DS = ModMain.FillDatasetFromProcedure("USP_PO_Retrive_PB", {New WovenServ.SqlParameter With {.ParameterName = "@Strcond", .DbType = WovenServ.DbType.String, .Value = Strcond}})
                If DS Is Nothing OrElse DS.Tables.Count = 0 OrElse DS.Tables(0).Rows.Count = 0 Then
                    MsgBox("PO Not available For This Supplier", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                Dim IntRow2 As Integer = .ActiveRow
                .MaxRows = .MaxRows + DS.Tables(0).Rows.Count
                For Each Dr As DataRow In DS.Tables(0).Rows
                    .Row = IntRow2
                    .Col = COLSel : .Text = 1
                    .Col = COLPONO : .Text = Trim(Dr.Item("PO_No")) : .CellTag = Val(Dr.Item("PO_Id"))
                    .Col = COLCategory : .Text = Trim(Dr.Item("Category_Description")) : .CellTag = Val(Dr.Item("Category_Id"))
                    .Col = COLItemCode : .Text = Trim(Dr.Item(If(ProductCodeRequired = "Y", "Product_Details_Code", "ItemCode"))) : .CellTag = Val(Dr.Item("PO_Detail_Id"))
                    .Col = COLProduct : .Text = Trim(Dr.Item("Product_Details_Description")) : .CellTag = Val(Dr.Item("Product_Details_Id"))
                    .Col = COLBrand : .Text = Trim(Dr.Item("Brand"))
                    .Col = COLHSNCode : .Text = Trim(Dr.Item("PHSNCode"))
                    .Col = COLOtherDesc : .Text = Trim(Dr.Item("OtherDesc"))
                    .Col = ColActUOM : .Text = Trim(Dr.Item("ActUOM_Description")) : .CellTag = Val(Dr.Item("Act_UOM"))
                    .Col = COLUnit : .Text = Trim(Dr.Item("UOM_Description")) : .CellTag = Val(Dr.Item("UOM_Id"))
                    .Col = COLS_Unit : .Text = Trim(Dr.Item("SUOM_Description")) : .CellTag = Val(Dr.Item("Snd_UOM"))
                    .Col = COLS_Rate : .CellTag = Val(Dr.Item("ConQty"))
                    .Col = COLOrderQunatity : .Text = Format(Val(Dr.Item("Order_Quantity")), "#0.00")
                    .Col = COLAlreadyReceivedQunatity : .Text = Format(Val(Dr.Item("BilledQty")), "#0.00")
                    .Col = ColActQuantity : .Text = Format(Val(Dr.Item("Order_Quantity")) - Val(Dr.Item("BilledQty")), "#0.00")
                    .Col = ColActRate : .Text = Format(Val(Dr.Item("Act_Rate")), If(threedigit_req_in_PI_rate = "Y", "#0.000", Gen_Roundoff_Format))
                    .Col = COLDiscountPer : .Text = Format(Val(Dr.Item("Discount_Percentage")), "#0.00")
                    .Col = COLExciseLedger : .Text = Trim(Dr.Item("ExciseLedger")) : .CellTag = Val(Dr.Item("ExciseId"))
                    .Col = COLExcisePer : .Text = Format(Val(Dr.Item("ExcisePer")), "#0.00")
                    .Col = COLGSTPer : .Text = Format(Val(Dr.Item("GSTPer")), Gen_Roundoff_Format)
                    .Col = COLCGSTLedger : .Text = Trim(Dr.Item("TaxDesc")) : .CellTag = Val(Dr.Item("TaxId"))
                    .Col = COLCGSTPer : .Text = Format(Val(Dr.Item("VAT_Percentage")), Gen_Roundoff_Format)
                    .Col = COLSGSTLedger : .Text = Trim(Dr.Item("SGSTLedger")) : .CellTag = Val(Dr.Item("SGSTId"))
                    .Col = COLSGSTPer : .Text = Format(Val(Dr.Item("SGSTPer")), Gen_Roundoff_Format)
                    .Col = COLIGSTLedger : .Text = Trim(Dr.Item("IGSTLedger")) : .CellTag = Val(Dr.Item("IGSTId"))
                    .Col = COLIGSTPer : .Text = Format(Val(Dr.Item("IGSTPer")), Gen_Roundoff_Format)
                    .Col = COLSerial : .CellTag = Trim(Dr.Item("CheckBoxSerialNo"))
                    If .CellTag <> "Y" Then .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    CalculationPrimarySec(ColActUOM, IntRow2)
                    GridCalculationRows(IntRow2)
                    IntRow2 += 1
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Spreads one edited actual cell of a line into its primary and secondary columns. The
    ''' COLS_Rate tag holds the factor between the units. When the actual unit is the primary unit,
    ''' quantity 5 at factor 12 gives 5 primary and 60 secondary and rate 120 gives 10 secondary;
    ''' otherwise the value was entered in the secondary unit. A change of unit redoes all three.
    ''' </summary>
    Private Sub CalculationPrimarySec(ByVal lngActCol As Long, ByVal lngActRow As Long)
        Dim Factor, ActVal As Double
        Dim blnPri As Boolean
        With GridDetails
            .Row = lngActRow
            .Col = ColActUOM : ActVal = Val(.CellTag)
            .Col = COLUnit : blnPri = (ActVal = Val(.CellTag))
            .Col = COLS_Rate : Factor = Val(.CellTag)
            If lngActCol = ColActUOM Or lngActCol = ColActQuantity Then
                .Col = ColActQuantity : ActVal = Val(.Text)
                .Col = COLReceivedQunatity : .Text = Format(If(blnPri, ActVal, ActVal / Factor), Gen_Roundoff_Format)
                .Col = COLS_ReceivedQunatity : .Text = Format(If(blnPri, ActVal * Factor, ActVal), Gen_Roundoff_Format)
            End If
            If lngActCol = ColActUOM Or lngActCol = ColActSalesRate Then
                .Col = ColActSalesRate : ActVal = Val(.Text)
                .Col = COLSalesPriRate : .Text = Format(If(blnPri, ActVal, ActVal * Factor), Gen_Roundoff_Format)
                .Col = COLSalesSecRate : .Text = Format(If(blnPri, ActVal / Factor, ActVal), Gen_Roundoff_Format)
            End If
            If lngActCol = ColActUOM Or lngActCol = ColActRate Then
                .Col = ColActRate : ActVal = Val(.Text)
                .Col = COLRate : .Text = Format(If(blnPri, ActVal, ActVal * Factor), Gen_Roundoff_Format)
                .Col = COLS_Rate : .Text = Format(If(blnPri, ActVal / Factor, ActVal), Gen_Roundoff_Format)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Recomputes one line (amount = actual quantity x actual rate, the discount amount from the
    ''' discount %, the rate in the exchange currency), then the bill totals.
    ''' </summary>
    Private Sub GridCalculationRows(ByVal IntActRow As Integer)
        Dim dblAmt, dblRate As Double
        With GridDetails
            .Row = IntActRow : .Col = COLSel
            If Val(.Text) <> 0 Then
                .Col = ColActRate : dblRate = Val(.Text)
                .Col = ColActQuantity : dblAmt = Val(Format(Val(.Text) * dblRate, Gen_Roundoff_Format))
                .Col = COLAmount : .Text = If(dblAmt = 0, "", Format(dblAmt, Gen_Roundoff_Format))
                .Col = COLDiscountPer
                If Val(.Text) <> 0 Then Chg_CalcDisc(IntActRow, COLDiscountPer)
                .Row = IntActRow : .Col = COLRateinAED
                .Text = Format(dblRate * Val(txtExRate.Text), Gen_Roundoff_Format)
            End If
        End With
        GridCalculation(IntActRow)
    End Sub

    ''' <summary>
    ''' Keeps a line's discount % and discount amount paired: the one not edited is worked out from
    ''' the other and the line amount, e.g. 10 % of 500 gives 50.
    ''' </summary>
    Private Sub Chg_CalcDisc(ByVal IntRow As Integer, ByVal IntCol As Integer)
        Dim dblAmt As Double
        With GridDetails
            .Row = IntRow
            .Col = COLAmount : dblAmt = Val(.Text)
            If IntCol = COLDiscAmt Then
                .Col = COLDiscAmt
                Dim dblPer As Double = If(dblAmt = 0, 0, Val(.Text) * 100 / dblAmt)
                .Col = COLDiscountPer : .Text = Format(dblPer, "#0.00")
            Else
                .Col = COLDiscountPer
                Dim dblDis As Double = dblAmt * Val(.Text) / 100
                .Col = COLDiscAmt : .Text = Format(dblDis, Gen_Roundoff_Format)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Totals every line in use into the footer: gross, discount, excise on lines with an excise
    ''' ledger, GST on lines with a tax ledger (CGST and SGST within the company's state, IGST
    ''' outside it) for local bills that are neither SEZ nor Composition, other charges and landing
    ''' cost, less the bill discount, with the round-off worked out while a new or edited bill is
    ''' open; the amounts at the exchange rate follow from these totals.
    ''' </summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        Dim dblAmt, dblTaxable, dblQty, dblTotAmt, dblTotDis, dblExc, dblCGST, dblSGST, dblIGST As Double
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
        Dim blnIntra As Boolean = gblCompDet.StateCode = Trim(txtStateCode.Text)
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                .Col = ColActQuantity : dblQty += Val(.Text)
                .Col = COLAmount : dblAmt = Val(.Text)
                dblTotAmt += dblAmt
                .Col = COLDiscAmt : dblTaxable = dblAmt - Val(.Text)
                dblTotDis += Val(.Text)
                .Col = COLExciseLedger
                If Val(.CellTag) <> 0 Then .Col = COLExcisePer : dblExc += dblTaxable * Val(.Text) / 100
                If blnGST And blnIntra Then
                    .Col = COLCGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = COLCGSTPer : dblCGST += dblTaxable * Val(.Text) / 100
                    .Col = COLSGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = COLSGSTPer : dblSGST += dblTaxable * Val(.Text) / 100
                ElseIf blnGST Then
                    .Col = COLIGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = COLIGSTPer : dblIGST += dblTaxable * Val(.Text) / 100
                End If
            Next
        End With
        dblExc = Format(dblExc, Gen_Roundoff_Format) : dblCGST = Format(dblCGST, Gen_Roundoff_Format)
        dblSGST = Format(dblSGST, Gen_Roundoff_Format) : dblIGST = Format(dblIGST, Gen_Roundoff_Format)
        Dim dblNet As Double = dblTotAmt - dblTotDis - Val(txtBillDisc.Text) + dblExc + dblCGST + dblSGST + dblIGST + Val(TxtOtherChargeAct.Text) + Val(txtLandingCost.Text)
        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked Then
                ' Rounds to a whole amount, halves up: 1234.56 gives 0.44 to add (index 0), 1234.40
                ' gives 0.40 to take off (index 1).
                Dim dblRounded As Double = Math.Round(dblNet, MidpointRounding.AwayFromZero)
                txtRoundAmt.Text = Format(Math.Abs(dblRounded - dblNet), Gen_Roundoff_Format)
                CmbRoundoff.SelectedIndex = If(dblRounded < dblNet, 1, 0)
            End If
        End If
        If CmbRoundoff.SelectedIndex = 0 Then dblNet += Val(txtRoundAmt.Text) Else dblNet -= Val(txtRoundAmt.Text)
        txtGrossAmt.Text = Format(dblTotAmt, Gen_Roundoff_Format)
        txtDiscAmt.Text = Format(dblTotDis, Gen_Roundoff_Format)
        txtExciseAmt.Text = Format(dblExc, Gen_Roundoff_Format)
        txtCGSTAmt.Text = Format(dblCGST, Gen_Roundoff_Format)
        txtSGSTAmt.Text = Format(dblSGST, Gen_Roundoff_Format)
        txtIGSTAmt.Text = Format(dblIGST, Gen_Roundoff_Format)
        txtNetAmt.Text = Format(dblNet, Gen_Roundoff_Format)
        txtTotalQty.Text = Format(dblQty, Gen_Roundoff_Format)
        txtAmtAED.Text = Format(dblTotAmt * Val(txtExRate.Text), Gen_Roundoff_Format)
        txtDiscAED.Text = Format(dblTotDis * Val(txtExRate.Text), Gen_Roundoff_Format)
        txtVatAED.Text = Format((dblCGST + dblSGST + dblIGST) * Val(txtExRate.Text), Gen_Roundoff_Format)
        txtNetAED.Text = Format(dblNet * Val(txtExRate.Text), Gen_Roundoff_Format)
    End Sub

    ''' <summary>
    ''' Sums the amounts of the other-charge rows in use into the other charges boxes.
    ''' </summary>
    Private Sub GridCalc_Other()
        Dim Total As Double = 0
        With GrdOtherCharges
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLOSel
                If Val(.Text) = 0 Then Continue For
                .Col = COLOAmount : Total += Val(.Text)
            Next
        End With
        TxtOtherCharge.Text = Format(Total, Gen_Roundoff_Format)
        TxtOtherChargeAct.Text = Format(Total, Gen_Roundoff_Format)
    End Sub

    ''' <summary>
    ''' A typed change in a line: the actual quantity, rate and discount cells redo the line and the
    ''' totals, any other cell the totals.
    ''' </summary>
    Private Sub GridDetail_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        Select Case e.col
            Case ColActQuantity, ColActRate, ColActSalesRate
                CalculationPrimarySec(e.col, e.row)
                GridCalculationRows(e.row)
            Case COLDiscountPer, COLDiscAmt
                Chg_CalcDisc(e.row, e.col)
                GridCalculation(e.row)
            Case Else
                GridCalculation(e.row)
        End Select
    End Sub

    ''' <summary>
    ''' A line ticked into or out of the bill (its check box) redoes the line and the totals.
    ''' </summary>
    Private Sub GridDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GridDetails.ButtonClicked
        GridCalculationRows(e.row)
    End Sub

    ''' <summary>
    ''' A choice made in a list cell of a line redoes the totals, as a typed change does.
    ''' </summary>
    Private Sub GridDetails_ComboSelChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_ComboSelChangeEvent) Handles GridDetails.ComboSelChange
        GridCalculation(e.row)
    End Sub

    ''' <summary>
    ''' A click on a line shows the last bills of its product from this supplier, as moving to the
    ''' line with the arrow keys does.
    ''' </summary>
    Private Sub GridDetails_ClickEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_ClickEvent) Handles GridDetails.ClickEvent
        If e.row < 1 Then Exit Sub
        With GridDetails
            .Row = e.row : .Col = COLProduct
            If Val(.CellTag) > 0 And Val(TextBoxSupplierCode.Tag) > 0 Then Get_Previous_InvoiceDtl(Val(.CellTag)) Else Clear_InvoiceRate()
        End With
    End Sub

    ''' <summary>
    ''' A double click on a cell opens its help, as F2 there does.
    ''' </summary>
    Private Sub GridDetails_DblClick(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_DblClickEvent) Handles GridDetails.DblClick
        If e.col < 1 Or e.row < 1 Then Exit Sub
        GridDetails.SetActiveCell(e.col, e.row)
        GridDetail_KeyDownEvent(sender, New AxFPUSpreadADO._DSpreadEvents_KeyDownEvent With {.keyCode = Keys.F2})
    End Sub

    Private Sub GridDetails_Advance(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_AdvanceEvent) Handles GridDetails.Advance

    End Sub

    ''' <summary>
    ''' Picks the excise (cess) ledger of the active line; a percentage already in the line seeds
    ''' the search.
    ''' </summary>
    Private Sub Excise_Help()
        Dim Cond As String = " and (tc.Company_Id =" & Val(gblCompId) & ")  and tc.TaxCat in ('Excise')"
        Dim ELMEVEXSearch As New clsGblSearch
        Dim Cust As clsGblSearch.ELMEVEX_CustomerType
        Try
            With GridDetails
                .Row = .ActiveRow
                .Col = COLExcisePer
                Cust = ELMEVEXSearch.ELMEVEX_CustomerHelp_Cess(If(Val(.Text) = 0, "", CStr(Val(.Text))), Cond, "")
                If Cust.Ret = True Then
                    .Col = COLExciseLedger
                    .Text = Trim(Cust.Customer_Name)
                    .CellTag = Val(Cust.Customer_Id)
                    .Col = COLExcisePer
                    .Text = Trim(Cust.TaxPer)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

End Class
End Namespace
