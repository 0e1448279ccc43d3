Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs SQL whose values are bound as @P0, @P1 ... (ids, sent as Int64). It reads the reply
    ''' itself rather than through ModMain, because ModMain.DS is the table that Retrive_New and
    ''' Retrive_Edit are looping over when they call the lookups below. Nothing on failure.
    ''' </summary>
    Private Function FillQuery(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataSet
        Dim Params(Values.Length - 1) As WovenServ.SqlParameter
        For i As Integer = 0 To Values.Length - 1
            Params(i) = New WovenServ.SqlParameter With {.ParameterName = "@P" & i, .DbType = WovenServ.DbType.Int64, .Value = CLng(Val(Values(i)))}
        Next
        Try
            Return GetDataSet(New WovenServ.WovenService().FillDatasetFromQuery(Sql, Params).OuterXml, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Nothing
        End Try
    End Function

    Private Function HasRows(ByVal Ds As DataSet) As Boolean
        Return Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count > 0
    End Function

    ''' <summary>
    ''' Fills the place-of-supply list (CmbState) from StateMst, as LoadState2 fills CmbState2, and
    ''' selects the company's state by name. Errors leave the list as it was.
    ''' </summary>
    Private Sub LoadState()
        Try
            Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select StateId,StateName,StateCode from StateMst order by StateName asc").OuterXml, "")
            If Not HasRows(Ds) Then Exit Sub
            CmbState.DataSource = Ds.Tables(0)
            CmbState.ValueMember = "StateId"
            CmbState.DisplayMember = "StateName"
            CmbState.Text = gblCompDet.State
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives serialdt the columns of TblSerialNoHdr, the serial-number table that
    ''' USP_Sales_Bill_Retrive_Edit returns third and Save sends back (OpType Edit: a serial of the stock is linked to the bill).
    ''' </summary>
    Private Sub Create_serial_Datatable()
        serialdt.TableName = "TblSerialNoHdr"
        For Each ColName As String In {"SerialId", "ProductId", "SerialNo", "BranchId", "Type", "SerialDate", "ExpiryDate", "Sales_Bill_Id", "OpType"}
            serialdt.Columns.Add(ColName)
        Next
    End Sub

    ''' <summary>Starts StockDt afresh with the columns GetStockValidation fills.</summary>
    Private Sub Create_Stock_Table()
        StockDt = New DataTable("StockDt")
        StockDt.Columns.Add("ProductId", GetType(Long))
        StockDt.Columns.Add("BillStock", GetType(Double))
    End Sub

    ''' <summary>Shipping details of a new bill: the goods originate from the company's country.</summary>
    Private Sub shipdtl()
        tbCountryOfOrigin.Text = Trim(gblCompDet.Country)
    End Sub

    ''' <summary>
    ''' Sets how many decimals the grid's number cells keep. 0 means the form's own setting: three
    ''' with ThreedigitsReqinSales "Y", else the company's rounding digits.
    ''' </summary>
    Private Sub Change_Decimal(ByVal Digits As Integer)
        If Digits = 0 Then Digits = IIf(ThreedigitsReqinSales = "Y", 3, Val(Gen_Reqd_Roundoff))
        GridDetails.TypeNumberDecPlaces = Digits
    End Sub

    ''' <summary>Name of a ledger (round-off, bill discount, sales account); "" when not found.</summary>
    Private Function GetRoundOffLedger(ByVal LedgerId As Object) As String
        Dim Ds As DataSet = FillQuery("select Customer_Name from ELMEVEX_CUSTOMER_MST where Customer_Id=@P0", Val(LedgerId))
        If HasRows(Ds) Then Return Trim(Ds.Tables(0).Rows(0).Item("Customer_Name"))
        Return ""
    End Function

    ''' <summary>Puts the default sales account ledger into the sales ledger box that Validate_ToSave requires.</summary>
    Private Sub GetSalesAccLedger(ByVal LedgerId As Long)
        txtSalesLedger.Text = GetRoundOffLedger(LedgerId)
        txtSalesLedger.Tag = IIf(txtSalesLedger.Text = "", "", LedgerId)
    End Sub

    ''' <summary>The net rate column shows only while the net rate box is ticked.</summary>
    Private Sub HideNetrate()
        GridDetails.Col = COLNetrate
        GridDetails.ColHidden = Not CheckBoxNetrate.Checked
    End Sub

    ''' <summary>
    ''' For users who are not special users: the MRP and purchase rate columns, which ClearText
    ''' hides from them, become static text for the whole column.
    ''' </summary>
    Private Sub ChangeStatic()
        With GridDetails
            .Row = -1
            For Each IntCol As Integer In {COLMRP, COLAct_PurchaseRate, COLPurRate, COLSec_PurchaseRate}
                .Col = IntCol
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            Next
            .Row = .ActiveRow
        End With
    End Sub

    ''' <summary>
    ''' Shows in the stock box the stock of the row's product. The stock on hand, in secondary
    ''' units, is kept in the secondary quantity tag; it is shown per primary unit (divided by
    ''' ConQty) while the row's actual unit is the primary unit.
    ''' </summary>
    Private Sub GetStockRow(ByVal IntRow As Integer)
        Dim dblStock As Double, dblConv As Double, ActUnit As Double
        With GridDetails
            .Row = IntRow
            .Col = COLSec_Qty : dblStock = Val(.CellTag)
            .Col = COLDiscountPer : dblConv = Val(.CellTag)
            .Col = COLAct_Unit : ActUnit = Val(.CellTag)
            .Col = COLPri_Unit
            If ActUnit = Val(.CellTag) And dblConv <> 0 Then dblStock = dblStock / dblConv
        End With
        TextBoxStockQty.Text = Format(dblStock, "#0.00")
    End Sub

    Private Sub Show_Stock()
        GetStockRow(GridDetails.ActiveRow)
    End Sub

    ''' <summary>
    ''' The customer's latest quotation line (QuotationId 0: of any quotation) for each product in
    ''' the comma-separated id list: units, conversion, rate, quantity, discount, excise and MRP.
    ''' </summary>
    Private Function Get_Quotation_Rate_UOM(ByVal ProductIds As String, ByVal QuotationId As Long) As DataSet
        Dim Values As New List(Of Object) From {Val(TextBoxCustomerCode.Tag), QuotationId}
        Dim Marks As New List(Of String)
        For Each Id As String In ProductIds.Split(","c)
            Marks.Add("@P" & Values.Count)
            Values.Add(Val(Id))
        Next
        Return FillQuery(" select distinct V.Product_Details_Id,QD.UOM_Id as PriUOM_Id,UOM_Description as PriUOM_Description,Snd_UOM as UOM_Id,SUOM_Description as UOM_Description," &
            "ConQty,Tax_Percentage,QD.Rate,QD.Quantity,QD.ExcisePer,QD.DisPer,QD.ExciseId,isnull(EL.Customer_Name,'') as ExciseLedger,V.MRP_Rate,isnull(QD.OtherDesc,'') as OtherDesc" &
            " from ELMEVEX_Quotation_Detail as QD left outer join ELMEVEX_Customer_Mst as EL on EL.Customer_Id=QD.ExciseId,ELMEVEX_View_Product_Details_ForAllTrans as V" &
            " where QD.Product_Details_Id=V.Product_Details_Id and QD.Quotation_Detail_Id in (select max(QD.Quotation_Detail_Id) from ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD" &
            " where QH.Quotation_Id=QD.Quotation_Id and QH.Customer_Id=@P0 and (@P1=0 or QH.Quotation_Id=@P1) and QD.Product_Details_Id in (" & String.Join(",", Marks) & ") group by QD.Product_Details_Id)", Values.ToArray)
    End Function

    ''' <summary>
    ''' Stock on hand (SQty_On_Hand, per Product_Details_Id) of the listed products in this company
    ''' and the given branch, from the stock report procedure.
    ''' </summary>
    Private Function Get_Stock2(ByVal ProductIds As String, ByVal BranchId As Long) As DataSet
        Dim StrCond As New WovenServ.SqlParameter With {.ParameterName = "@StrCond", .DbType = WovenServ.DbType.String}
        Dim StrHaving As New WovenServ.SqlParameter With {.ParameterName = "@StrHaving", .DbType = WovenServ.DbType.String, .Value = ""}
        Try
            StrCond.Value = " and PDM.Product_Details_Id in (" & Get_IdList(ProductIds) & ") and INO.CompanyId = " & Val(gblCompId) & " and INO.BranchId = " & Val(BranchId)
            Return GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Stock_Details_For_AllItemsMaster_Report", {StrCond, StrHaving}).OuterXml, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Nothing
        End Try
    End Function

    ''' <summary>The product's process rate from the product master; 0 when it has none.</summary>
    Private Function Get_Process_Rate(ByVal ProductId As Long) As Double
        Dim Ds As DataSet = FillQuery("select isnull(ProcessRate,0) as ProcessRate from ELMEVEX_View_Product_Details_Master where Product_Details_Id=@P0", ProductId)
        If HasRows(Ds) Then Return Val(Ds.Tables(0).Rows(0).Item("ProcessRate"))
        Return 0
    End Function

    ''' <summary>The product's primary and secondary unit ids as "UOM_Id,Snd_UOM"; "" when not found.</summary>
    Private Function Get_Product_UOM(ByVal ProductId As Long) As String
        Dim Ds As DataSet = FillQuery(" Select distinct UOM_Id,Snd_UOM from elmevex_Product_Details_Mst where Product_Details_Id=@P0", ProductId)
        If HasRows(Ds) Then Return Val(Ds.Tables(0).Rows(0).Item("UOM_Id")) & "," & Val(Ds.Tables(0).Rows(0).Item("Snd_UOM"))
        Return ""
    End Function

    ''' <summary>
    ''' Keeps a row's actual, primary and secondary quantity and rate in step; ConQty (the discount
    ''' tag) is the number of secondary units in a primary unit. After a primary or secondary cell
    ''' was edited (Calc_Rate_Qty has matched the other pair), the actual cells take the pair of the
    ''' row's actual unit. Otherwise the actual quantity and rate are spread onto both pairs.
    ''' </summary>
    Private Sub ConvertPri_Sec_Values(ByVal IntActRow As Integer)
        Dim dblConv, dblQty, dblRate, ActUnit As Double, blnPri As Boolean
        With GridDetails
            .Row = IntActRow
            .Col = COLDiscountPer : dblConv = Val(.CellTag)
            .Col = COLAct_Unit : ActUnit = Val(.CellTag)
            .Col = COLPri_Unit : blnPri = (ActUnit = Val(.CellTag))
            If .ActiveCol = COLPri_Qty Or .ActiveCol = COLPri_Rate Or .ActiveCol = COLSec_Qty Or .ActiveCol = COLSec_Rate Then
                .Col = IIf(blnPri, COLPri_Qty, COLSec_Qty) : dblQty = Val(.Text)
                .Col = IIf(blnPri, COLPri_Rate, COLSec_Rate) : dblRate = Val(.Text)
                .Col = COLAct_Qty : .Text = dblQty
                .Col = COLAct_Rate : .Text = dblRate
                Exit Sub
            End If
            .Col = COLAct_Qty : dblQty = Val(.Text)
            .Col = COLAct_Rate : dblRate = Val(.Text)
            If blnPri Then
                .Col = COLPri_Qty : .Text = dblQty
                .Col = COLPri_Rate : .Text = dblRate
                .Col = COLSec_Qty : .Text = Val(Format(dblQty * dblConv, Gen_Roundoff_Format))
                .Col = COLSec_Rate : .Text = Val(Format(dblRate / dblConv, Gen_Roundoff_Format))
            Else
                .Col = COLSec_Qty : .Text = dblQty
                .Col = COLSec_Rate : .Text = dblRate
                .Col = COLPri_Qty : .Text = Val(Format(dblQty / dblConv, Gen_Roundoff_Format))
                .Col = COLPri_Rate : .Text = Val(Format(dblRate * dblConv, Gen_Roundoff_Format))
            End If
        End With
    End Sub

    ''' <summary>After the actual unit changed: the actual quantity and rate take the row's values in that unit.</summary>
    Private Sub ConvertPri_Sec_Values_UOM(ByVal IntActRow As Integer)
        Dim dblQty, dblRate, ActUnit As Double, blnPri As Boolean
        With GridDetails
            .Row = IntActRow
            .Col = COLAct_Unit : ActUnit = Val(.CellTag)
            .Col = COLPri_Unit : blnPri = (ActUnit = Val(.CellTag))
            .Col = IIf(blnPri, COLPri_Qty, COLSec_Qty) : dblQty = Val(.Text)
            .Col = IIf(blnPri, COLPri_Rate, COLSec_Rate) : dblRate = Val(.Text)
            .Col = COLAct_Qty : .Text = dblQty
            .Col = COLAct_Rate : .Text = dblRate
        End With
    End Sub

    ''' <summary>Recalculates every line, then the bill totals.</summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        For IntRow As Integer = 1 To GridDetails.MaxRows
            GridCalculationRows(IntRow)
        Next
        TotalCallAmt(IntActRow)
    End Sub

    ''' <summary>
    ''' Adds a blank line at lngActRow, moving that row and those below it down (blnAdd True), or
    ''' deletes the active line (False). Only while a bill is being entered.
    ''' </summary>
    Private Sub RowsManipulate(ByVal lngActRow As Long, Optional ByVal blnAdd As Boolean = True)
        If Optype = "" Then Exit Sub
        With GridDetails
            If blnAdd = False Then
                Delete_Row(.ActiveRow, GridDetails, COLSno)
                .MaxRows = .MaxRows - 1
            Else
                .MaxRows = .MaxRows + 1
                .InsertRows(lngActRow, 1)
            End If
            .Row = lngActRow
        End With
    End Sub

    ''' <summary>Sum over all lines of Cal_CSTVATPercentageRows.</summary>
    Public Function Cal_CSTVATPercentage(ByVal Grddetails As Object, ByVal LCol As Long, ByVal AmountCol As Long, ByVal DisAmountCol As Long, ByVal ExciseAmountCol As Long) As Double
        For I As Integer = 1 To Grddetails.MaxRows
            Cal_CSTVATPercentage += Cal_CSTVATPercentageRows(I, Grddetails, LCol, AmountCol, DisAmountCol, ExciseAmountCol)
        Next
    End Function

    ''' <summary>
    ''' Shows the customer's last four sales bills for the product (bill number and date, rate) in
    ''' the previous-rate panels; panels without a bill are hidden.
    ''' </summary>
    Private Sub Get_Previous_InvoiceDtl(ByVal ProductId As Long)
        Dim Panels() As Panel = {PanelInvoice1, PanelInvoice2, PanelInvoice3, PanelInvoice4}
        Dim Bills() As Label = {Labelinvoice11, Labelinvoice21, Labelinvoice31, Labelinvoice41}
        Dim Rates() As Label = {Labelinvoice13, Labelinvoice23, Labelinvoice33, Labelinvoice43}
        Dim Ds As DataSet = FillQuery("select top 4 H.Sales_Bill_No,convert(varchar(10),H.Sales_Bill_Date,103) as Sales_Bill_Date,D.Act_Rate" &
            " from ELMEVEX_Sales_Bill_Header as H,ELMEVEX_Sales_Bill_Detail as D where H.Sales_Bill_Id=D.Sales_Bill_Id" &
            " and H.Customer_Id=@P0 and D.Product_Details_Id=@P1 order by H.Sales_Bill_Id desc", Val(TextBoxCustomerName.Tag), ProductId)
        For i As Integer = 0 To 3
            Dim Found As Boolean = HasRows(Ds) AndAlso Ds.Tables(0).Rows.Count > i
            Bills(i).Text = If(Found, Trim(Ds.Tables(0).Rows(i).Item("Sales_Bill_No")) & " / " & Trim(Ds.Tables(0).Rows(i).Item("Sales_Bill_Date")), "")
            Rates(i).Text = If(Found, Format(Val(Ds.Tables(0).Rows(i).Item("Act_Rate")), Gen_Roundoff_Format), "")
            Panels(i).Visible = Found
        Next
    End Sub

    ''' <summary>
    ''' Clears the lines that came from the source document (order, chellan or proforma, by the
    ''' invoice type) whose number is transNo, after Duplicate_Validation found it open elsewhere.
    ''' </summary>
    Private Sub Duplicate_Validate_Clear(ByVal transNo)
        Dim SrcCol As Integer = COLOrderNo
        If ComboBoxInvoice.SelectedIndex = 2 Then SrcCol = COLCustDCNo
        If ComboBoxInvoice.SelectedIndex = 3 Then SrcCol = COLPINo
        With GridDetails
            For intCnt As Integer = 1 To .MaxRows
                .Row = intCnt
                .Col = COLSno
                If Val(.Value) <> 0 Then
                    .Col = SrcCol
                    If Trim(.Text) = Trim(transNo) Then
                        For intCol As Integer = 1 To .MaxCols
                            .Col = intCol
                            .Text = ""
                            .CellTag = ""
                        Next
                        getId = ""
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Picks approved, open sales orders of this customer with quantity still to bill, of the
    ''' bill's local or export kind, and loads their lines from the active row (grid_help_ret).
    ''' </summary>
    Private Sub OrderNo_Help_Grid()
        Dim StrFilter As String
        Dim objHelp As New clsGblSearch
        Dim selGrp As clsGblSearch.ELMEVEX_OrderTypeMulti
        Try
            StrFilter = " And PH.Company_Id = " & Val(gblCompDet.CompanyId) & " and PH.CBranch_Id = " & Val(gblBranchId)
            If Val(TextBoxCustomerName.Tag) > 0 Then StrFilter = StrFilter & " And PH.Customer_Id = " & Val(TextBoxCustomerName.Tag)
            StrFilter = StrFilter & " and PH.Closed='N' and PH.APPROVED='Y' and PriOrder_Quantity>update_sales_bill_qty"
            StrFilter = StrFilter & IIf(RbtLocal.Checked, " and So_TransType = 'Local'", " and So_TransType = 'Export'")
            GridDetails.Row = GridDetails.ActiveRow
            GridDetails.Col = COLOrderNo
            selGrp = objHelp.ELMEVEX_DC_Order_NoHelp_Multi(Trim(GridDetails.Text), StrFilter)
            If selGrp.Ret = False Then Exit Sub
            grid_help_ret(" PH.Order_Id in (" & String.Join(",", selGrp.Order_Id) & ")")
            getId = ""
            For IntRow As Integer = 1 To GridDetails.MaxRows
                GridDetails.Row = IntRow : GridDetails.Col = COLOrderNo
                If Val(GridDetails.CellTag) <> 0 And InStr("," & getId & ",", "," & Val(GridDetails.CellTag) & ",") = 0 Then getId = getId & IIf(getId = "", "", ",") & Val(GridDetails.CellTag)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Picks lines of this customer's proforma invoices (of the bill's local or export kind) and
    ''' writes them from the active row on: proforma number and id, the proforma line (the ordered
    ''' quantity's tag, which the save keeps as PI_Detail_Id), product, units, quantity and
    ''' rate in the line's unit, discount, excise, GST with its ledgers from the tax ledger file,
    ''' MRP, purchase rates and stock; then recalculates the bill.
    ''' </summary>
    Private Sub PINo_Help()
        Dim objHelp As New clsGblSearch
        Dim PIHelp As clsGblSearch.ELMEVEX_PITypeMutli
        Dim StrCond As String = " and QH.Customer_Id = " & Val(TextBoxCustomerName.Tag) & " and QH.Company_Id = " & Val(gblCompDet.CompanyId)
        StrCond = StrCond & IIf(RbtExport.Checked, " and QH.QuoType='Export'", " and QH.QuoType='Local'")
        Try
            GridDetails.Row = GridDetails.ActiveRow
            GridDetails.Col = COLPINo
            PIHelp = objHelp.ELMEVEX_GetFromPIMultihelpZ(Trim(GridDetails.Text), StrCond)
            If PIHelp.Ret = False Then Exit Sub
            Dim DsTax As New DataSet
            DsTax.ReadXml(System.Windows.Forms.Application.StartupPath & "\Taxledgetdetails.Xml")
            Dim StockDs As DataSet = Get_Stock2(String.Join(",", PIHelp.Product_Details_Id), gblBranchId)
            Dim RateFormat As String = IIf(ThreedigitsReqinSales = "Y", "#0.000", Gen_Roundoff_Format)
            With GridDetails
                Dim i As Integer = .ActiveRow
                .MaxRows = .MaxRows + PIHelp.Product_Details_Id.Length
                ' A tax share goes into its percent cell; its ledger comes from the file by rate and category.
                Dim SetTax = Sub(PerCol As Integer, DescCol As Integer, Per As Double, TaxCat As String)
                                 .Col = PerCol : .Text = Format(Per, Gen_Roundoff_Format)
                                 If Per = 0 Then Exit Sub
                                 Dim TaxRows() As DataRow = DsTax.Tables(0).Select(" TaxPer ='" & CSng(Per) & "' AND TaxCat = '" & TaxCat & "' ")
                                 If TaxRows.Length = 0 Then MsgBox("Records Not Found", MsgBoxStyle.Critical) : Exit Sub
                                 .Col = DescCol : .Text = Trim(TaxRows(0)("Customer_Name")) : .CellTag = Val(TaxRows(0)("Customer_Id"))
                             End Sub
                For n As Integer = 0 To PIHelp.Product_Details_Id.Length - 1
                    .Row = i
                    .Col = COLSno : .Text = 1
                    .Col = COLPINo : .Text = PIHelp.Quotationno(n) : .CellTag = PIHelp.Quotation_Id(n)
                    .Col = COLCategory : .Text = Trim(PIHelp.Category_Description(n)) : .CellTag = PIHelp.Category_Id(n)
                    .Col = COLItemCode : .Text = IIf(ProductCodeRequired = "Y", PIHelp.Product_Details_Code(n), Trim(PIHelp.ItemCode(n)))
                    .Col = COLDesc : .Text = Trim(PIHelp.Product_Details_Description(n)) : .CellTag = PIHelp.Product_Details_Id(n)
                    .Col = COLHSNCode : .Text = Trim(PIHelp.P_HsnCode(n))
                    .Col = COLOtherDesc : .Text = Trim(PIHelp.OtherDesc(n))
                    .Col = COLAct_Unit : .Text = Trim(PIHelp.Act_UOMDes(n)) : .CellTag = PIHelp.Act_UOMId(n)
                    .Col = COLPri_Unit : .Text = Trim(PIHelp.UOM_Description(n)) : .CellTag = PIHelp.UOM_Id(n)
                    .Col = COLSec_Unit : .Text = Trim(PIHelp.SUOM_Description(n)) : .CellTag = PIHelp.Snd_UOM(n)
                    .Col = COLMRP : .Text = Format(IIf(MrpFromProduct = "Y", PIHelp.ProductMRP(n), PIHelp.mrpRate(n)), "#0.00")
                    .Col = COLOrderedQty : .CellTag = PIHelp.Quotation_Detail_Id(n)
                    .Col = COLAct_Qty : .Text = PIHelp.Quotation_Qty(n)
                    .Col = COLAct_Rate : .Text = Format(PIHelp.Quotation_Rate(n), RateFormat)
                    .Col = COLNetrate : .Text = Format(PIHelp.Quotation_Rate(n) * (100 + PIHelp.Tax_Percentage(n)) / 100, RateFormat)
                    .Col = ColProductSalesRate : .Text = Format(PIHelp.Sales_Rate(n), RateFormat)
                    .Col = COLPurRate : .Text = PIHelp.Purchase_Rate(n)
                    .Col = COLSec_PurchaseRate : .Text = PIHelp.Sec_Purchase_Rate(n)
                    .Col = COLAct_PurchaseRate : .Text = IIf(PIHelp.Act_UOMId(n) = PIHelp.UOM_Id(n), PIHelp.Purchase_Rate(n), PIHelp.Sec_Purchase_Rate(n))
                    .Col = COLDiscountPer : .Text = PIHelp.DisPer(n) : .CellTag = PIHelp.ConQty(n)
                    .Col = COLDiscAmt : .Text = Format(PIHelp.DisAmt(n), Gen_Roundoff_Format)
                    .Col = COLExciseLedger : .Text = Trim(PIHelp.DutyLedger(n)) : .CellTag = PIHelp.ExciseId(n)
                    .Col = COLExcisePer : .Text = PIHelp.DutyPer(n)
                    .Col = COLGSTPer : .Text = Format(PIHelp.Tax_Percentage(n), Gen_Roundoff_Format)
                    SetTax(COLCGSTPer, COLCGSTDesc, PIHelp.Tax_Percentage(n) / 2, "CGST")
                    SetTax(COLSGSTPer, COLSGSTDesc, PIHelp.Tax_Percentage(n) / 2, "SGST")
                    SetTax(COLIGSTPer, COLIGSTDesc, PIHelp.Tax_Percentage(n), "IGST")
                    .Col = COLSerial : .CellTag = Trim(PIHelp.CheckBoxSerialNo(n))
                    If .CellTag = "N" Then .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    If HasRows(StockDs) Then
                        Dim StockRows() As DataRow = StockDs.Tables(0).Select("Product_Details_Id='" & PIHelp.Product_Details_Id(n) & "'")
                        If StockRows.Length <> 0 Then .Col = COLSec_Qty : .CellTag = Val(StockRows(0)("SQty_On_Hand"))
                    End If
                    i = i + 1
                Next
                getId = ""
                For IntRow As Integer = 1 To .MaxRows
                    .Row = IntRow : .Col = COLPINo
                    If Val(.CellTag) <> 0 And InStr("," & getId & ",", "," & Val(.CellTag) & ",") = 0 Then getId = getId & IIf(getId = "", "", ",") & Val(.CellTag)
                Next
            End With
            GridCalculation(GridDetails.ActiveRow)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the company branch the goods are dispatched from and puts its city, state and
    ''' pincode into the dispatch fields, as GetCmpDispatchDtl does from the company record.
    ''' </summary>
    Private Sub CompanyBranch_Help()
        Dim objHelp As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_CompanyBranchType
        Try
            Ret = objHelp.ELMEVEX_CompanyBranchTypeHelp("", " And TCM.Company_Id= " & Val(gblCompId))
            If Ret.Ret = True Then
                CmbCity.Text = Trim(Ret.City)
                CmbState2.Text = Trim(Ret.State)
                txtEbPincode.Text = Trim(Ret.Zip_Code)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Validates, then sends header, lines, other charges and serial numbers to the service in one
    ''' call. A non-zero reply is the saved bill's id; anything else is shown as the error. After a
    ''' save the bill can be printed and the form is reset.
    ''' </summary>
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        If validate_EinvEwb() = False Then Exit Function
        If Validate_Credit_Limit() = False Then Exit Function
        If Duplicate_Validation() = False Then Exit Function
        If Update_Visible = False Then
            If MsgBox("Do You Want to Save ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Function
        End If
        GridCalculation(1)
        If Optype = "New" And Val(TextboxBillNo.Text) = 0 Then Get_LastBillNo()
        Dim MyDataSet As New DataSet
        Dim Dt As DataTable, row As DataRow
        Dim BillId As Long = IIf(Optype = "New", 0, Val(TextboxBillNo.Tag))
        Dim NewTable = Function(Name As String, Cols As String) As DataTable
                           Dim T As New DataTable(Name)
                           For Each C As String In Cols.Split(","c)
                               T.Columns.Add(C)
                           Next
                           MyDataSet.Tables.Add(T)
                           Return T
                       End Function

        Dt = NewTable("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id,Sales_Bill_No,Prefix,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,CBranch_Id,Customer_Id,Branch_Id,Department," &
            "Order_Reference_No,Order_Reference_Date,Order_Id,SalesInvoice,InvoiceType,Total_Amount,Discount_Amount,VAT_Amount,SGSTAmt,IGSTAmt,CST_Amount,SalesExciseAmt,Net_Amount," &
            "Remarks,Consignee_Id,CurrencyId,EXCHANGE_RATE,SalesManId,Commission,Warehouse_Id,Bank_Id,paymentTerms,DiscId,BillDisc,Address1,Address2,PoBox,City,Country,Phone,Email,WalkIN," &
            "RoundOffId,RoundOff,RoundOffAmt,Round_off_status,PayMode,Paydetails,SCPerson,SCContactNo,OrderedBy,DispatchedBy,APPROVED,ApprovedDate,ApprovedBy,AccLedgerId,IGSTApplicable," &
            "StateId,StateCode,ContainerNo,SealNo,Weight,CountryOfOrigin,Distance,Cancellation," &
            "Created_By,Created_On,Modified_By,Modified_On,OpType")
        row = Dt.NewRow
        row("Sales_Bill_Id") = BillId
        row("Sales_Bill_No") = IIf(Val(TextboxBillNo.Text) <> 0, Val(TextboxBillNo.Text), LastBillno + 1)
        row("Prefix") = Prefix
        row("Sales_Bill_Date") = DtToYMD(DateTimePickerBillDate.Value)
        row("Type") = InvoiceType
        row("Fiscal_Year") = gblFiscalYear
        row("Company_Id") = Val(gblCompDet.CompanyId)
        row("CBranch_Id") = Val(gblBranchId)
        row("Customer_Id") = Val(TextBoxCustomerName.Tag)
        row("Branch_Id") = Val(TextBoxBranch.Tag)
        row("Department") = Trim(TextBoxDepart.Text)
        row("Order_Reference_No") = Trim(txtOrderNo.Text)
        row("Order_Reference_Date") = DtToYMD(DateTimePickerRefDate.Value)
        row("Order_Id") = Val(txtOrderNo.Tag)
        ' The stored codes are the ones Retrive_Edit maps back to the combo's items.
        row("SalesInvoice") = Replace(Replace(ComboBoxInvoice.Text, "From Delivery Challan", "From DN"), "From Proforma Invoice", "From PI")
        row("InvoiceType") = IIf(RbtExport.Checked, "E", "L")
        row("Total_Amount") = Val(TextBoxTotalAmount.Text)
        row("Discount_Amount") = Val(TextBoxDiscount.Text)
        row("VAT_Amount") = Val(txtCGSTAmt.Text)
        row("SGSTAmt") = Val(txtSGSTAmt.Text)
        row("IGSTAmt") = Val(txtIGSTAmt.Text)
        row("CST_Amount") = Val(TextBoxCSTAmount.Text)
        row("SalesExciseAmt") = Val(txtExcise.Text)
        row("Net_Amount") = Val(TextBoxNetAmount.Text)
        row("Remarks") = Trim(TextBoxRemarks.Text)
        row("Consignee_Id") = Val(TextBoxDeliveryToName.Tag)
        row("CurrencyId") = Val(txtCurrency.Tag)
        row("EXCHANGE_RATE") = Val(txtExRate.Text)
        row("SalesManId") = Val(txtSalesMan.Tag)
        row("Commission") = Val(txtCommission.Text)
        row("Warehouse_Id") = Val(TxtWarehouse.Tag)
        row("Bank_Id") = Val(TxtBank.Tag)
        row("paymentTerms") = Trim(TextBoxPaymentTerms.Text)
        row("DiscId") = Val(lblBillDisc.Tag)
        row("BillDisc") = Val(txtBillDisc.Text)
        row("Address1") = Trim(txtAddress.Text)
        row("Address2") = Trim(txtAddresstwo.Text)
        row("PoBox") = Trim(txtPobox.Text)
        row("City") = Trim(txtCity.Text)
        row("Country") = Trim(txtCountry.Text)
        row("Phone") = Trim(txtPhone.Text)
        row("Email") = Trim(txtEmail.Text)
        row("WalkIN") = IIf(ChkBxWalkin.Checked, "Y", "N")
        row("RoundOffId") = Val(lblRoundOff.Tag)
        row("RoundOff") = Trim(cmbRoundOff.Text)
        row("RoundOffAmt") = Val(txtRoundOff.Text)
        row("Round_off_status") = IIf(CheckBoxRoundoff.Checked, "Y", "N")
        row("PayMode") = Trim(ComboBoxPayMode.Text)
        row("Paydetails") = IIf(TxtPaymentDetails.Visible, Trim(TxtPaymentDetails.Text), "")
        row("SCPerson") = Trim(txtContactPerson.Text)
        row("SCContactNo") = Trim(txtContactNo.Text)
        row("OrderedBy") = Trim(txtOrderedBy.Text)
        row("DispatchedBy") = Trim(txtDispatchedBy.Text)
        row("APPROVED") = IIf(ChckApproval.Checked, "Y", "N")
        row("ApprovedDate") = IIf(ChckApproval.Checked, DtToYMD(Today), "19000101")
        row("ApprovedBy") = IIf(ChckApproval.Checked, gblUserId, 0)
        row("AccLedgerId") = Val(txtSalesLedger.Tag)
        row("IGSTApplicable") = IIf(ChckboxIgstapplicable.Checked, "Y", "N")
        row("StateId") = Val(CmbState.SelectedValue)
        row("StateCode") = Trim(txtStateCode.Text)
        row("ContainerNo") = Trim(tbContainerNo.Text)
        row("SealNo") = Trim(tbSealNo.Text)
        row("Weight") = Trim(tbWeight.Text)
        row("CountryOfOrigin") = Trim(tbCountryOfOrigin.Text)
        row("Distance") = Val(txtboxdistance.Text)
        row("Cancellation") = "N"
        row("Created_By") = gblUserId
        row("Created_On") = DtToYMD(Today)
        row("Modified_By") = gblUserId
        row("Modified_On") = DtToYMD(Today)
        row("OpType") = Trim(Optype)
        Dt.Rows.Add(row)

        ' The bill's e-way transport details (one row, its id filled from the header's for a new bill; Edit updates or adds it).
        Dt = NewTable("EwbDtls", "Sales_Bill_Id,TransId,TransName,TransMode,Distance,TransDocNo,TransDocDt,VehNo,VehType,OpType")
        row = Dt.NewRow
        row("Sales_Bill_Id") = BillId
        row("TransId") = Trim(txtboxtransid.Text)
        row("TransName") = Trim(txtboxtransname.Text)
        row("TransMode") = txtboxtransmode.SelectedIndex
        row("Distance") = Val(txtboxdistance.Text)
        row("TransDocNo") = Trim(txtboxdocno.Text)
        row("TransDocDt") = DtToYMD(Dtptrans.Value)
        row("VehNo") = Trim(txtboxvehicleno.Text)
        row("VehType") = IIf(txtboxvehicletype.SelectedIndex > 0, Strings.Left(txtboxvehicletype.Text, 1), "")
        row("OpType") = "Edit"
        Dt.Rows.Add(row)

        ' GST as TotalCallAmt counts it: CGST and SGST within the company's state, IGST outside it or
        ' for SEZ with IGST ticked, none for SEZ, Composition or a sales ledger percentage.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition" And Val(txtSalesLedgerPer.Text) = 0
        Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)
        Dim blnIGST As Boolean = (blnGST And Not blnIntra) Or (ChckboxIgstapplicable.Checked And Trim(txtRegType.Text) = "SEZ")
        Dt = NewTable("ELMEVEX_Sales_Bill_Detail", "Sales_Bill_Id,Product_Details_Id,Category_Id,UOM_Id,Pri_UomId,Act_UOM,Quantity,Rate,Pri_Qty,Pri_Rate,Act_Qty,Act_Rate,NetRate," &
            "Purchase_Rate,Act_PurchaseRate,MRP_Rate,Sales_Rate,CST_Percentage,GSTPer,VAT_Percentage,TaxId,SGSTPer,SGSTId,IGSTPer,IGSTId,Discount_Percentage,SalesDiscAmt," &
            "SalesExciseId,SalesExcisePer,ConQty,Amount,ProcRate,ProcRateinAED,OtherDesc,Delivery_Chellan_Id,Delivery_Chellan_Detail_Id,Order_Id,Order_Dtl_ID,SO_Dtl_Id,PIId,PI_Detail_Id,OpType")
        With GridDetails
            Dim Cell = Function(IntCol As Integer) As String
                           .Col = IntCol
                           Return .Text
                       End Function
            Dim CTag = Function(IntCol As Integer) As String
                           .Col = IntCol
                           Return .CellTag
                       End Function
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow
                .Col = COLSno
                If Val(.Value) = 0 Then Continue For
                row = Dt.NewRow
                row("Sales_Bill_Id") = BillId
                row("Product_Details_Id") = Val(CTag(COLDesc))
                row("Category_Id") = Val(CTag(COLCategory))
                row("UOM_Id") = Val(CTag(COLSec_Unit))
                row("Pri_UomId") = Val(CTag(COLPri_Unit))
                row("Act_UOM") = Val(CTag(COLAct_Unit))
                row("Quantity") = Val(Cell(COLSec_Qty))
                row("Rate") = Val(Cell(COLSec_Rate))
                row("Pri_Qty") = Val(Cell(COLPri_Qty))
                row("Pri_Rate") = Val(Cell(COLPri_Rate))
                row("Act_Qty") = Val(Cell(COLAct_Qty))
                row("Act_Rate") = Val(Cell(COLAct_Rate))
                row("NetRate") = Val(Cell(COLNetrate))
                row("Purchase_Rate") = Val(Cell(COLPurRate))
                row("Act_PurchaseRate") = Val(Cell(COLAct_PurchaseRate))
                row("MRP_Rate") = Val(Cell(COLMRP))
                row("Sales_Rate") = Val(Cell(ColProductSalesRate))
                row("CST_Percentage") = Val(Cell(COLCSTPer))
                row("GSTPer") = Val(Cell(COLGSTPer))
                row("VAT_Percentage") = IIf(blnIntra, Val(Cell(COLCGSTPer)), 0)
                row("TaxId") = IIf(blnIntra, Val(CTag(COLCGSTDesc)), 0)
                row("SGSTPer") = IIf(blnIntra, Val(Cell(COLSGSTPer)), 0)
                row("SGSTId") = IIf(blnIntra, Val(CTag(COLSGSTDesc)), 0)
                row("IGSTPer") = IIf(blnIGST, Val(Cell(COLIGSTPer)), 0)
                row("IGSTId") = IIf(blnIGST, Val(CTag(COLIGSTDesc)), 0)
                row("Discount_Percentage") = Val(Cell(COLDiscountPer))
                row("SalesDiscAmt") = Val(Cell(COLDiscAmt))
                row("SalesExciseId") = Val(CTag(COLExciseLedger))
                row("SalesExcisePer") = Val(Cell(COLExcisePer))
                row("ConQty") = Val(CTag(COLDiscountPer))
                row("Amount") = Val(Cell(COLAmount))
                row("ProcRate") = Val(Cell(COLProcessRate))
                row("ProcRateinAED") = Val(Cell(COLProcessRateinAED))
                row("OtherDesc") = Trim(Cell(COLOtherDesc))
                row("Delivery_Chellan_Id") = Val(CTag(COLCustDCNo))
                row("Delivery_Chellan_Detail_Id") = Val(CTag(COLVouRef))
                row("Order_Id") = Val(CTag(COLOrderNo))
                row("Order_Dtl_ID") = Val(CTag(COLOtherDesc))
                row("PIId") = Val(CTag(COLPINo))
                ' The ordered quantity tag holds the order line id for bills from an order, else the proforma line id.
                row("SO_Dtl_Id") = IIf(ComboBoxInvoice.SelectedIndex = 1, Val(CTag(COLOrderedQty)), 0)
                row("PI_Detail_Id") = IIf(ComboBoxInvoice.SelectedIndex = 1, 0, Val(CTag(COLOrderedQty)))
                row("OpType") = Trim(Optype)
                Dt.Rows.Add(row)
            Next
        End With

        Dt = NewTable("ELMEVEX_Sales_Bill_OtherCharges", "Sales_Bill_Id,LedgerId,Amount,OpType")
        With GrdOtherCharges
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow
                .Col = COLOSel
                If Val(.Value) = 0 Then Continue For
                row = Dt.NewRow
                row("Sales_Bill_Id") = BillId
                .Col = COLLedger : row("LedgerId") = Val(.CellTag)
                .Col = COLOAmount : row("Amount") = Val(.Text)
                row("OpType") = Trim(Optype)
                Dt.Rows.Add(row)
            Next
        End With
        If serialdt IsNot Nothing AndAlso serialdt.Rows.Count > 0 Then MyDataSet.Tables.Add(serialdt.Copy)

        Dim strXMLString As String
        Me.Cursor = Cursors.WaitCursor
        Try
            strXMLString = New WovenServ.WovenService().SalesBillSave(GetXMLDoc(MyDataSet))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        Me.Cursor = Cursors.Default
        If Val(strXMLString) = 0 Then
            MsgBox(strXMLString, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
        If Optype = "New" Then TextboxBillNo.Tag = Val(strXMLString)
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
            RDLC_CSTPrint(Val(TextboxBillNo.Tag))
        End If
        Init()
    End Function

End Class
End Namespace
