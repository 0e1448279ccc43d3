' Handles the lookup key for one cell of the purchase bill grid. Depending on the column, it opens
' a clsGblSearch search with an extra filter string built from the form's state, then writes the
' picks back into GridDetails. The order and receipt columns load whole sets of lines through
' Retrive_New or Retrive_Edit_new and also set the bill's header fields. The item code and product
' columns write each picked product into the active row and the rows below it, matching GST
' ledgers against the first table of an XML file read at the start of every call. Form state
' shared with the rest of the class steers both the checks and the filters: the currency and
' supplier tags, the exchange rate, and the WithInv, DupProduct and Optype flags. Every grid read
' or write goes through the grid's current Row and Col, so each step sets them first, and the
' recalculation routines run after the grid is filled.
Imports System.Data.OleDb
Imports System.Object
Imports Newtonsoft.Json

Namespace ELMEVEX
Partial Public Class FormPurchaseBillNew
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Opens the lookup for the grid cell at lngActCol and lngActRow and writes the chosen records
    ''' back into the grid. UOM carries the key flag. For column 10, "F1" lists every unit. Column
    ''' 28 runs only when it is "F2".
    ''' </summary>
    Private Sub GridHelp(ByVal lngActCol As Long, ByVal lngActRow As Long, ByVal UOM As String, Optional ByVal KeyType As String = "F2")
        ' Starts empty, so the first fragment appended becomes the start of the filter. Cases 3
        ' and 10 clear it again before building their own.
        Dim SQLRead As String = ""
        ' Gathers the ids already on the grid as a comma list with a trailing comma. The comma is
        ' cut off before the list goes into a "not in" clause. Only one case runs per call, so the
        ' list starts empty each time.
        Dim strProductDetailsId As String = ""
        ' Used only by the replace path of case 6. It holds the active row's product id, converted
        ' to text, and is compared as a number later on.
        Dim CompCode As String = ""
        Dim M_ProductId As Long
        ' The file's first table maps a rate (TaxPer) and a tax kind (TaxCat: CGST, SGST, IGST) to
        ' the ledger's Customer_Name and Customer_Id. These fill the GST ledger columns.
        Dim filePath As String = String.Concat(System.Windows.Forms.Application.StartupPath, "\Taxledgetdetails.Xml")
        ' Filled by ReadXml below. Only Tables(0) is queried, and only by the GST ledger lookups
        ' in cases 5 and 6.
        Dim ds As New DataSet
        ' Row counter shared by the duplicate-filter loops of cases 5 and 6, each of which walks
        ' rows 1 to MaxRows.
        Dim RowsCcnt As Integer

        ' The file is read on every call, before any check, so a missing file raises an exception
        ' even for columns that never use it.
        ds.ReadXml(filePath)

        ' Every lookup needs a currency. The purchase order and product lookups also need a
        ' nonzero exchange rate, because prices are divided by it.
        If Val(txtCurrency.Tag) = 0 Then
            ' This test comes before the Select Case, so every column is blocked until
            ' txtCurrency.Tag holds a nonzero id, including the unit lookup and the columns that
            ' only recalculate.
            MsgBox("Please Select Currency", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' With inventory on, a warehouse is required because product lookups are narrowed to its
        ' Warehouse_Id.
        If WithInv = "Y" Then
            ' Val reads a missing or non-numeric tag as 0, so a warehouse that was never chosen is
            ' caught here as well.
            If Val(TxtWarehouse.Tag) = 0 Then
                MsgBox(Global_SelectWarehouse_Message, MsgBoxStyle.Information, Me.Text)
                TxtWarehouse.Focus()
                Exit Sub
            End If
        End If

        ' In case 2 this collects the picked PO_NO values, each passed through Val and followed by
        ' a comma, and then becomes the "PO_NO in (...)" condition of the grid load.
        Dim POReceiptId As String = ""
        ' Filter handed to Retrive_New in case 2. It is built apart from SQLRead, and its supplier
        ' condition names PHD rather than PH.
        Dim AddString As String = ""
        Dim PoId As String = ""

        ' Inside this block, each unqualified .Row, .Col, .Text, .CellTag, .MaxRows and .ActiveRow
        ' refers to GridDetails.
        With GridDetails
            ' Column 2 loads purchase order lines and column 3 loads goods receipt lines. Columns
            ' 4, 5 and 6 look up category, item code and product. Column 10 picks a unit and
            ' column 28 opens the excise lookup. Columns 13 and 19 only recalculate.
            Select Case lngActCol
                Case 2
                    ' Order lines can be loaded only when the bill type is at index 1.
                    If CmbType.SelectedIndex <> 1 Then Exit Sub

                    ' Repeats the currency test made at the top, but here focus also moves to the
                    ' currency box when that box is enabled.
                    If Val(txtCurrency.Tag) = 0 Then
                        MsgBox("Please Select Currency", MsgBoxStyle.Information, Me.Text)
                        If txtCurrency.Enabled = True Then txtCurrency.Focus()
                        Exit Sub
                    End If

                    ' Val reads a blank box, or text that does not start with a number, as 0, so
                    ' such an entry stops the lookup here.
                    If Val(txtExRate.Text) = 0 Then
                        MsgBox("Please Enter Exchange Rate", MsgBoxStyle.Information, Me.Text)
                        If txtExRate.Enabled = True Then txtExRate.Focus()
                        Exit Sub
                    End If

                    ' SQLRead collects extra conditions, each starting with "and", that the search
                    ' appends to its own query.
                    SQLRead = SQLRead & " and PH.Company_Id = " & Val(gblCompDet.CompanyId)
                    ' Company, branch and supplier ids all pass through Val, so each goes into the
                    ' condition as a number. A supplier tag that is not set becomes 0.
                    SQLRead = SQLRead & " and PH.Branch_Id = " & Val(gblBranchId)
                    SQLRead = SQLRead & " and PH.SUPPLIER_ID = " & Val(TextBoxSupplierCode.Tag)
                    ' When purchase approval is switched on, only orders marked approved are
                    ' offered.
                    If AllowPurAprv = "Y" Then
                        SQLRead = SQLRead & " and PH.APPROVED = 'Y'"
                    End If
                    ' RowCnt walks every row, blank rows included. Rows whose item code tag is
                    ' zero add nothing to the list.
                    Dim RowCnt As Integer
                    ' Column 5 tags hold the PO detail ids already in the grid. Tags 12, 0 and 15
                    ' give "12,15", so those lines are not offered again.
                    For RowCnt = 1 To .MaxRows
                        .Row = RowCnt
                        .Col = COLItemCode
                        If Val(.CellTag) <> 0 Then strProductDetailsId = strProductDetailsId & Val(.CellTag) & ","
                    Next

                    ' Lines already in the grid are excluded only in New or Edit mode.
                    If Optype = "New" Or Optype = "Edit" Then
                        ' An empty list adds no clause at all, so no empty "not in ()" list
                        ' reaches the query.
                        If Len(Trim(strProductDetailsId)) > 0 Then
                            strProductDetailsId = Microsoft.VisualBasic.Left(strProductDetailsId, strProductDetailsId.Length - 1)
                            SQLRead = SQLRead & " And PD.PO_Detail_Id Not  in (" & strProductDetailsId & ")"
                        End If
                    End If
                    ' The currency tag has already been checked as nonzero twice in this call, so
                    ' this currency condition is added every time this case runs.
                    If Val(txtCurrency.Tag) <> 0 Then SQLRead = SQLRead & " And PH.CurrencyId =" & Val(txtCurrency.Tag)
                    ' Exactly one of the two order types is offered: Local when RbtLocal is
                    ' checked, otherwise Import.
                    If RbtLocal.Checked = True Then
                        SQLRead = SQLRead & " And PH.POType ='Local'"
                    Else
                        SQLRead = SQLRead & " And PH.POType ='Import'"
                    End If

                    ' Only order lines not yet billed through a receipt and with quantity still
                    ' left to bill are offered.
                    SQLRead = SQLRead & "and  IRBilledQty = 0  and Order_Quantity > BilledQty  "

                    Dim objGblSearch As clsGblSearch
                    Dim objGblType As New clsGblSearch.ELMEVEX_ReceiptMultiPOType
                    objGblSearch = New clsGblSearch
                    ' The PO number cell on lngActRow supplies the starting search text.
                    .Row = lngActRow
                    .Col = COLPONO
                    ' Roundoff and RoundAmt are read below with the same index as PO_ID, one entry
                    ' per picked order. PO_NO is walked separately, up to its own upper bound.
                    objGblType = objGblSearch.ELMEVEX_ReceiptMultiPO_Help(Trim(.Text), SQLRead)
                    ' Nothing picked (no open order, or the help closed): the picked arrays are unset.
                    If Not objGblType.Ret Then Exit Sub

                    Dim i As Integer
                    ' For picks 12 and 15, the list becomes "12,15," and is trimmed to "12,15"
                    ' below.
                    For i = 0 To UBound(objGblType.PO_NO)
                        POReceiptId = POReceiptId & Val(objGblType.PO_NO(i)) & ","
                    Next

                    Dim Po_Id As String = ""
                    Dim CURCOUNT As Integer
                    ' A Double that starts at 0 and collects the signed round-off of every pick.
                    Dim Roundoff As Double
                    ' The round-off is a signed sum over the picked orders. A "+" adds RoundAmt
                    ' and any other sign subtracts it. For example, +0.40 and -0.10 give 0.30.
                    For CURCOUNT = 0 To objGblType.PO_ID.Length - 1
                        Po_Id = Po_Id & objGblType.PO_ID(CURCOUNT) & ","
                        If Trim(objGblType.Roundoff(CURCOUNT)) = "+" Then
                            Roundoff = Roundoff + Val(objGblType.RoundAmt(CURCOUNT))
                        Else
                            Roundoff = Roundoff - Val(objGblType.RoundAmt(CURCOUNT))
                        End If
                    Next

                    ' The order filter and the round-off fields are set only when at least one
                    ' PO_NO was collected. Without one, the load below runs with only the supplier
                    ' and quantity conditions.
                    If Len(Trim(POReceiptId)) > 0 Then
                        POReceiptId = Microsoft.VisualBasic.Left(POReceiptId, POReceiptId.Length - 1)
                        AddString = " And PO_NO in (" & POReceiptId & ")"

                        ' The amount is shown without its sign, and the sign goes to CmbRoundoff.
                        ' A positive total selects index 0. A total of zero or below selects index
                        ' 1, so -0.50 shows as 0.50 with index 1.
                        txtRoundAmt.Text = Math.Abs(Roundoff)

                        If Roundoff > 0 Then
                            CmbRoundoff.SelectedIndex = 0
                        Else
                            CmbRoundoff.SelectedIndex = 1
                        End If

                    End If

                    ' The supplier and quantity conditions are appended whether or not any order
                    ' number was collected.
                    AddString = AddString & " And PHD.SUPPLIER_ID = " & Val(TextBoxSupplierCode.Tag)
                    AddString = AddString + "and  IRBilledQty = 0  and Order_Quantity > BilledQty  "

                    ' Retrive_New loads the grid lines from AddString. The invoice-type group is
                    ' disabled once they are loaded, so the user can no longer change its choices
                    ' for this bill.
                    Retrive_New(AddString)
                    GrpInvoiceType.Enabled = False

                    ' Recalculation is asked for the grid's active row after the load.
                    GridCalculationRows(GridDetails.ActiveRow)

                Case 3
                    ' Receipt lines can be loaded only when the bill type is at index 2.
                    If CmbType.SelectedIndex <> 2 Then Exit Sub

                    ' Cleared so that the receipt filter is built up from nothing.
                    SQLRead = ""

                    Dim objGblSearch As New clsGblSearch
                    Dim objGblType As New clsGblSearch.ELMEVEX_POReceiptMultiType
                    objGblType = New clsGblSearch.ELMEVEX_POReceiptMultiType

                    ' Unlike the order path, branch and supplier are added only when their tags
                    ' are positive. With no branch chosen, receipts from every branch of the
                    ' company are offered.
                    SQLRead = SQLRead & " And PRH.Company_Id =" & Val(gblCompDet.CompanyId)
                    If Val(txtBranch.Tag) > 0 Then SQLRead = SQLRead & " And PRH.Branch_Id = " & Val(txtBranch.Tag)
                    If Val(TextBoxSupplierCode.Tag) > 0 Then SQLRead = SQLRead & " And PRH.Supplier_Id = " & Val(TextBoxSupplierCode.Tag)
                    ' The currency tag is known to be nonzero at this point, so this condition is
                    ' added every time this case runs.
                    If Val(txtCurrency.Tag) <> 0 Then SQLRead = SQLRead & " And PRH.CURRENCY_ID =" & Val(txtCurrency.Tag)
                    If RbtLocal.Checked = True Then
                        SQLRead = SQLRead & " And PRH.POType ='Local'"
                    Else
                        SQLRead = SQLRead & " And PRH.POType ='Import'"
                    End If

                    ' Receipts of type "Receipt Against PB" are never offered.
                    SQLRead = SQLRead & " and PRH.GRNType not in ('Receipt Against PB')"

                    ' CNT walks all rows, gathering the receipt detail ids held in the
                    ' COLOtherDesc tags so they can be excluded.
                    Dim CNT As Integer
                    For CNT = 1 To .MaxRows
                        .Row = CNT
                        ' Column 9 tags hold the receipt detail ids already in the grid.
                        .Col = COLOtherDesc
                        If Val(.CellTag) <> 0 Then strProductDetailsId = strProductDetailsId & Val(.CellTag) & ","
                    Next

                    ' As in the order path, lines already on the grid are excluded only in New or
                    ' Edit mode.
                    If Optype = "New" Or Optype = "Edit" Then
                        If Len(Trim(strProductDetailsId)) > 0 Then
                            strProductDetailsId = Microsoft.VisualBasic.Left(strProductDetailsId, strProductDetailsId.Length - 1)
                            SQLRead = SQLRead & " and prd.PO_Receipt_Detail_Id  Not  in (" & strProductDetailsId & ")"

                        End If
                    End If

                    ' Only receipt lines whose received quantity is still above the billed
                    ' quantity are offered.
                    SQLRead = SQLRead & " and Act_Qty > BilledQty  "
                    ' The ORDER BY must stay the last part of SQLRead. A condition added after it
                    ' would fall outside the filter.
                    SQLRead = SQLRead & " Order by PO_Receipt_Id Desc"

                    ' Here the starting text comes from the grid's active row rather than from
                    ' lngActRow.
                    .Row = .ActiveRow
                    .Col = COLIRNo
                    ' The result holds arrays with one entry per picked receipt. PO_Receipt_Id is
                    ' read in full further down, and the header fields use index 0.
                    objGblType = objGblSearch.ELMEVEX_POReceiptMultiIR_Help(Trim(.Text), SQLRead)

                    ' Header fields are taken only from the first picked receipt (index 0). The
                    ' other receipts add only their ids to the grid load.
                    If objGblType.Ret = True Then
                        txtPINo.Text = Trim(objGblType.DC_No(0))
                        ' ParseExact with the invariant culture accepts only a two-digit day, a
                        ' two-digit month and a four-digit year separated by slashes. Any other
                        ' shape raises a FormatException here, after the earlier header fields
                        ' have already been changed.
                        dtPIdate.Value = Date.ParseExact(Trim(objGblType.DC_Date(0)), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
                        ' The code box gets Val of the supplier code, so a code such as "007" is
                        ' shown as 7.
                        TextBoxSupplierCode.Text = Val(objGblType.Supplier_Code(0))
                        txtLedgerName.Text = Trim(objGblType.Supplier_Name(0))
                        ' The supplier id goes into the tag, which the product lookups check and
                        ' the order filters use.
                        TextBoxSupplierCode.Tag = Val(objGblType.Supplier_Id(0))
                        TextBoxRemark.Text = Trim(objGblType.Remarks(0))
                        txtBranch.Tag = Val(objGblType.Branch_Id(0))
                        txtBranch.Text = Trim(objGblType.Branch_Name(0))
                        ' Amounts are shown with Gen_Roundoff_Format, the display format used for
                        ' rates and percentages elsewhere in this method.
                        txtGrossAmt.Text = Format(Val(objGblType.Total_Amount(0)), Gen_Roundoff_Format)
                        txtLandingCost.Text = Format(Val(objGblType.LandingCost(0)), Gen_Roundoff_Format)
                        txtCurrency.Text = Trim(objGblType.Currency(0))
                        ' The currency and exchange rate are replaced by the receipt's own values,
                        ' so a rate typed on the form earlier is overwritten.
                        txtCurrency.Tag = Val(objGblType.CURRENCY_ID(0))
                        txtExRate.Text = Val(objGblType.EXCHANGE_RATE(0))
                        ' CmbRoundoff is set here by its text, whereas the order path sets it by
                        ' index from the sign of the total.
                        CmbRoundoff.Text = Trim(objGblType.Roundoff(0))
                        txtRoundAmt.Text = Val(objGblType.RoundAmt(0))
                        txtAmtAED.Text = Format(Val(objGblType.Total_Amount_AED(0)), Gen_Roundoff_Format)
                        txtDiscAED.Text = Format(Val(objGblType.Discount_Amount_AED(0)), Gen_Roundoff_Format)
                        txtVatAED.Text = Format(Val(objGblType.VAT_Amount_AED(0)), Gen_Roundoff_Format)
                        txtNetAED.Text = Format(Val(objGblType.Net_Amount_AED(0)), Gen_Roundoff_Format)
                        txtExciseAmt.Text = Format(Val(objGblType.ExciseAmt(0)), Gen_Roundoff_Format)
                        ' CmbType is set by matching an item to the receipt's GRNType, and Hide_PO
                        ' runs right after.
                        CmbType.SelectedItem = objGblType.GRNType(0)
                        Hide_PO()
                        ' The comparison is made before Trim is applied. Only a POType equal to
                        ' "Local" as stored selects RbtLocal, and any other value selects
                        ' RbtImport.
                        If Trim(objGblType.POType(0) = "Local") Then
                            RbtLocal.Checked = True
                        Else
                            RbtImport.Checked = True
                        End If
                        ' The warehouse name and id also come from the first picked receipt.
                        TxtWarehouse.Text = objGblType.WarehouseName(0)
                        TxtWarehouse.Tag = Val(objGblType.WarehouseID(0))

                        ' CurrencyLoad receives the receipt's currency id once the header fields
                        ' have been set.
                        CurrencyLoad(objGblType.CURRENCY_ID(0))

                        Dim PoReceiptId_Str As String
                        Dim i As Integer


                        .Col = COLIRNo
                        PoReceiptId_Str = ""

                        ' Each id is followed by a comma, and the final comma is cut off before
                        ' the ids are used.
                        For i = 0 To objGblType.PO_Receipt_Id.Length - 1
                            PoReceiptId_Str = PoReceiptId_Str & objGblType.PO_Receipt_Id(i) & ","
                        Next

                        ' The receipt ids are joined as "in (…)" for the load, and the first id is
                        ' passed alongside.
                        If PoReceiptId_Str.Length <> 0 Then
                            ' For picked receipts 101 and 107, the load receives " in  (101,107)"
                            ' together with 101 as its second argument.
                            PoReceiptId_Str = Microsoft.VisualBasic.Left(PoReceiptId_Str, PoReceiptId_Str.Length - 1)
                            Retrive_Edit_new(" in  (" + PoReceiptId_Str.ToString + ")", objGblType.PO_Receipt_Id(0))
                            GridCalculationRows(GridDetails.ActiveRow)
                        End If
                    End If

                ' Item code column. It opens the multi-select product search and writes each
                ' picked product into the active row and the rows below it.
                Case 5
                    ' Product lookups run only when the bill type is at index 0.
                    If CmbType.SelectedIndex <> 0 Then Exit Sub
                    ' The supplier must be chosen first. The bill header and the earlier-invoice
                    ' details rely on it.
                    If Val(TextBoxSupplierCode.Tag) = 0 Then
                        System.Windows.Forms.MessageBox.Show(Global_SelectSupplier_Message, Me.Text, MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                        txtLedgerName.Focus()
                        Exit Sub
                    End If

                    ' The supplier is checked before the rate, so a missing supplier is the first
                    ' thing reported.
                    If Val(txtExRate.Text) = 0 Then
                        MsgBox("Please Enter Exchange Rate", MsgBoxStyle.Information, Me.Text)
                        If txtExRate.Enabled = True Then txtExRate.Focus()
                        Exit Sub
                    End If

                    ' With duplicates off, products already on any row are left out of the lookup.
                    If DupProduct = "N" Then
                        'Filter all product
                        For RowsCcnt = 1 To .MaxRows
                            ' Each row's COLProduct tag is read, and every nonzero tag is a
                            ' product detail id to exclude.
                            .Row = RowsCcnt
                            .Col = COLProduct
                            If Val(.CellTag) <> 0 Then
                                strProductDetailsId = strProductDetailsId & Val(.CellTag) & ","
                            End If
                        Next
                        If Len(Trim(strProductDetailsId)) > 0 Then
                            strProductDetailsId = Microsoft.VisualBasic.Left(strProductDetailsId, strProductDetailsId.Length - 1)
                            SQLRead = SQLRead & " And Product_Details_Id Not in (" & strProductDetailsId & ")"
                        End If
                    End If

                    Dim objGblSearch As New clsGblSearch
                    Dim objGblType As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                    objGblType = New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli

                    .Row = lngActRow
                    ' The warehouse condition is added only with inventory on and a warehouse
                    ' chosen. The test at the top of the method already ensures a warehouse
                    ' whenever inventory is on.
                    If WithInv = "Y" Then
                        If Val(TxtWarehouse.Tag) <> 0 Then
                            SQLRead = SQLRead & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                        End If

                    End If

                    ' Only active products are offered.
                    SQLRead = SQLRead & "and V.Active = 'Y'"
                    .Col = COLItemCode
                    ' The third argument names the column the search was opened from:
                    ' "COLItemCode" here, and "COLProduct" in case 6.
                    objGblType = objGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), SQLRead, "COLItemCode")
                    ' Rows are added for every pick, but the first pick reuses the active row.
                    ' When the active row is the last one, this leaves one blank row at the
                    ' bottom.
                    .MaxRows = .MaxRows + objGblType.Product_Details_Id.Length
                    ' For three picks with active row 4, MaxRows grows by 3, two rows are inserted
                    ' after row 4, and the picks land in rows 4, 5 and 6.
                    If objGblType.Product_Details_Id.Length > 1 Then .InsertRows(.ActiveRow + 1, objGblType.Product_Details_Id.Length - 1)

                    ' Despite its name, M_ProductId holds a grid row number. Picks fill the active
                    ' row and then the rows below it, one per product.
                    M_ProductId = .ActiveRow
                    ' IK indexes the arrays returned by the search, while M_ProductId tracks the
                    ' row being written.
                    Dim IK As Integer
                    For IK = 0 To objGblType.Product_Details_Id.Length - 1
                        'Enable purchase Rate and sale rate
                        EnableDisableSalesRate(M_ProductId)

                        ' The rate-enable call just above runs on each target row before Ret is
                        ' tested, so it touches the row even when nothing is then written to it.
                        If objGblType.Ret = True Then
                            .Row = M_ProductId
                            .Col = COLSel
                            .Text = 1
                            .Col = COLCategory
                            .Text = Trim(objGblType.Category_Description(IK).ToString)
                            ' The category id goes into the tag and the description into the text.
                            ' Product, units and ledgers below follow the same text and tag
                            ' pairing.
                            .CellTag = Val(objGblType.Category_Id(IK).ToString)

                            .Col = COLItemCode

                            'Disable Product Code in Spread
                            If ProductCodeRequired = "Y" Then
                                ' ProductCodeRequired decides whether the item code cell shows
                                ' Product_Details_Code or ItemCode.
                                .Text = Trim(objGblType.Product_Details_Code(IK).ToString)
                            Else
                                .Text = Trim(objGblType.ItemCode(IK).ToString)
                            End If

                            .Col = COLProduct
                            .Text = Trim(objGblType.Product_Details_Description(IK).ToString)
                            ' This product id in the tag is what the duplicate filters of cases 5
                            ' and 6 read on later lookups.
                            .CellTag = Val(objGblType.Product_Details_Id(IK).ToString)

                            .Col = COLBrand
                            .Text = Trim(objGblType.Brand(IK).ToString)

                            .Col = COLHSNCode
                            .Text = Trim(objGblType.P_HSNCode(IK).ToString)

                            .Col = ColActP_MRP
                            ' The MRP goes into ColActP_MRP, formatted with Gen_Roundoff_Format
                            ' and not divided by the exchange rate.
                            .Text = Format(Val(objGblType.mRP_Rate(IK).ToString), Gen_Roundoff_Format)

                            'Warranty
                            .Col = COLDiscountPer
                            ' The warranty is stored as a month count in the COLDiscountPer tag,
                            ' not in its text.
                            .CellTag = Val(GetActMonth(Val(objGblType.WarrantyYears(IK).ToString), Val(objGblType.WarrantyMonths(IK).ToString)))


                            'Purchase Uom

                            .Col = COLUnit
                            .Text = Trim(objGblType.UOM_Description(IK).ToString)
                            ' Purchase unit id. Case 10 reads this tag as PUOM.
                            .CellTag = Val(objGblType.UOM_Id(IK).ToString)

                            'Sales Uom

                            .Col = COLS_Unit
                            .Text = Trim(objGblType.SUOM_Description(IK).ToString)
                            ' Sales unit id. Case 10 reads this tag as SUOM when it narrows the
                            ' unit list.
                            .CellTag = Val(objGblType.Snd_UOM(IK).ToString)

                            ' Column 16 keeps the purchase rate converted by the exchange rate in
                            ' both its text and its tag. For example, 367.25 at a rate of 3.6725
                            ' gives 100. A zero rate is written as 0 without dividing.
                            If Val(objGblType.Purchase_Rate(IK).ToString) <> 0 Then
                                .Col = COLRate
                                ' An empty format string leaves the quotient unrounded in both the
                                ' text and the tag.
                                .Text = Format(Val(objGblType.Purchase_Rate(IK).ToString) / Val(txtExRate.Text), "")
                                .CellTag = Format(Val(objGblType.Purchase_Rate(IK).ToString) / Val(txtExRate.Text), "")
                            Else
                                .Col = COLRate
                                .Text = Format(Val(objGblType.Purchase_Rate(IK).ToString), "")
                                .CellTag = Format(Val(objGblType.Purchase_Rate(IK).ToString), "")
                            End If

                            ' The visible rate gets three decimals when threedigit_req_in_PI_rate
                            ' is "Y". Otherwise it uses Gen_Roundoff_Format and the cell is set to
                            ' numeric.
                            If threedigit_req_in_PI_rate = "Y" Then
                                If Val(objGblType.Purchase_Rate(IK).ToString) <> 0 Then
                                    .Col = ColActRate
                                    ' With 367.25 at a rate of 3.6725, this cell shows 100.000.
                                    .Text = Format(Val(objGblType.Purchase_Rate(IK).ToString) / Val(txtExRate.Text), "#0.000")
                                Else
                                    .Col = ColActRate
                                    .Text = Format(Val(objGblType.Purchase_Rate(IK).ToString), "#0.000")

                                End If
                            Else
                                If Val(objGblType.Purchase_Rate(IK).ToString) <> 0 Then
                                    .Col = ColActRate
                                    .Text = Format(Val(objGblType.Purchase_Rate(IK).ToString) / Val(txtExRate.Text), Gen_Roundoff_Format)
                                    ' Only this branch sets the cell to numeric. The three-decimal
                                    ' branch leaves the ColActRate cell type as it was.
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                Else
                                    .Col = ColActRate
                                    .Text = Format(Val(objGblType.Purchase_Rate(IK).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                End If
                            End If

                            ' The per-sales-unit rate divides the purchase rate as fetched,
                            ' without the exchange rate. For example, 120 with ConQty 12 gives 10.
                            ' The tag keeps ConQty for later unit conversions.
                            .Col = COLS_Rate
                            ' Case 5 rounds this value with Gen_Roundoff_Format. Both case 6 paths
                            ' write the plain ToString result instead.
                            .Text = (Val(objGblType.Purchase_Rate(IK).ToString) / Val(objGblType.ConQty(IK).ToString)).ToString(Gen_Roundoff_Format)
                            .CellTag = Val(objGblType.ConQty(IK).ToString)

                            ' ColActUOM starts as the purchase unit. Case 10 may later set it to
                            ' another unit, while COLUnit keeps the purchase unit.
                            .Col = ColActUOM
                            .Text = Trim(objGblType.UOM_Description(IK).ToString)
                            .CellTag = Val(objGblType.UOM_Id(IK).ToString)
                            .Col = COLSerial
                            .CellTag = objGblType.CheckBoxSerialNo(IK).ToString
                            ' The tag is written twice, and this trimmed value is the one kept and
                            ' tested just below.
                            .CellTag = Trim(objGblType.CheckBoxSerialNo(IK).ToString)
                            ' Items not tracked by serial number get a static cell so no serial
                            ' can be typed in.
                            If Trim(.CellTag) = "N" Then
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            End If

                            'GST
                            .Col = COLGSTPer
                            ' COLGSTPer holds the full tax percentage, locked as right-aligned
                            ' static text.
                            .Text = Format(Val(objGblType.Tax_Percentage(IK).ToString), Gen_Roundoff_Format)
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Col = COLCGSTPer
                            ' Each tax part follows the same steps: show the rate, lock the cell
                            ' and, when the rate is nonzero, look up its ledger in ds.
                            .Text = Format(Val(objGblType.CGSTPer(IK).ToString), Gen_Roundoff_Format)
                            Dim CGSTPer As Single
                            CGSTPer = Format(Val(objGblType.CGSTPer(IK).ToString), Gen_Roundoff_Format)
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            If Val(.Text) <> 0 Then
                                ' The ledger lookup matches TaxPer as text. CGSTPer is a Single,
                                ' so 9.00 becomes "9" and 2.50 becomes "2.5". The TaxPer values in
                                ' the XML must be stored in that same short form, or no row is
                                ' found.
                                Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & CGSTPer & "' AND TaxCat = 'CGST' ")
                                If dr.Length > 0 Then
                                    .Col = COLCGSTLedger
                                    ' If several XML rows share a rate and a kind, only the first
                                    ' match is used.
                                    .Text = Trim(dr(0)("Customer_Name"))
                                    .CellTag = Val(dr(0)("Customer_Id"))
                                Else
                                    ' If no ledger matches, the user only sees a message. The
                                    ' ledger cell keeps whatever it held before and the loop goes
                                    ' on to the next tax.
                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                End If
                            End If


                            .Col = COLSGSTPer
                            ' SGST repeats the CGST steps with TaxCat 'SGST' and writes to its own
                            ' ledger column.
                            .Text = Format(Val(objGblType.SGSTPer(IK).ToString), Gen_Roundoff_Format)
                            Dim SGSTPer As Single
                            SGSTPer = Format(Val(objGblType.SGSTPer(IK).ToString), Gen_Roundoff_Format)
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            If Val(.Text) <> 0 Then
                                ' A zero SGST rate skips this lookup, so the SGST ledger cell
                                ' stays as it was.
                                Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & SGSTPer & "' AND TaxCat = 'SGST' ")
                                If dr.Length > 0 Then
                                    .Col = COLSGSTLedger
                                    .Text = Trim(dr(0)("Customer_Name"))
                                    .CellTag = Val(dr(0)("Customer_Id"))
                                Else
                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                End If
                            End If


                            ' IGST takes the full Tax_Percentage rather than a split share. For an
                            ' 18 rate the row gets CGST 9, SGST 9 and IGST 18, and the IGST ledger
                            ' is matched on 18.
                            .Col = COLIGSTPer
                            .Text = Format(Val(objGblType.Tax_Percentage(IK).ToString), Gen_Roundoff_Format)
                            Dim IGSTPer As Single
                            IGSTPer = Format(Val(objGblType.Tax_Percentage(IK).ToString), Gen_Roundoff_Format)
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            If Val(.Text) <> 0 Then
                                Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & IGSTPer & "' AND TaxCat = 'IGST' ")
                                If dr.Length > 0 Then
                                    .Col = COLIGSTLedger
                                    .Text = Trim(dr(0)("Customer_Name"))
                                    .CellTag = Val(dr(0)("Customer_Id"))
                                Else
                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                End If
                            End If

                            'Grid Bottom

                            .Row = .ActiveRow
                            ' Pulls the earlier-invoice details for each product as it is written.
                            Call Get_Previous_InvoiceDtl(Val(objGblType.Product_Details_Id(IK).ToString))
                            ' Get_Previous_InvoiceDtl above runs with the grid row set back to the
                            ' active row, not the row just written. The target row then moves down
                            ' only for picks that were written.
                            M_ProductId = M_ProductId + 1
                        End If

                    Next

                    ' Both references are cleared once every pick has been handled.
                    objGblSearch = Nothing
                    objGblType = Nothing

                ' Category column. It takes a single pick, with no supplier or exchange-rate
                ' check.
                Case 4
                    If CmbType.SelectedIndex <> 0 Then Exit Sub

                    Dim objGblSearch As New clsGblSearch
                    Dim objGblType As clsGblSearch.ELMEVEX_ProductCategoryType
                    objGblType = New clsGblSearch.ELMEVEX_ProductCategoryType

                    .Row = lngActRow
                    .Col = COLCategory


                    ' Only active categories are offered. The search starts from the category text
                    ' on lngActRow.
                    SQLRead = SQLRead & "and Active = 'Y'"
                    objGblType = objGblSearch.ELMEVEX_ProductCategoryHelp(Trim(.Text), SQLRead)
                    If objGblType.Ret = True Then
                        .Row = lngActRow
                        .Col = COLCategory
                        .Text = Trim(objGblType.Category_Description)
                        .CellTag = Val(objGblType.Category_Id)
                    End If

                    ' This tests the category tag as it stands, so a category chosen earlier also
                    ' sets column 1 to 1 even if the lookup was cancelled.
                    If Val(.CellTag) <> 0 Then
                        .Col = COLSel
                        .Text = Val(1)
                    End If

                    objGblSearch = Nothing
                    objGblType = Nothing

                ' Product column. When the row has no product this works like case 5. When it
                ' already holds one, the Else branch treats the pick as a replacement.
                Case 6
                    If CmbType.SelectedIndex <> 0 Then Exit Sub

                    ' The rate is checked before the product test, so both branches need a nonzero
                    ' exchange rate.
                    If Val(txtExRate.Text) = 0 Then
                        MsgBox("Please Enter Exchange Rate", MsgBoxStyle.Information, Me.Text)
                        If txtExRate.Enabled = True Then txtExRate.Focus()
                        Exit Sub
                    End If

                    .Col = COLProduct

                    ' A zero product tag means the product cell is empty, which decides between
                    ' adding products and replacing one.
                    If Val(.CellTag) = 0 Then

                        ' A supplier is required only when adding to an empty row. The replace
                        ' path makes no supplier check.
                        If Val(TextBoxSupplierCode.Tag) = 0 Then
                            System.Windows.Forms.MessageBox.Show(Global_SelectSupplier_Message, Me.Text, MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                            txtLedgerName.Focus()
                            Exit Sub
                        End If

                        ' Same exclusion as case 5: with duplicates off, every product already on
                        ' the grid is left out.
                        If DupProduct = "N" Then
                            'Filter all product except selected
                            For RowsCcnt = 1 To .MaxRows
                                .Row = RowsCcnt
                                .Col = COLProduct
                                If Val(.CellTag) <> 0 Then
                                    strProductDetailsId = strProductDetailsId & Val(.CellTag) & ","
                                End If
                            Next
                            If Len(Trim(strProductDetailsId)) > 0 Then
                                strProductDetailsId = Microsoft.VisualBasic.Left(strProductDetailsId, strProductDetailsId.Length - 1)
                                SQLRead = SQLRead & " And Product_Details_Id Not in (" & strProductDetailsId & ")"
                            End If
                        End If
                        Dim objGblSearch As New clsGblSearch
                        Dim objGblType As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        objGblType = New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        .Row = lngActRow

                        If WithInv = "Y" Then
                            If Val(TxtWarehouse.Tag) <> 0 Then
                                SQLRead = SQLRead & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                            End If

                        End If

                        SQLRead = SQLRead & "and V.Active = 'Y'"
                        ' The search starts from the product cell's text, with "COLProduct" passed
                        ' as the column name.
                        objGblType = objGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), SQLRead, "COLProduct")
                        Dim K As Integer
                        ' Rows are added and inserted just as in case 5, and the picks fill the
                        ' active row and the rows below it.
                        .MaxRows = .MaxRows + objGblType.Product_Details_Id.Length
                        If objGblType.Product_Details_Id.Length > 1 Then .InsertRows(.ActiveRow + 1, objGblType.Product_Details_Id.Length - 1)

                        M_ProductId = .ActiveRow
                        For K = 0 To objGblType.Product_Details_Id.Length - 1
                            'Enable purchase Rate and sale rate
                            EnableDisableSalesRate(M_ProductId)

                            If objGblType.Ret = True Then
                                .Row = M_ProductId
                                .Col = COLSel
                                .Text = 1
                                .Col = COLCategory
                                .Text = Trim(objGblType.Category_Description(K).ToString)
                                .CellTag = Val(objGblType.Category_Id(K).ToString)

                                .Col = COLItemCode

                                'Disable Product Code in Spread
                                If ProductCodeRequired = "Y" Then
                                    .Text = Trim(objGblType.Product_Details_Code(K).ToString)
                                Else
                                    .Text = Trim(objGblType.ItemCode(K).ToString)
                                End If

                                .Col = COLProduct
                                .Text = Trim(objGblType.Product_Details_Description(K).ToString)
                                .CellTag = Val(objGblType.Product_Details_Id(K).ToString)
                                .Col = COLBrand
                                .Text = Trim(objGblType.Brand(K).ToString)
                                .Col = ColActP_MRP
                                .Text = Format(Val(objGblType.mRP_Rate(K).ToString), Gen_Roundoff_Format)

                                .Col = COLHSNCode
                                .Text = Trim(objGblType.P_HSNCode(K).ToString)

                                'Warranty
                                .Col = COLDiscountPer
                                .CellTag = Val(GetActMonth(Val(objGblType.WarrantyYears(K).ToString), Val(objGblType.WarrantyMonths(K).ToString)))

                                'Purchase Uom
                                .Col = COLUnit
                                .Text = Trim(objGblType.UOM_Description(K).ToString)
                                .CellTag = Val(objGblType.UOM_Id(K).ToString)

                                'Sales Uom
                                .Col = COLS_Unit
                                .Text = Trim(objGblType.SUOM_Description(K).ToString)
                                .CellTag = Val(objGblType.Snd_UOM(K).ToString)


                                .Col = ColActUOM
                                .Text = Trim(objGblType.UOM_Description(K).ToString)
                                .CellTag = Val(objGblType.UOM_Id(K).ToString)
                                .Col = COLSerial
                                .CellTag = Trim(objGblType.CheckBoxSerialNo(K).ToString)

                                ' A "Y" serial flag leaves the cell type alone, and any other
                                ' value, blank included, makes the cell static. Case 5 locks the
                                ' cell only when the flag is exactly "N".
                                If Trim(objGblType.CheckBoxSerialNo(K).ToString) = "Y" Then

                                Else
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                End If

                                ' The purchase rate is divided by the exchange rate exactly as in
                                ' case 5.
                                If Val(objGblType.Purchase_Rate(K).ToString) <> 0 Then
                                    .Col = COLRate
                                    .Text = Format(Val(objGblType.Purchase_Rate(K).ToString) / Val(txtExRate.Text), "")
                                    .CellTag = Format(Val(objGblType.Purchase_Rate(K).ToString) / Val(txtExRate.Text), "")
                                Else
                                    .Col = COLRate
                                    .Text = Format(Val(objGblType.Purchase_Rate(K).ToString), "")
                                    .CellTag = Format(Val(objGblType.Purchase_Rate(K).ToString), "")
                                End If
                                If threedigit_req_in_PI_rate = "Y" Then
                                    If Val(objGblType.Purchase_Rate(K).ToString) <> 0 Then
                                        .Col = ColActRate
                                        .Text = Format(Val(objGblType.Purchase_Rate(K).ToString) / Val(txtExRate.Text), "#0.000")
                                    Else
                                        .Col = ColActRate
                                        .Text = Format(Val(objGblType.Purchase_Rate(K).ToString), "#0.000")

                                    End If
                                Else
                                    If Val(objGblType.Purchase_Rate(K).ToString) <> 0 Then
                                        .Col = ColActRate
                                        .Text = Format(Val(objGblType.Purchase_Rate(K).ToString) / Val(txtExRate.Text), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                    Else
                                        .Col = ColActRate
                                        .Text = Format(Val(objGblType.Purchase_Rate(K).ToString), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                    End If
                                End If

                                .Col = COLS_Rate
                                ' Plain ToString keeps every decimal. For example, 100 with ConQty
                                ' 3 is not cut to the Gen_Roundoff_Format width as it would be in
                                ' case 5.
                                .Text = (Val(objGblType.Purchase_Rate(K).ToString) / Val(objGblType.ConQty(K).ToString)).ToString
                                .CellTag = Val(objGblType.ConQty(K).ToString)

                                'GST
                                .Col = COLGSTPer
                                .Text = Format(Val(objGblType.Tax_Percentage(K).ToString), Gen_Roundoff_Format)
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                .Col = COLCGSTPer
                                .Text = Format(Val(objGblType.CGSTPer(K).ToString), Gen_Roundoff_Format)
                                Dim CGSTPer As Single
                                CGSTPer = Format(Val(objGblType.CGSTPer(K).ToString), Gen_Roundoff_Format)
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                ' The CGST, SGST and IGST ledger steps here match those of case 5,
                                ' including the message when no ledger row is found.
                                If Val(.Text) <> 0 Then
                                    Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & CGSTPer & "' AND TaxCat = 'CGST' ")
                                    If dr.Length > 0 Then
                                        .Col = COLCGSTLedger
                                        .Text = Trim(dr(0)("Customer_Name"))
                                        .CellTag = Val(dr(0)("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If
                                End If


                                .Col = COLSGSTPer
                                .Text = Format(Val(objGblType.SGSTPer(K).ToString), Gen_Roundoff_Format)
                                Dim SGSTPer As Single
                                SGSTPer = Format(Val(objGblType.SGSTPer(K).ToString), Gen_Roundoff_Format)
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                If Val(.Text) <> 0 Then
                                    Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & SGSTPer & "' AND TaxCat = 'SGST' ")
                                    If dr.Length > 0 Then
                                        .Col = COLSGSTLedger
                                        .Text = Trim(dr(0)("Customer_Name"))
                                        .CellTag = Val(dr(0)("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If
                                End If


                                .Col = COLIGSTPer
                                .Text = Format(Val(objGblType.Tax_Percentage(K).ToString), Gen_Roundoff_Format)
                                Dim IGSTPer As Single
                                IGSTPer = Format(Val(objGblType.Tax_Percentage(K).ToString), Gen_Roundoff_Format)
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                If Val(.Text) <> 0 Then
                                    Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & IGSTPer & "' AND TaxCat = 'IGST' ")
                                    If dr.Length > 0 Then
                                        .Col = COLIGSTLedger
                                        .Text = Trim(dr(0)("Customer_Name"))
                                        .CellTag = Val(dr(0)("Customer_Id"))
                                    Else
                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                    End If
                                End If

                                'Grid Bottom

                                .Row = .ActiveRow
                                ' Earlier-invoice details are fetched for each written product,
                                ' and the target row then moves down by one.
                                Call Get_Previous_InvoiceDtl(Val(objGblType.Product_Details_Id(K).ToString))
                                M_ProductId = M_ProductId + 1
                            End If

                        Next
                    Else

                        ' Replacing the row's product clears its tax ledgers first. A new product
                        ' with a zero rate or no ledger match then leaves them blank instead of
                        ' showing the old product's ledgers; the row's own product, if picked
                        ' again, gets its ledger text put back.
                        Dim strCGSTLedger As String
                        Dim strSGSTLedger As String
                        Dim strIGSTLedger As String
                        With GridDetails
                            ' The ledger texts are taken from the active row, which is the row
                            ' being replaced.
                            .Row = .ActiveRow

                            .Col = COLProduct
                            .Col = COLCGSTLedger
                            strCGSTLedger = .Text
                            .Text = ""
                            .Col = COLSGSTLedger
                            strSGSTLedger = .Text
                            .Text = ""
                            .Col = COLIGSTLedger
                            strIGSTLedger = .Text
                            .Text = ""
                        End With


                        ' With duplicates off, products on the other rows are excluded, while the
                        ' row's own product stays available.
                        If DupProduct = "N" Then
                            .Col = COLProduct
                            .Row = .ActiveRow

                            ' CompCode is the product now on the active row. It is left out of the
                            ' exclusion list so the same product can be picked again.
                            CompCode = Val(.CellTag)
                            For RowsCcnt = 1 To .MaxRows
                                .Row = RowsCcnt
                                .Col = COLProduct

                                ' The numeric cell value is compared with CompCode after
                                ' conversion to a number. With products 50, 61 and 72 on the grid
                                ' and 50 on the active row, the clause becomes "Not in (61,72)".
                                If Val(.CellTag) <> 0 And Val(.CellTag) <> CompCode Then
                                    strProductDetailsId = strProductDetailsId & Val(.CellTag) & ","
                                End If
                            Next

                            If Len(Trim(strProductDetailsId)) > 0 Then
                                strProductDetailsId = Microsoft.VisualBasic.Left(strProductDetailsId, strProductDetailsId.Length - 1)
                                ' This clause names the column as V.Product_Details_Id, while the
                                ' other product paths use the plain name.
                                SQLRead = SQLRead & " And V.Product_Details_Id Not in (" & strProductDetailsId & ")"
                            End If

                        End If
                        Dim objGblSearch As New clsGblSearch
                        Dim objGblType As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        objGblType = New clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        .Row = lngActRow

                        If WithInv = "Y" Then
                            If Val(TxtWarehouse.Tag) <> 0 Then
                                SQLRead = SQLRead & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                            End If

                        End If

                        SQLRead = SQLRead & "and V.Active = 'Y'"
                        .Col = COLProduct
                        ' The search starts from the product cell, which still shows the product
                        ' being replaced.
                        objGblType = objGblSearch.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), SQLRead, "COLProduct")
                        ' Rows are added and inserted as in the other product paths, including for
                        ' a pick that keeps the current product.
                        .MaxRows = .MaxRows + objGblType.Product_Details_Id.Length
                        If objGblType.Product_Details_Id.Length > 1 Then .InsertRows(.ActiveRow + 1, objGblType.Product_Details_Id.Length - 1)

                        ' Despite its name, M_ProductId holds a grid row number. It starts at the
                        ' active row and moves down one row per product written.
                        M_ProductId = .ActiveRow
                        ' POIDCNT runs alongside the For Each so that the arrays can be read by
                        ' index.
                        Dim POIDCNT As Integer
                        Dim col6cellTag As Integer
                        POIDCNT = 0
                        col6cellTag = 0

                        ' Sets col6cellTag when the product already on the active row is among the
                        ' picks. In that case the active row keeps it, and the first other pick
                        ' starts one row lower.
                        For Each Product_Details_Id As String In objGblType.Product_Details_Id
                            ' Picks are matched against CompCode by numeric value. A single match
                            ' is enough to set col6cellTag.
                            If objGblType.Product_Details_Id(POIDCNT) = Val(CompCode) Then
                                col6cellTag = 1
                            End If
                            POIDCNT = POIDCNT + 1
                        Next

                        Dim K As Integer
                        For K = 0 To objGblType.Product_Details_Id.Length - 1

                            'Enable purchase Rate and sale rate
                            EnableDisableSalesRate(M_ProductId)
                            If objGblType.Ret = True Then
                                ' With product 50 on active row 3 and picks 50, 61, 72: row 3
                                ' keeps 50 with its description refreshed, 61 goes to row 4 and 72
                                ' to row 5. If the picks are only 61 and 72, then 61 replaces row
                                ' 3 and 72 goes to row 4.
                                If objGblType.Product_Details_Id(K) = Val(CompCode) Then
                                    .Row = .ActiveRow
                                    .Col = COLProduct
                                    ' On a kept row only the description is refreshed. Rates,
                                    ' units, taxes and ledger tags stay as they were, and the
                                    ' ledger texts cleared earlier are put back.
                                    .Text = Trim(objGblType.Product_Details_Description(K).ToString)
                                    .Col = COLCGSTLedger
                                    .Text = strCGSTLedger
                                    .Col = COLSGSTLedger
                                    .Text = strSGSTLedger
                                    .Col = COLIGSTLedger
                                    .Text = strIGSTLedger
                                Else
                                    ' The first pick that is not the kept product moves one row
                                    ' below the active row. col6cellTag is then reset, so the move
                                    ' happens once, whatever position the kept product has among
                                    ' the picks.
                                    If col6cellTag = 1 Then
                                        M_ProductId = M_ProductId + 1
                                        col6cellTag = 0
                                    Else
                                        M_ProductId = M_ProductId
                                    End If
                                    .Row = M_ProductId
                                    ' The new product's fields are written exactly as in the
                                    ' empty-row path.
                                    .Col = COLSel
                                    .Text = 1
                                    .Col = COLCategory
                                    .Text = Trim(objGblType.Category_Description(K).ToString)
                                    .CellTag = Val(objGblType.Category_Id(K).ToString)

                                    .Col = COLItemCode

                                    'Disable Product Code in Spread
                                    If ProductCodeRequired = "Y" Then
                                        .Text = Trim(objGblType.Product_Details_Code(K).ToString)
                                    Else
                                        .Text = Trim(objGblType.ItemCode(K).ToString)
                                    End If

                                    .Col = COLProduct
                                    .Text = Trim(objGblType.Product_Details_Description(K).ToString)
                                    .CellTag = Val(objGblType.Product_Details_Id(K).ToString)

                                    .Col = COLBrand
                                    .Text = Trim(objGblType.Brand(K).ToString)
                                    .Col = ColActP_MRP
                                    .Text = Format(Val(objGblType.mRP_Rate(K).ToString), Gen_Roundoff_Format)

                                    .Col = COLHSNCode
                                    .Text = Trim(objGblType.P_HSNCode(K).ToString)

                                    'Warranty
                                    .Col = COLDiscountPer
                                    .CellTag = Val(GetActMonth(Val(objGblType.WarrantyYears(K).ToString), Val(objGblType.WarrantyMonths(K).ToString)))


                                    'Purchase Uom
                                    .Col = COLUnit
                                    .Text = Trim(objGblType.UOM_Description(K).ToString)
                                    .CellTag = Val(objGblType.UOM_Id(K).ToString)

                                    'Sales Uom
                                    .Col = COLS_Unit
                                    .Text = Trim(objGblType.SUOM_Description(K).ToString)
                                    .CellTag = Val(objGblType.Snd_UOM(K).ToString)

                                    .Col = ColActUOM
                                    .Text = Trim(objGblType.UOM_Description(K).ToString)
                                    .CellTag = Val(objGblType.UOM_Id(K).ToString)
                                    .Col = COLSerial
                                    .CellTag = Trim(objGblType.CheckBoxSerialNo(K).ToString)

                                    If Trim(objGblType.CheckBoxSerialNo(K).ToString) = "Y" Then

                                    Else
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    End If

                                    If Val(objGblType.Purchase_Rate(K).ToString) <> 0 Then
                                        .Col = COLRate
                                        .Text = Format(Val(objGblType.Purchase_Rate(K).ToString) / Val(txtExRate.Text), "")
                                        .CellTag = Format(Val(objGblType.Purchase_Rate(K).ToString) / Val(txtExRate.Text), "")
                                    Else
                                        .Col = COLRate
                                        .Text = Format(Val(objGblType.Purchase_Rate(K).ToString), "")
                                        .CellTag = Format(Val(objGblType.Purchase_Rate(K).ToString), "")
                                    End If

                                    If threedigit_req_in_PI_rate = "Y" Then
                                        If Val(objGblType.Purchase_Rate(K).ToString) <> 0 Then
                                            .Col = ColActRate
                                            .Text = Format(Val(objGblType.Purchase_Rate(K).ToString) / Val(txtExRate.Text), "#0.000")
                                        Else
                                            .Col = ColActRate
                                            .Text = Format(Val(objGblType.Purchase_Rate(K).ToString), "#0.000")

                                        End If
                                    Else
                                        If Val(objGblType.Purchase_Rate(K).ToString) <> 0 Then
                                            .Col = ColActRate
                                            .Text = Format(Val(objGblType.Purchase_Rate(K).ToString) / Val(txtExRate.Text), Gen_Roundoff_Format)
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                        Else
                                            .Col = ColActRate
                                            .Text = Format(Val(objGblType.Purchase_Rate(K).ToString), Gen_Roundoff_Format)
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                        End If
                                    End If

                                    .Col = COLS_Rate
                                    .Text = (Val(objGblType.Purchase_Rate(K).ToString) / Val(objGblType.ConQty(K).ToString)).ToString
                                    .CellTag = Val(objGblType.ConQty(K).ToString)

                                    'GST
                                    .Col = COLGSTPer
                                    .Text = Format(Val(objGblType.Tax_Percentage(K).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                                    .Col = COLCGSTPer
                                    .Text = Format(Val(objGblType.CGSTPer(K).ToString), Gen_Roundoff_Format)
                                    Dim CGSTPer As Single
                                    CGSTPer = Format(Val(objGblType.CGSTPer(K).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & CGSTPer & "' AND TaxCat = 'CGST' ")
                                        If dr.Length > 0 Then
                                            .Col = COLCGSTLedger
                                            .Text = Trim(dr(0)("Customer_Name"))
                                            .CellTag = Val(dr(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If


                                    .Col = COLSGSTPer
                                    .Text = Format(Val(objGblType.SGSTPer(K).ToString), Gen_Roundoff_Format)
                                    Dim SGSTPer As Single
                                    SGSTPer = Format(Val(objGblType.SGSTPer(K).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & SGSTPer & "' AND TaxCat = 'SGST' ")
                                        If dr.Length > 0 Then
                                            .Col = COLSGSTLedger
                                            .Text = Trim(dr(0)("Customer_Name"))
                                            .CellTag = Val(dr(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If


                                    .Col = COLIGSTPer
                                    .Text = Format(Val(objGblType.Tax_Percentage(K).ToString), Gen_Roundoff_Format)
                                    Dim IGSTPer As Single
                                    IGSTPer = Format(Val(objGblType.Tax_Percentage(K).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr As DataRow() = ds.Tables(0).Select(" TaxPer ='" & IGSTPer & "' AND TaxCat = 'IGST' ")
                                        If dr.Length > 0 Then
                                            .Col = COLIGSTLedger
                                            .Text = Trim(dr(0)("Customer_Name"))
                                            .CellTag = Val(dr(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                    'Grid Bottom

                                    .Row = .ActiveRow
                                    ' The target row moves down only here, so a kept product does
                                    ' not use up a row.
                                    Call Get_Previous_InvoiceDtl(Val(objGblType.Product_Details_Id(K).ToString))
                                    M_ProductId = M_ProductId + 1
                                End If
                            End If
                        Next
                    End If

                ' Unit column. It picks the unit for the row's ColActUOM cell and recalculates
                ' from it.
                Case 10
                    Dim objGblSearch As New clsGblSearch
                    Dim objGblType As clsGblSearch.ELMEVEX_UOMType
                    objGblType = New clsGblSearch.ELMEVEX_UOMType

                    .Row = lngActRow

                    .Col = COLS_Unit
                    ' Unit ids are held as Int16 and must not exceed 32767.
                    Dim SUOM As Int16
                    ' The tag is read through Val and stored in an Int16. A tag that Val reads as
                    ' 0 puts 0 into the list.
                    SUOM = Val(.CellTag)

                    .Col = COLUnit
                    Dim PUOM As Int16
                    PUOM = Val(.CellTag)

                    SQLRead = ""
                    ' By default, the unit list is limited to the row's purchase and sales units.
                    SQLRead = " and UOM_Id in( " & SUOM & "," & PUOM & ")"
                    .Col = ColActUOM
                    If UOM = "F1" Then
                        ' F1 passes neither a starting text nor a filter, so the search is not
                        ' narrowed by this row.
                        objGblType = objGblSearch.ELMEVEX_UOMHelp(Trim(""), "")
                    Else
                        objGblType = objGblSearch.ELMEVEX_UOMHelp(Trim(.Text), SQLRead)
                    End If
                    If objGblType.Ret = True Then
                        .Row = lngActRow
                        .Col = ColActUOM
                        .Text = Trim(objGblType.UOM_Description)
                        ' The chosen UOM_Id is trimmed and stored in the tag, while COLUnit and
                        ' COLS_Unit are left as they were.
                        .CellTag = Trim(objGblType.UOM_Id)
                    End If
                    ' Recalculates even when the lookup was cancelled, using the unit already on
                    ' the row.
                    CalculationPrimarySec(10, lngActRow)

                    objGblSearch = Nothing
                    objGblType = Nothing

                Case 28
                    ' The excise lookup opens only for the F2 key.
                    If UOM <> "F2" Then Exit Sub
                    ' The row is pointed at the active row before Excise_Help runs.
                    .Row = .ActiveRow
                    Excise_Help()

                    GridCalculationRows(GridDetails.ActiveRow)
                    ' With active row 7, the first call makes row 8 active. The second call then
                    ' reads .ActiveRow as 8 and moves to the product cell of row 8.
                    GridDetails.SetActiveCell(COLItemCode, .ActiveRow + 1)
                    GridDetails.SetActiveCell(COLProduct, .ActiveRow)

                Case 19
                    ' Passes .ActiveCol rather than lngActCol, so CalculationPrimarySec receives
                    ' the grid's active column.
                    Call CalculationPrimarySec(.ActiveCol, lngActRow)

                Case 13
                    ' Same as column 19: only a recalculation for lngActRow, using the grid's
                    ' active column.
                    Call CalculationPrimarySec(.ActiveCol, lngActRow)

            End Select
        End With
    End Sub
End Class
End Namespace
