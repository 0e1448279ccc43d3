' Fills the sales-bill line grid from lookup dialogs. GridHelp first checks the warehouse, then
' branches on the active column: it runs a product, unit or delivery-chellan search through
' clsGblSearch, or hands the order and proforma columns to their own helpers, and writes the
' picked records into grid text and tags. Product searches take a filter string built clause by
' clause. The picked ids are then joined once to fetch earlier quotation rates and branch stock in
' bulk, before each product's row is written and its GST shares are matched to ledgers read from a
' tax XML file. Every grid access goes through the current Row and Col, so each write is preceded
' by choosing them. After the grid is filled, product picks run the row calculation, totals and
' stock refresh on the active row, and unit picks run the stock display, unit conversion and row
' calculation.
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Math
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Linq
Imports System.Type
Imports System.Drawing.Color
Imports System.IO.Ports
Imports FPUSpreadADO

#End Region

Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the lookup for the active grid column and writes the chosen records into the grid.
    ''' Product picks can add several rows at once, starting at the active row. A UOM of "F1" makes
    ''' the actual-unit lookup offer every unit. Product lookups never touch rows already tied to a
    ''' proforma invoice, an order or a delivery chellan.
    ''' </summary>
    Private Sub GridHelp(ByVal lngActCol As Long, ByVal lngActRow As Long, ByVal UOM As String, Optional ByVal KeyType As String = "")
        ' TotTaxPerPrecedence does not hold a tax figure. The item-code column uses it to keep the
        ' PriUOM_id of the product's earlier quotation row for the rate split. It is assigned only
        ' when QuotationQtyNeeded is "N". With "Y" it keeps its starting 0, so the split compares
        ' 0 with the quotation row's UOM_Id and, for any non-zero UOM_Id, takes the
        ' per-secondary-unit case. The description column uses its own local ActUOMId for the same
        ' purpose and never reads this variable.
        Dim strConstsql As String = "", TotTaxPerPrecedence As Double
        ' strln gathers the product ids already in the grid as a comma list for the Not in clause.
        ' strConstsql gathers every extra condition handed to a search. Both start empty on each
        ' call and only grow within the one branch the Select Case runs. Every clause added to
        ' strConstsql begins with its own "and", so the pieces are joined with AND and their order
        ' does not change which records match.
        Dim strln As String = "", strColVal As String = ""
        ' ItemCodeDup, OldItemcode and strProduct are read only when a filled row's product is
        ' replaced from the description column. All three hold product ids as text produced by
        ' Val. A tag of 7 and a picked id of 7 both give "7", so the keep-or-refill tests treat
        ' them as the same product.
        Dim ItemCodeDup As String = "", OldItemcode As String = "", strProduct As String = ""
        ' The tax ledger table is read from the application folder on every call, before any other
        ' check runs. ReadXml throws if the file is absent. Table 0 must carry TaxPer, TaxCat,
        ' Customer_Name and Customer_Id.
        Dim FullName As String = System.Windows.Forms.Application.StartupPath & "\Taxledgetdetails.Xml"
        Dim DsTaxDet As New DataSet
        ' The XML is read on each call into a DataSet local to this call, so a changed ledger file
        ' takes effect at the next lookup, and the table is dropped when the call ends. The read
        ' also happens for columns that never look at tax ledgers, such as the unit and chellan
        ' columns.
        DsTaxDet.ReadXml(FullName)
        ' With inventory on, no lookup runs until a warehouse is chosen, because the stock and
        ' chellan filters below use it. An unset tag reads as 0 through Val.
        If WithInv = "Y" And Val(TxtWarehouse.Tag) = 0 Then
            MsgBox(Global_SelectWarehouse_Message, MsgBoxStyle.Information, Me.Text)
            ' Focus moves to the warehouse box and the call ends before ChangeStatic or any column
            ' handling, so the grid is left exactly as it was. The lookup runs only when it is
            ' started again with a warehouse chosen.
            TxtWarehouse.Focus()
            Exit Sub
        End If

        ' ChangeStatic runs only for users not flagged as special, and always before any column is
        ' handled.
        If Get_Special_User = "N" Then
            ChangeStatic()
        End If

        ' Inside this block, .Text, .CellTag, .CellType and .TypeHAlign all act on the cell picked
        ' by the latest .Row and .Col. Any change of .Col redirects every later read and write
        ' until it is set again, which is why .Row or .Col is set before nearly every access.
        ' Moving a line across one of these settings sends its value to a different cell.
        With GridDetails
            ' The active column decides which lookup runs. Columns not listed here do nothing.
            Select Case lngActCol
                '*********************************************************************************************************************
                Case COLItemCode
                    Dim PINoId As String = ""
                    Dim OrderNoId As String = ""
                    Dim DCNoId As String = ""
                    ' Each link is judged only by the tag of its cell on the active row. The
                    ' visible text plays no part, so a cell that shows a number but carries no
                    ' tag, or a non-numeric tag, counts as unlinked.
                    .Row = .ActiveRow
                    .Col = COLPINo
                    PINoId = Val(.CellTag)
                    .Row = .ActiveRow
                    .Col = COLOrderNo
                    OrderNoId = Val(.CellTag)
                    .Row = .ActiveRow
                    .Col = COLCustDCNo
                    DCNoId = Val(.CellTag)
                    ' PINoId and the other two ids are strings holding Val of a cell tag, so an
                    ' unset tag reads as "0". A row tied to a proforma invoice, an order or a
                    ' delivery chellan gets no product lookup and is left as it is.
                    If PINoId = "0" And OrderNoId = "0" And DCNoId = "0" Then
                        ' With SalesReq "Y" the item-code column does nothing: no search, no new
                        ' rows, no recalculation and no focus change, and the call ends with the
                        ' grid as it was. The description column behaves differently and still
                        ' returns focus.
                        If SalesReq <> "Y" Then
                            .Row = .ActiveRow
                            .Col = COLDesc
                            ' From the item-code column, only an empty row gets a lookup. A row
                            ' whose description tag already holds a product id is left unchanged;
                            ' replacing a product is done from the description column.
                            If Val(.CellTag) = 0 Then
                                ' When duplicates are not allowed, every product id already in the
                                ' grid goes into a Not in clause, so the picker cannot offer those
                                ' products again. Example: tags 5 and 9 build "5,9," and the
                                ' trailing comma is cut to give "5,9". With no products in the
                                ' grid the clause is left out, because an empty Not in list is not
                                ' valid SQL.
                                If DupProduct = "N" Then
                                    ' Rows are scanned from 1 to MaxRows. On this path the active
                                    ' row's description tag is 0, so that row adds nothing to the
                                    ' list. The scan leaves .Row on the last row it visited, which
                                    ' is why .Row is set back to lngActRow before the search text
                                    ' is read.
                                    For intRow As Integer = 1 To .MaxRows
                                        .Row = intRow
                                        .Col = COLDesc
                                        If Val(.CellTag) <> 0 Then
                                            strln = strln & Val(.CellTag) & ","
                                        End If
                                    Next
                                    If Len(Trim(strln)) > 0 Then
                                        strln = VB.Left(strln, strln.Length - 1)
                                        strConstsql = strConstsql & " And V.Product_Details_Id Not in (" & strln & ")"
                                    End If
                                End If
                                ' A new search object is created for this lookup and set to
                                ' Nothing once the grid is written, so no search state carries
                                ' over from one lookup to the next.
                                Dim objlookup As New clsGblSearch
                                'Sales Bill Multi Help
                                Dim MultiProductHelp As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                                ' The search text comes from row lngActRow. The link and empty-row
                                ' tests above and the rows written later use the grid's ActiveRow
                                ' instead.
                                .Row = lngActRow
                                If ChkItemFromQuotation.Checked = False Then
                                    ' Without a quotation, service items pass the stock filter
                                    ' even at zero stock. The quotation branch below drops that
                                    ' exception and requires Stock<>0. The warehouse condition is
                                    ' added only when a warehouse is chosen.
                                    If WithInv = "Y" And Stock_Applicable = "Y" Then
                                        If Val(TxtWarehouse.Tag) <> 0 Then
                                            ' Under WithInv "Y" the check at the start of the
                                            ' method has already required a warehouse, so on this
                                            ' path the warehouse clause is always added. Example:
                                            ' a warehouse tag of 3 adds " and Warehouse_Id = 3".
                                            strConstsql = strConstsql & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                                        End If
                                        ' The test is Stock<>0 rather than a positive-stock check.
                                        ' A product with stock below zero still passes, and only
                                        ' an exact zero is held back, unless the product is a
                                        ' service item.
                                        strConstsql = strConstsql + " and (Stock<>0  OR Servicetype='Y') "
                                    End If
                                Else
                                    If WithInv = "Y" And Stock_Applicable = "Y" Then
                                        If Val(TxtWarehouse.Tag) <> 0 Then
                                            strConstsql = strConstsql & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                                        End If
                                        strConstsql = strConstsql + " and Stock<>0 "
                                    End If
                                End If
                                ' Inactive products are never offered, whichever source the picks
                                ' come from.
                                strConstsql = strConstsql + " and V.Active = 'Y'"
                                ' The item-code cell of row lngActRow is selected here because its
                                ' trimmed text is the starting search text for whichever search
                                ' runs below.
                                .Col = COLItemCode
                                Dim ProductHelpFlg As Boolean = False
                                ' ProductHelpFlg records that the picks came from the product
                                ' master. It later decides whether discount and excise come from
                                ' the earlier quotation row (master picks) or from the picked
                                ' quotation line.
                                If ChkItemFromQuotation.Checked = False Then
                                    ' Example of the filter passed here with product 5 already in
                                    ' the grid, duplicates barred, warehouse 3 and stock checks
                                    ' on: " And V.Product_Details_Id Not in (5) and Warehouse_Id =
                                    ' 3 and (Stock<>0  OR Servicetype='Y')  and V.Active = 'Y'".
                                    MultiProductHelp = objlookup.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strConstsql, "COLItemCode")
                                    ProductHelpFlg = True
                                Else
                                    ' Quotation picks are limited to the selected customer and to
                                    ' quotations of the same local or export type as the bill.
                                    ' Users without Auth_User rights see only the quotations they
                                    ' created.
                                    strConstsql = strConstsql & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                                    If RbtExport.Checked = True Then
                                        strConstsql = strConstsql + " and QH.QuoType='Export'"
                                    Else
                                        strConstsql = strConstsql + " and QH.QuoType='Local'"
                                    End If
                                    If gblUserDet.Auth_User = "N" Then
                                        strConstsql = strConstsql & " and QH.Created_by=" & Val(gblUserId)
                                    End If
                                    ' Unlike the description column, this quotation search adds no
                                    ' company or branch clause. Besides the duplicate, stock and
                                    ' active clauses, it is narrowed only by the customer, the
                                    ' quotation type and, for users without Auth_User rights, the
                                    ' creator. Example for customer 42 on an export bill: " and
                                    ' QH.Customer_Id=42 and QH.QuoType='Export'".
                                    MultiProductHelp = objlookup.ELMEVEX_GetProductFromQuotationMultihelpNew(Trim(.Text), strConstsql, "COLItemCode")
                                    ' txtOrderNo takes the quotation reference only when
                                    ' Quotationno holds exactly one entry; otherwise it keeps its
                                    ' current text.
                                    If MultiProductHelp.Ret = True Then
                                        If MultiProductHelp.Quotationno.Length = 1 Then
                                            txtOrderNo.Text = MultiProductHelp.RefNo(0)
                                        End If
                                    End If
                                End If
                                ' When the user cancels, Ret is False: no row is added and nothing
                                ' is written. The row calculation, totals and stock refresh after
                                ' this block still run for the active row, and objlookup and
                                ' MultiProductHelp are still released.
                                If MultiProductHelp.Ret = True Then
                                    ' Each picked product gets its own row, written from the
                                    ' active row downward. Example: the empty active row is row 5
                                    ' of 5 and three products are picked. MaxRows becomes 8, rows
                                    ' 5 to 7 are filled, and row 8 stays blank for the next entry.
                                    .MaxRows = .MaxRows + MultiProductHelp.Product_Details_Id.Length
                                    Dim ixd As Long = .ActiveRow

                                    ' The picked ids are joined for one batch lookup of rates and
                                    ' stock, instead of one query per product. Example: ids 5 and
                                    ' 9 give ",5,9", and Mid from position 2 drops the leading
                                    ' comma to give "5,9".
                                    Dim strPdt As String = ""
                                    For Each pdtdetid As String In MultiProductHelp.Product_Details_Id
                                        strPdt = strPdt & "," & pdtdetid
                                    Next
                                    strPdt = Mid(strPdt, 2)
                                    '       Help based on Item Code
                                    Dim ChkItemFromQuotationRate As New DataSet
                                    ' Earlier quotation rates are looked up only for master picks.
                                    ' For quotation picks the DataSet stays new with no tables, so
                                    ' the table-count test fails for every product. Each product
                                    ' then falls through to the picked quotation line's own
                                    ' values.
                                    If ChkItemFromQuotation.Checked = False Then
                                        ' One call returns earlier quotation rows for every picked
                                        ' id, and the second argument is always 0 here. Each
                                        ' product's row is found later with a DataTable Select on
                                        ' Product_Details_Id.
                                        ChkItemFromQuotationRate = Get_Quotation_Rate_UOM(strPdt, Val(0))
                                    End If
                                    Dim ResultAct_Stock As New DataSet
                                    ' Stock is read once for all picks, and only for the current
                                    ' branch.
                                    ResultAct_Stock = Get_Stock2(strPdt, gblBranchId)
                                    ' cnt is the last array index. Three picks give 2, so the loop
                                    ' runs for i = 0, 1 and 2 and writes rows ActiveRow, ActiveRow
                                    ' + 1 and ActiveRow + 2.
                                    Dim cnt As Integer = MultiProductHelp.Product_Details_Id.Length - 1
                                    For i As Integer = 0 To cnt
                                        ' Each product's writes begin by selecting row ixd. Most
                                        ' later writes in the same pass change only .Col, so they
                                        ' all land on that row.
                                        .Row = ixd
                                        .Col = COLSno
                                        ' Every written row gets the text 1 in COLSno; this method
                                        ' does not number rows by position.
                                        .Text = 1
                                        .Col = COLItemCode
                                        ' ProductCodeRequired chooses whether the code column
                                        ' shows the product details code or the item code.
                                        If ProductCodeRequired = "Y" Then
                                            .Text = Trim(MultiProductHelp.Product_Details_Code(i))
                                        Else
                                            .Text = Trim(MultiProductHelp.ItemCode(i))
                                        End If
                                        .Col = COLDesc
                                        .Text = Trim(MultiProductHelp.Product_Details_Description(i))
                                        ' The description cell's tag is the row's product id. The
                                        ' empty-row test, the duplicate filter and the actual-unit
                                        ' lookup all read it from here.
                                        .CellTag = Val(MultiProductHelp.Product_Details_Id(i))
                                        .Col = COLBrand
                                        ' Brand and category share one cell as "brand/category",
                                        ' with the category id in the tag.
                                        .Text = Trim(MultiProductHelp.Brand(i)) + "/" + Trim(MultiProductHelp.Category_Description(i))
                                        .CellTag = Val(MultiProductHelp.Category_Id(i))
                                        .Col = COLHSNCode
                                        .Text = Trim(MultiProductHelp.P_HSNCode(i))
                                        .Col = COLMRP
                                        ' MRP is always shown with two decimals, even when
                                        ' ThreedigitsReqinSales asks for three on the rate cells.
                                        ' Example: a master MRP of 49.5 shows 49.50, and Val turns
                                        ' a blank MRP into 0.00.
                                        .Text = Format(Val(MultiProductHelp.mRP_Rate(i)), "#0.00")
                                        ' The right alignment applies only to the MRP cell,
                                        ' because it acts on the cell chosen by the latest .Col.
                                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                        ' Process rates are written twice: as returned into
                                        ' COLProcessRateinAED, and divided by the exchange rate
                                        ' into COLProcessRate. Example: 36.73 at an exchange rate
                                        ' of 3.673 gives 10.000. The division needs a non-zero
                                        ' rate in txtExRate.
                                        If ProcessReqd = "Y" Then
                                            If ThreedigitsReqinSales = "Y" Then
                                                .Col = COLProcessRateinAED
                                                ' Get_Process_Rate is called once for each of the
                                                ' two cells, so each product costs two calls. The
                                                ' first result goes through Val, so a blank or
                                                ' non-numeric return writes 0.000.
                                                .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i)))), "#0.000")
                                                .Col = COLProcessRate
                                                .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i))) / Val(txtExRate.Text)), "#0.000")
                                            Else
                                                .Col = COLProcessRateinAED
                                                .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i)))), "#0.00")
                                                .CellType = CellTypeConstants.CellTypeNumber
                                                .Col = COLProcessRate
                                                .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i))) / Val(txtExRate.Text)), "#0.00")
                                                .CellType = CellTypeConstants.CellTypeNumber
                                            End If
                                        Else
                                            ' Without process handling, both process cells are set
                                            ' to 0 so they keep nothing from an earlier product.
                                            .Col = COLProcessRateinAED
                                            .Text = Val(0)
                                            .Col = COLProcessRate
                                            .Text = Val(0)
                                        End If
                                        .Col = COLDiscountPer
                                        ' The ConQty factor, used throughout to convert between
                                        ' primary and secondary rates, is kept in the discount
                                        ' cell's tag. The discount text is set separately, and
                                        ' some paths below overwrite this tag with a ConQty taken
                                        ' from a quotation.
                                        .CellTag = Trim(MultiProductHelp.ConQty(i))
                                        .Col = COLSerial
                                        ' The serial flag is kept in the tag. With "N" the cell
                                        ' becomes static text, so no serial number can be keyed
                                        ' for that product.
                                        .CellTag = Trim(MultiProductHelp.CheckBoxSerialNo(i))
                                        ' Only an exact "N" after trimming makes the serial cell
                                        ' static text. Any other flag, including a blank one,
                                        ' leaves the cell's type as it was, while the flag itself
                                        ' is still stored in the tag.
                                        If Trim(MultiProductHelp.CheckBoxSerialNo(i)) = "N" Then
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                        End If
                                        ' ChkFlg becomes True only when an earlier quotation row
                                        ' exists for this product. Otherwise the master or
                                        ' quotation-line values below fill the row.
                                        Dim ChkFlg As Boolean = False
                                        'Help based on Item Code
                                        If Not ChkItemFromQuotationRate Is Nothing Then
                                            If ChkItemFromQuotationRate.Tables.Count > 0 Then
                                                If ChkItemFromQuotationRate.Tables(0).Rows.Count > 0 Then
                                                    ' The id goes into the DataTable filter as a quoted
                                                    ' literal. Val reduces it to a plain number first,
                                                    ' so stray characters in a picked id cannot break
                                                    ' the expression.
                                                    Dim varFilterResult As DataRow() = ChkItemFromQuotationRate.Tables(0).Select("Product_Details_Id='" & Val(MultiProductHelp.Product_Details_Id(i)) & "'")
                                                    ' When a product has several earlier quotation rows,
                                                    ' only the first row Select returns is used for
                                                    ' units, rates, quantity and MRP.
                                                    If varFilterResult.Length <> 0 Then
                                                        ' With QuotationQtyNeeded "N", the earlier other
                                                        ' description is carried over and its PriUOM_id is
                                                        ' kept in TotTaxPerPrecedence for the rate split.
                                                        ' With "Y", the cell is cleared for the user to fill
                                                        ' in.
                                                        If QuotationQtyNeeded = "N" Then
                                                            .Col = COLOtherDesc
                                                            .Text = Trim(varFilterResult(0)("OtherDesc"))
                                                            .CellTag = Val(varFilterResult(0)("PriUOM_id"))
                                                            ' TotTaxPerPrecedence is read back from the tag just
                                                            ' written, so it is Val of PriUOM_id, and a blank
                                                            ' column gives 0.
                                                            TotTaxPerPrecedence = Val(.CellTag)
                                                        Else
                                                            .Col = COLOtherDesc
                                                            .Text = ""
                                                            .CellTag = Val(0)
                                                        End If
                                                        ' Both unit cells take UOM_Id in their tags, so
                                                        ' PriUOMId below is the quotation row's UOM_Id.
                                                        ' TotTaxPerPrecedence holds its PriUOM_id. Whether
                                                        ' these two are equal is what the rate split further
                                                        ' down tests.
                                                        .Col = COLSec_Unit
                                                        .Text = Trim(varFilterResult(0)("UOM_Description"))
                                                        .CellTag = Val(varFilterResult(0)("UOM_Id"))
                                                        ' Both unit cells become static text on this path,
                                                        ' so the units taken from the earlier quotation are
                                                        ' shown but cannot be edited in the grid. The
                                                        ' fallback path further down writes units without
                                                        ' changing the cell type.
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        .Col = COLPri_Unit
                                                        .Text = Trim(varFilterResult(0)("PriUOM_Description"))
                                                        .CellTag = Val(varFilterResult(0)("UOM_Id"))
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        Dim PriUOMId As Double = Val(.CellTag)
                                                        ' With QuotationQtyNeeded "Y" this block is skipped.
                                                        ' The discount, discount amount and excise cells are
                                                        ' then not written on this path and keep whatever
                                                        ' the row already held.
                                                        If QuotationQtyNeeded = "N" Then
                                                            ' For quotation picks, discount and excise come from
                                                            ' the picked line. For master picks, they come from
                                                            ' the earlier quotation row.
                                                            If ProductHelpFlg = False Then
                                                                .Col = COLDiscountPer
                                                                .Text = Val(MultiProductHelp.DisPer(i))
                                                                .CellTag = Val(MultiProductHelp.ConQty(i))
                                                                .Col = COLDiscAmt
                                                                .Text = Val(MultiProductHelp.DisAmt(i))
                                                                .Col = COLExciseLedger
                                                                .Text = Trim(MultiProductHelp.DutyLedger(i))
                                                                .CellTag = Val(MultiProductHelp.ExciseId(i))
                                                                .Col = COLExcisePer
                                                                .Text = Trim(MultiProductHelp.DutyPer(i))
                                                            Else
                                                                .Col = COLDiscountPer
                                                                .Text = Val(varFilterResult(0)("DisPer"))
                                                                .CellTag = Val(varFilterResult(0)("ConQty"))
                                                                .Col = COLDiscAmt
                                                                .Text = Val(varFilterResult(0)("Rate"))
                                                                .Col = COLExciseLedger
                                                                .Text = Trim(varFilterResult(0)("ExciseLedger"))
                                                                .CellTag = Val(varFilterResult(0)("ExciseId"))
                                                                .Col = COLExcisePer
                                                                .Text = Trim(varFilterResult(0)("ExcisePer"))
                                                            End If
                                                        End If


                                                        ' With uomhelpreq "Y", the actual unit text is left
                                                        ' blank so a unit has to be chosen from the unit
                                                        ' lookup. In both cases the tag is preset to the
                                                        ' primary unit id.
                                                        If uomhelpreq = "Y" Then
                                                            .Col = COLAct_Unit
                                                            .Text = ""
                                                            .CellTag = Val(varFilterResult(0)("PriUOM_Id"))
                                                        Else
                                                            .Col = COLAct_Unit
                                                            .Text = Trim(varFilterResult(0)("PriUOM_Description"))
                                                            .CellTag = Val(varFilterResult(0)("PriUOM_Id"))
                                                        End If

                                                        ' MRP from the earlier quotation row replaces the
                                                        ' master MRP written earlier in this loop.
                                                        .Col = COLMRP
                                                        .Text = Format(Val(varFilterResult(0)("MRP_Rate")), "#0.00")
                                                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                        ' UOMtype is one value for the whole pick, not one
                                                        ' per product. For "S", the stored rate is
                                                        ' multiplied by ConQty for the actual, primary and
                                                        ' product sales rates, and the net rate adds tax on
                                                        ' top. Example: rate 2.50, ConQty 12 and 5% tax give
                                                        ' an actual rate of 30.00 and a net rate of 31.50.
                                                        If Trim(MultiProductHelp.UOMtype) = "S" Then
                                                            ' ThreedigitsReqinSales selects three decimals. The
                                                            ' two-decimal path also turns the cells into number
                                                            ' cells; the three-decimal path leaves the cell type
                                                            ' as it was.
                                                            If ThreedigitsReqinSales = "Y" Then
                                                                .Col = COLAct_Rate
                                                                .Text = Format((Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i))), "#0.000")
                                                                .Col = COLNetrate
                                                                .Text = Format((Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100), "#0.000")
                                                                .Col = COLPri_Rate
                                                                .Text = Format((Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i))), "#0.000")
                                                                .Col = COLSec_Rate
                                                                ' The secondary rate keeps the stored rate unscaled.
                                                                ' Example: a stored 2.50 with ConQty 12 writes 2.500
                                                                ' here, beside 30.000 in the actual and primary rate
                                                                ' cells.
                                                                .Text = Format((Val(varFilterResult(0)("Rate"))), "#0.000")
                                                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                                .Col = ColProductSalesRate
                                                                ' Under "S" the product sales rate matches the
                                                                ' scaled primary rate, so the same example writes
                                                                ' 30.000 here. In this column the product sales rate
                                                                ' is set only on the earlier-quotation path; the
                                                                ' fallback leaves it as the row had it.
                                                                .Text = Format((Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i))), "#0.000")
                                                            Else
                                                                .Col = COLAct_Rate
                                                                .Text = Format((Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i))), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .Col = COLNetrate
                                                                .Text = Format((Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .Col = COLPri_Rate
                                                                .Text = Format((Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i))), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .Col = COLSec_Rate
                                                                ' In the two-decimal path only the secondary rate
                                                                ' follows Gen_Roundoff_Format. The actual, net,
                                                                ' primary and product sales rates are fixed at two
                                                                ' decimals, and all five become number cells.
                                                                .Text = Format((Val(varFilterResult(0)("Rate"))), Gen_Roundoff_Format)
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                                .Col = ColProductSalesRate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                            End If
                                                            ' Under "S", the stored quantity is divided by
                                                            ' ConQty: 24 with ConQty 12 shows 2. With
                                                            ' QuotationQtyNeeded "Y", the quantity starts at 0
                                                            ' so the user must enter it.
                                                            If QuotationQtyNeeded = "Y" Then
                                                                .Col = COLAct_Qty
                                                                .Text = 0
                                                            Else
                                                                .Col = COLAct_Qty
                                                                ' The quotient is written without formatting: 24
                                                                ' with ConQty 12 shows 2, but 25 shows
                                                                ' 2.08333333333333.
                                                                .Text = Val(varFilterResult(0)("Quantity")) / Val(MultiProductHelp.ConQty(i))
                                                            End If
                                                        Else
                                                            If ThreedigitsReqinSales = "Y" Then
                                                                .Col = COLAct_Rate
                                                                ' Without "S", the stored rate is used as it is for
                                                                ' the actual rate, and the net rate adds the
                                                                ' product's tax. Example: 100 at 18% gives 118.00.
                                                                .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                                .Col = COLNetrate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")

                                                                ' Without "S" the product sales rate is the stored
                                                                ' rate as it is: a stored 100 writes 100.000 here at
                                                                ' three decimals.
                                                                .Col = ColProductSalesRate
                                                                .Text = Format((Val(varFilterResult(0)("Rate"))), "#0.000")
                                                            Else
                                                                .Col = COLAct_Rate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .Col = COLNetrate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .Col = ColProductSalesRate
                                                                .Text = Format((Val(varFilterResult(0)("Rate"))), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                            End If

                                                            ' When the earlier quotation row's PriUOM_id equals
                                                            ' its UOM_Id, the stored rate is taken as per
                                                            ' primary unit, and the secondary rate is the rate
                                                            ' times ConQty. Otherwise the rate is per secondary
                                                            ' unit, and the primary rate is the rate divided by
                                                            ' ConQty. Example: rate 120 and ConQty 12 give
                                                            ' primary 120 and secondary 1440 in the first case,
                                                            ' and primary 10 and secondary 120 in the second.
                                                            If TotTaxPerPrecedence = PriUOMId Then
                                                                If ThreedigitsReqinSales = "Y" Then
                                                                    .Col = COLPri_Rate
                                                                    .Text = Format((Val(varFilterResult(0)("Rate"))), "#0.000")
                                                                    .Col = COLSec_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")

                                                                    .Col = COLPurRate
                                                                    ' The master purchase rate is divided by ConQty for
                                                                    ' COLPurRate and COLAct_PurchaseRate, while
                                                                    ' COLSec_PurchaseRate takes it whole. Example: 1440
                                                                    ' with ConQty 12 gives 120.
                                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i)), "#0.000")

                                                                    .Col = COLSec_PurchaseRate
                                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)), "#0.000")

                                                                    .Col = COLAct_PurchaseRate
                                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                Else
                                                                    .Col = COLPri_Rate
                                                                    ' In the two-decimal path the primary and secondary
                                                                    ' rates follow Gen_Roundoff_Format, while the three
                                                                    ' purchase cells are fixed at two decimals. All five
                                                                    ' become number cells.
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                    .Col = COLSec_Rate
                                                                    .Text = Format((Val(varFilterResult(0)("Rate"))) * Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                                                    .CellType = CellTypeConstants.CellTypeNumber

                                                                    .Col = COLPurRate
                                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                    .Col = COLSec_PurchaseRate
                                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)), "#0.00")
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                    .Col = COLAct_PurchaseRate
                                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                End If
                                                            Else
                                                                If ThreedigitsReqinSales = "Y" Then
                                                                    .Col = COLPri_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")) / Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                    .Col = COLSec_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                                Else
                                                                    .Col = COLPri_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")) / Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                    .Col = COLSec_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                End If
                                                                ' In this per-secondary-unit case the purchase cells
                                                                ' are written without formatting.
                                                                ' COLAct_PurchaseRate takes the purchase rate whole,
                                                                ' unlike the case above. Example: 1440 with ConQty
                                                                ' 12 writes 1440 to COLSec_PurchaseRate and
                                                                ' COLAct_PurchaseRate, and 120 to COLPurRate.
                                                                .Col = COLSec_PurchaseRate
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i))

                                                                .Col = COLAct_PurchaseRate
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i))

                                                                .Col = COLPurRate
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i))
                                                            End If
                                                            If QuotationQtyNeeded = "Y" Then
                                                                .Col = COLAct_Qty
                                                                .Text = 0
                                                            Else
                                                                .Col = COLAct_Qty
                                                                ' Without "S" the stored quantity is copied
                                                                ' unscaled: 24 stays 24, whatever ConQty is.
                                                                .Text = Val(varFilterResult(0)("Quantity"))
                                                            End If
                                                        End If
                                                        ' The CGST cell briefly holds the total tax
                                                        ' percentage so its text can go into strColVal. The
                                                        ' CGST share written further down replaces it, so
                                                        ' nothing after that point can read the total from
                                                        ' this cell.
                                                        .Col = COLCGSTPer
                                                        .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        ChkFlg = True
                                                        ' For a product with an earlier quotation row,
                                                        ' strColVal becomes " - " plus the tax percentage,
                                                        ' and the sales rate is put in front of it below.
                                                        ' Example: sales rate 120 and 18% tax show "120.00 -
                                                        ' 18.00" with a two-decimal Gen_Roundoff_Format.
                                                        strColVal = " - " + Trim(.Text)

                                                    Else
                                                        ' A product missing from a non-empty quotation
                                                        ' result takes the fallback below, the same as a
                                                        ' product with no quotation data at all.
                                                        ChkFlg = False
                                                    End If
                                                Else
                                                    ' With no earlier quotation rows at all, the suffix
                                                    ' is " - 0.00 " and the tax percentage is put in
                                                    ' front of it below. Example: 18% tax gives "18.00 -
                                                    ' 0.00 ".
                                                    strColVal = " - 0.00 "
                                                End If
                                            Else
                                                strColVal = " - 0.00 "
                                            End If
                                        End If
                                        ' ChkFlg stays False in three cases. Quotation picks reach
                                        ' it because their rate DataSet has no tables. Master
                                        ' picks reach it when the product has no earlier quotation
                                        ' row, or when the rate lookup returned Nothing.
                                        If ChkFlg = False Then
                                            .Row = ixd
                                            ' In the fallback the unit cells' types are not
                                            ' changed, unlike the static text set when an earlier
                                            ' quotation row is found. The units come from the
                                            ' picked record.
                                            .Col = COLSec_Unit
                                            .Text = Trim(MultiProductHelp.SUOM_Description(i))
                                            ' The secondary unit's tag comes from Snd_UOM, while
                                            ' the primary and actual unit tags both take UOM_Id.
                                            ' Until a unit is chosen, the actual unit therefore
                                            ' equals the primary unit.
                                            .CellTag = Val(MultiProductHelp.Snd_UOM(i))

                                            .Row = ixd
                                            .Col = COLPri_Unit
                                            .Text = Trim(MultiProductHelp.UOM_Description(i))
                                            .CellTag = Val(MultiProductHelp.UOM_Id(i))

                                            ' The actual unit follows the same rule as above:
                                            ' blank text under uomhelpreq "Y", with the primary
                                            ' unit id in the tag either way.
                                            If uomhelpreq = "Y" Then
                                                .Row = ixd
                                                .Col = COLAct_Unit
                                                .Text = ""
                                                .CellTag = Val(MultiProductHelp.UOM_Id(i))
                                            Else
                                                .Row = ixd
                                                .Col = COLAct_Unit
                                                .Text = Trim(MultiProductHelp.UOM_Description(i))
                                                .CellTag = Val(MultiProductHelp.UOM_Id(i))
                                            End If

                                            ' Master picks take the product's sales rate as the
                                            ' primary rate, and the secondary rate divides it by
                                            ' ConQty. Example: 120 with ConQty 12 gives 10.
                                            If ChkItemFromQuotation.Checked = False Then
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Row = ixd
                                                    .Col = COLAct_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                                    .Row = ixd
                                                    .Col = COLNetrate
                                                    ' The net rate adds the product tax to the master
                                                    ' sales rate: 120 at 5% writes 126.000.
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                    .Row = ixd
                                                    .Col = COLSec_Rate
                                                    ' A ConQty of 0 makes this Double division produce
                                                    ' Infinity or NaN instead of raising an error.
                                                    .Text = Format((Val(MultiProductHelp.Sales_Rate(i))) / Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                    .Row = ixd
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")

                                                Else
                                                    .Row = ixd
                                                    .Col = COLAct_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLNetrate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLSec_Rate
                                                    ' In the two-decimal path only the secondary rate
                                                    ' follows Gen_Roundoff_Format. A sales rate of 120
                                                    ' with ConQty 12 gives 10 in that format, beside
                                                    ' 120.00 in the actual and primary cells.
                                                    .Text = Format((Val(MultiProductHelp.Sales_Rate(i))) / Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber

                                                End If
                                            Else
                                                ' For quotation picks, QuotationQtyNeeded "Y" blanks
                                                ' quantity, discount, excise and other description
                                                ' so each must be entered. Otherwise they are copied
                                                ' from the quotation line.
                                                If QuotationQtyNeeded = "Y" Then
                                                    .Col = COLAct_Qty
                                                    ' Quantity is blanked here, whereas the
                                                    ' earlier-quotation path writes 0, so the cell shows
                                                    ' empty until a quantity is keyed. The discount and
                                                    ' excise tags are set to 0 along with it.
                                                    .Text = ""
                                                    .Col = COLDiscountPer
                                                    .Text = ""
                                                    .CellTag = Val(0)
                                                    .Col = COLExciseLedger
                                                    .Text = ""
                                                    .CellTag = Val(0)
                                                    .Col = COLExcisePer
                                                    .Text = ""
                                                    .Col = COLOtherDesc
                                                    .Text = ""
                                                Else
                                                    .Col = COLAct_Qty
                                                    ' The quotation quantity goes through Val unscaled.
                                                    ' A blank quotation quantity writes 0, and a
                                                    ' quantity of 24 stays 24 whatever ConQty is.
                                                    .Text = Val(MultiProductHelp.Quotation_Qty(i))
                                                    .Col = COLDiscountPer
                                                    .Text = Val(MultiProductHelp.DisPer(i))
                                                    .CellTag = Val(MultiProductHelp.ConQty(i))
                                                    .Col = COLExciseLedger
                                                    .Text = Trim(MultiProductHelp.DutyLedger(i))
                                                    .CellTag = Val(MultiProductHelp.ExciseId(i))
                                                    .Col = COLExcisePer
                                                    .Text = Val(MultiProductHelp.DutyPer(i))
                                                    .Col = COLOtherDesc
                                                    .Text = Trim(MultiProductHelp.OtherDesc(i))
                                                End If
                                                ' The quotation rate goes unchanged into the actual,
                                                ' secondary and primary rate cells.
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Row = ixd
                                                    .Col = COLAct_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.000")
                                                    .Row = ixd
                                                    .Col = COLNetrate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                    .Row = ixd
                                                    .Col = COLSec_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.000")
                                                    .Row = ixd
                                                    .Col = COLPri_Rate
                                                    ' Example: a quotation rate of 75 writes 75.000 to
                                                    ' the actual, secondary and primary cells and, at
                                                    ' 18% tax, 88.500 to the net rate.
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.000")
                                                Else
                                                    .Row = ixd
                                                    .Col = COLAct_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLNetrate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLSec_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), Gen_Roundoff_Format)
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                End If
                                            End If
                                            .Row = ixd
                                            ' The CGST cell is selected on row ixd again because
                                            ' the rate writes above moved .Col. It takes the full
                                            ' tax percentage for now; the CGST share written
                                            ' further down replaces it.
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            ' The combined text goes both into the CGST tag and
                                            ' onto the label, so the label shows the product
                                            ' written last.
                                            strColVal = Trim(.Text) + strColVal
                                            .CellTag = strColVal
                                            LabelSalRateQcRate.Text = strColVal
                                            ' This fallback writes the purchase rate whole into
                                            ' COLPurRate and COLAct_PurchaseRate, and divides it
                                            ' by ConQty for COLSec_PurchaseRate. Example: 1440
                                            ' with ConQty 12 gives 120.
                                            .Row = ixd
                                            .Col = COLPurRate
                                            .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)), Gen_Roundoff_Format)

                                            .Row = ixd
                                            .Col = COLSec_PurchaseRate
                                            .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                            .Row = ixd
                                            .Col = COLAct_PurchaseRate
                                            .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)), Gen_Roundoff_Format)

                                        Else
                                            strColVal = Format(Val(MultiProductHelp.Sales_Rate(i)), Gen_Roundoff_Format) + strColVal
                                            ' The current cell is still the CGST cell selected on
                                            ' the earlier-quotation path, so the combined text
                                            ' goes into that cell's tag.
                                            .CellTag = strColVal
                                            LabelSalRateQcRate.Text = strColVal
                                        End If

                                        ' SQty_On_Hand goes into the secondary-quantity tag, and
                                        ' the stock box shows it divided by ConQty. Example: 120
                                        ' on hand with ConQty 12 shows 10.00. With several picks
                                        ' the box ends up with the last product's stock. A product
                                        ' with no stock row leaves both the tag and the box
                                        ' unchanged.
                                        Dim StockId As String = Val(MultiProductHelp.Product_Details_Id(i))
                                        If Not ResultAct_Stock Is Nothing Then
                                            If ResultAct_Stock.Tables.Count > 0 Then
                                                If ResultAct_Stock.Tables(0).Rows.Count > 0 Then
                                                    ' Stock rows are filtered by the quoted id, like the
                                                    ' quotation rows, and only the first match is read.
                                                    Dim varFilterResult As DataRow() = ResultAct_Stock.Tables(0).Select("Product_Details_Id='" & StockId & "'")
                                                    If varFilterResult.Length <> 0 Then
                                                        .Col = COLSec_Qty
                                                        .CellTag = Val(varFilterResult(0)("SQty_On_Hand"))
                                                        TextBoxStockQty.Text = Format((Val(varFilterResult(0)("SQty_On_Hand")) / Val(MultiProductHelp.ConQty(i))), "#0.00")
                                                    End If
                                                End If

                                            End If
                                        End If

                                        ' GST holds the total rate. IGST below takes the same
                                        ' total, while CGST and SGST take their own shares.
                                        .Col = COLGSTPer
                                        ' The GST, CGST, SGST and IGST cells all become static
                                        ' text, so the tax split shown comes only from the picked
                                        ' record.
                                        .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                        ' Each non-zero share is matched to a ledger in the tax
                                        ' XML by TaxPer and TaxCat, and that entry's Customer_Name
                                        ' and Customer_Id fill the ledger cell. A zero share
                                        ' leaves the ledger cell untouched. When no entry matches,
                                        ' a message is shown for that product and the loop goes
                                        ' on.
                                        .Col = COLCGSTPer
                                        .Text = Format(Val(MultiProductHelp.CGSTPer(i)), Gen_Roundoff_Format)
                                        ' TaxPer is a Single, so the filter gets its shortest text
                                        ' form: 9.00 becomes "9" and 2.50 becomes "2.5". The XML's
                                        ' TaxPer values must be written the same way. If ReadXml
                                        ' loads the file without a schema, every column is a
                                        ' string, so the match is textual and "9.00" would not
                                        ' match "9". The text also follows the current culture's
                                        ' decimal separator.
                                        Dim TaxPer As Single = Format(Val(MultiProductHelp.CGSTPer(i)), Gen_Roundoff_Format)
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            ' Example: a 9% CGST share builds the filter TaxPer
                                            ' ='9' AND TaxCat = 'CGST'. When several ledger
                                            ' entries match, the first one fills the cell.
                                            Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & TaxPer & "' AND TaxCat = 'CGST' ")
                                            If rowTax.Length > 0 Then
                                                .Col = COLCGSTDesc
                                                .Text = Trim(rowTax(0)("Customer_Name"))
                                                .CellTag = Val(rowTax(0)("Customer_Id"))
                                            Else
                                                ' The message names neither the product nor the
                                                ' share, and the ledger cell keeps its previous text
                                                ' and tag.
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        .Col = COLSGSTPer
                                        ' The SGST share is written to its cell and matched to a
                                        ' ledger exactly as the CGST share is, but under TaxCat
                                        ' "SGST".
                                        .Text = Format(Val(MultiProductHelp.SGSTPer(i)), Gen_Roundoff_Format)
                                        Dim TaxSPer As Single = Format(Val(MultiProductHelp.SGSTPer(i)), Gen_Roundoff_Format)
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & TaxSPer & "' AND TaxCat = 'SGST' ")
                                            If rowTax.Length > 0 Then
                                                .Col = COLSGSTDesc
                                                .Text = Trim(rowTax(0)("Customer_Name"))
                                                .CellTag = Val(rowTax(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        ' IGST takes the whole tax percentage, so every row
                                        ' carries both the CGST and SGST shares and the IGST
                                        ' total. Which of them applies is not decided here.
                                        .Col = COLIGSTPer
                                        .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                        ' The IGST filter value comes from the full tax
                                        ' percentage. An 18% product looks for TaxPer "18" under
                                        ' TaxCat "IGST", even when its CGST and SGST shares were
                                        ' matched as 9.
                                        Dim IgstTaxPer As Single = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & IgstTaxPer & "' AND TaxCat = 'IGST' ")
                                            If rowTax.Length > 0 Then
                                                .Col = COLIGSTDesc
                                                .Text = Trim(rowTax(0)("Customer_Name"))
                                                .CellTag = Val(rowTax(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        ' ixd moves to the next row only after every cell for this
                                        ' product is written.
                                        ixd = ixd + 1
                                    Next
                                End If
                                ' The row calculation, the totals and the stock refresh are all
                                ' called with the active row, which is the first row written by
                                ' this pick.
                                objlookup = Nothing
                                MultiProductHelp = Nothing
                                GridCalculationRows(GridDetails.ActiveRow)
                                TotalCallAmt(GridDetails.ActiveRow)
                                GetStockRow(GridDetails.ActiveRow)
                            End If
                        End If
                    End If
                ' The description column works like the item-code column, but it searches by name
                ' and adds company and branch to the quotation filter. It also lets a filled row
                ' change its product.
                Case COLDesc
                    Dim PINoId As String = ""
                    Dim OrderNoId As String = ""
                    Dim DCNoId As String = ""
                    .Row = .ActiveRow
                    .Col = COLPINo
                    PINoId = Val(.CellTag)
                    .Row = .ActiveRow
                    .Col = COLOrderNo
                    OrderNoId = Val(.CellTag)
                    .Row = .ActiveRow
                    .Col = COLCustDCNo
                    DCNoId = Val(.CellTag)
                    If PINoId = "0" And OrderNoId = "0" And DCNoId = "0" Then
                        ' With SalesReq "Y" no search runs from this column. Focus still returns
                        ' to the description cell at the end, because that step sits outside this
                        ' test.
                        If SalesReq <> "Y" Then
                            .Row = .ActiveRow
                            .Col = COLDesc
                            ' A zero description tag means the row has no product yet and leads to
                            ' the empty-row path. A row that already has a product goes to the
                            ' replace branch further down.
                            If Val(.CellTag) = 0 Then
                                'New product in an empty row
                                If DupProduct = "N" Then
                                    ' This scan matches the item-code column's: every product id
                                    ' already in the grid is barred from the picker. Example: tags
                                    ' 3 and 8 add " And V.Product_Details_Id Not in (3,8)".
                                    For intRow As Integer = 1 To .MaxRows
                                        .Row = intRow
                                        .Col = COLDesc
                                        If Val(.CellTag) <> 0 Then
                                            strln = strln & Val(.CellTag) & ","
                                        End If
                                    Next
                                    If Len(Trim(strln)) > 0 Then
                                        strln = VB.Left(strln, strln.Length - 1)
                                        strConstsql = strConstsql & " And V.Product_Details_Id Not in (" & strln & ")"
                                    End If
                                End If
                                Dim objlookup As New clsGblSearch
                                Dim MultiProductHelp As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                                .Row = lngActRow
                                If ChkItemFromQuotation.Checked = False Then
                                    If WithInv = "Y" And Stock_Applicable = "Y" Then
                                        If Val(TxtWarehouse.Tag) <> 0 Then
                                            strConstsql = strConstsql & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                                        End If
                                        strConstsql = strConstsql + " and (Stock<>0  OR Servicetype='Y' )"
                                    End If
                                Else
                                    If WithInv = "Y" And Stock_Applicable = "Y" Then
                                        If Val(TxtWarehouse.Tag) <> 0 Then
                                            strConstsql = strConstsql & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                                        End If
                                        strConstsql = strConstsql + " and Stock<>0 "
                                    End If
                                End If
                                strConstsql = strConstsql + " and V.Active = 'Y'"
                                .Col = COLDesc
                                Dim ProductHelpFlg As Boolean = False
                                ' The last argument tells the search which column started it:
                                ' "COLProduct" here, "COLItemCode" in the item-code branch.
                                If ChkItemFromQuotation.Checked = False Then
                                    ' Here the starting search text is the trimmed description of
                                    ' row lngActRow, not the item code.
                                    MultiProductHelp = objlookup.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strConstsql, "COLProduct")
                                    ProductHelpFlg = True
                                Else
                                    strConstsql = strConstsql & " and QH.Company_Id=" & Val(gblCompId)
                                    strConstsql = strConstsql & " and QH.Branch_Id=" & Val(gblBranchId)
                                    ' Example: company 1, branch 2, customer 42, a local bill and
                                    ' a user without Auth_User rights whose id is 7 add " and
                                    ' QH.Company_Id=1 and QH.Branch_Id=2 and QH.Customer_Id=42 and
                                    ' QH.QuoType='Local' and QH.Created_by=7". These clauses come
                                    ' after the duplicate, stock and active clauses.
                                    strConstsql = strConstsql & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                                    If RbtExport.Checked = True Then
                                        strConstsql = strConstsql + " and QH.QuoType='Export'"
                                    Else
                                        strConstsql = strConstsql + " and QH.QuoType='Local'"
                                    End If
                                    If gblUserDet.Auth_User = "N" Then
                                        strConstsql = strConstsql & " and QH.Created_by=" & Val(gblUserId)
                                    End If
                                    MultiProductHelp = objlookup.ELMEVEX_GetProductFromQuotationMultihelpNew(Trim(.Text), strConstsql, "COLProduct")
                                    If MultiProductHelp.Ret = True Then
                                        If MultiProductHelp.Quotationno.Length = 1 Then
                                            txtOrderNo.Text = MultiProductHelp.RefNo(0)
                                        End If
                                    End If
                                End If
                                ' Rows grow exactly as in the item-code branch: one new row per
                                ' pick, written from the active row downward.
                                If MultiProductHelp.Ret = True Then
                                    .MaxRows = .MaxRows + MultiProductHelp.Product_Details_Id.Length
                                    Dim ixd As Long = .ActiveRow
                                    Dim strPdt As String = ""
                                    For Each pdtdetid As String In MultiProductHelp.Product_Details_Id
                                        strPdt = strPdt & "," & pdtdetid
                                    Next
                                    strPdt = Mid(strPdt, 2)
                                    Dim ChkItemFromQuotationRate As New DataSet
                                    If ChkItemFromQuotation.Checked = False Then
                                        ChkItemFromQuotationRate = Get_Quotation_Rate_UOM(strPdt, Val(0))
                                    End If
                                    Dim ResultAct_Stock As New DataSet
                                    ResultAct_Stock = Get_Stock2(strPdt, gblBranchId)
                                    Dim cnt As Integer = MultiProductHelp.Product_Details_Id.Length - 1
                                    For i As Integer = 0 To cnt
                                        .Row = ixd
                                        .Col = COLSno
                                        .Text = 1
                                        .Row = ixd
                                        .Col = COLItemCode
                                        If ProductCodeRequired = "Y" Then
                                            .Text = Trim(MultiProductHelp.Product_Details_Code(i))
                                        Else
                                            .Text = Trim(MultiProductHelp.ItemCode(i))
                                        End If
                                        .Row = ixd
                                        .Col = COLDesc
                                        .Text = Trim(MultiProductHelp.Product_Details_Description(i))
                                        .CellTag = Val(MultiProductHelp.Product_Details_Id(i))
                                        ' Unlike the item-code column, the brand cell's tag is not
                                        ' written here, so it keeps whatever tag the row held.
                                        .Col = COLBrand
                                        .Text = Trim(MultiProductHelp.Brand(i)) + "/" + Trim(MultiProductHelp.Category_Description(i))
                                        .Col = COLHSNCode
                                        .Text = Trim(MultiProductHelp.P_HSNCode(i))
                                        ' The master MRP written here is replaced by the earlier
                                        ' quotation row's MRP when such a row exists.
                                        .Col = COLMRP
                                        .Text = Format(Val(MultiProductHelp.mRP_Rate(i)), "#0.00")
                                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                        If ProcessReqd = "Y" Then
                                            If ThreedigitsReqinSales = "Y" Then
                                                .Col = COLProcessRateinAED
                                                .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i)))), "#0.000")
                                                .Col = COLProcessRate
                                                .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i))) / Val(txtExRate.Text)), "#0.000")
                                            Else
                                                .Col = COLProcessRateinAED
                                                .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i)))), "#0.00")
                                                .CellType = CellTypeConstants.CellTypeNumber
                                                .Col = COLProcessRate
                                                .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i))) / Val(txtExRate.Text)), "#0.00")
                                                .CellType = CellTypeConstants.CellTypeNumber
                                            End If
                                        Else
                                            .Col = COLProcessRateinAED
                                            .Text = Val(0)
                                            .Col = COLProcessRate
                                            .Text = Val(0)
                                        End If
                                        ' ColProductSalesRate takes the master sales rate,
                                        ' multiplied by ConQty when UOMtype is "S". Example: 10
                                        ' with ConQty 12 gives 120.
                                        .Col = COLDiscountPer
                                        .CellTag = Trim(MultiProductHelp.ConQty(i))
                                        ' Unlike the item-code column, this column writes the
                                        ' product sales rate for every pick, before any earlier
                                        ' quotation row is consulted. The earlier-quotation path
                                        ' below does not overwrite it.
                                        If Trim(MultiProductHelp.UOMtype) = "S" Then
                                            If ThreedigitsReqinSales = "Y" Then
                                                .Col = ColProductSalesRate
                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i) * Val(MultiProductHelp.ConQty(i))), "#0.000")
                                            Else
                                                .Col = ColProductSalesRate
                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i) * Val(MultiProductHelp.ConQty(i))), "#0.00")
                                                .CellType = CellTypeConstants.CellTypeNumber
                                            End If
                                        Else
                                            If ThreedigitsReqinSales = "Y" Then
                                                .Col = ColProductSalesRate
                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                            Else
                                                .Col = ColProductSalesRate
                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                .CellType = CellTypeConstants.CellTypeNumber
                                            End If
                                        End If
                                        .Col = COLSerial
                                        .CellTag = Trim(MultiProductHelp.CheckBoxSerialNo(i))
                                        If Trim(MultiProductHelp.CheckBoxSerialNo(i)) = "N" Then
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                        End If
                                        ' ActUOMId and PriUOMId start at 0 for every product.
                                        ' ActUOMId comes from the other-description tag or, when
                                        ' uomhelpreq is "Y", from the actual-unit tag. If neither
                                        ' sets it, it stays 0, and the rate split below treats the
                                        ' stored rate as per secondary unit whenever PriUOMId is
                                        ' non-zero.
                                        Dim ActUOMId As Double = 0
                                        Dim PriUOMId As Double = 0
                                        Dim ChkFlg As Boolean = False
                                        If Not ChkItemFromQuotationRate Is Nothing Then
                                            If ChkItemFromQuotationRate.Tables.Count > 0 Then
                                                If ChkItemFromQuotationRate.Tables(0).Rows.Count > 0 Then
                                                    Dim varFilterResult As DataRow() = ChkItemFromQuotationRate.Tables(0).Select("Product_Details_Id='" & Val(MultiProductHelp.Product_Details_Id(i)) & "'")
                                                    If varFilterResult.Length <> 0 Then
                                                        If QuotationQtyNeeded = "N" Then
                                                            .Col = COLOtherDesc
                                                            .Text = Trim(varFilterResult(0)("OtherDesc"))
                                                            .CellTag = Val(varFilterResult(0)("PriUOM_id"))
                                                            ' With QuotationQtyNeeded "N", ActUOMId takes the
                                                            ' earlier row's PriUOM_id. Under uomhelpreq "Y" it
                                                            ' is set again further down from the same column,
                                                            ' read through the actual-unit tag, so both routes
                                                            ' give the same number.
                                                            ActUOMId = Val(.CellTag)
                                                        Else
                                                            .Col = COLOtherDesc
                                                            .Text = ""
                                                            .CellTag = Val(0)
                                                        End If
                                                        .Col = COLSec_Unit
                                                        .Text = Trim(varFilterResult(0)("UOM_Description"))
                                                        .CellTag = Val(varFilterResult(0)("UOM_Id"))
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        .Col = COLPri_Unit
                                                        .Text = Trim(varFilterResult(0)("PriUOM_Description"))
                                                        .CellTag = Val(varFilterResult(0)("UOM_Id"))
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        ' PriUOMId is the earlier row's UOM_Id, read back
                                                        ' from the primary-unit tag, so the split below
                                                        ' compares that row's PriUOM_id with its UOM_Id.
                                                        ' Example: 4 and 4 take the per-primary-unit case; 4
                                                        ' and 9 take the per-secondary-unit case.
                                                        PriUOMId = Val(.CellTag)
                                                        If QuotationQtyNeeded = "N" Then
                                                            If ProductHelpFlg = False Then
                                                                .Col = COLDiscountPer
                                                                .Text = Val(MultiProductHelp.DisPer(i))
                                                                .CellTag = Val(MultiProductHelp.ConQty(i))
                                                                .Col = COLDiscAmt
                                                                .Text = Val(MultiProductHelp.DisAmt(i))
                                                                .Col = COLExciseLedger
                                                                .Text = Trim(MultiProductHelp.DutyLedger(i))
                                                                .CellTag = Val(MultiProductHelp.ExciseId(i))
                                                                .Col = COLExcisePer
                                                                .Text = Trim(MultiProductHelp.DutyPer(i))
                                                            Else
                                                                .Col = COLDiscountPer
                                                                .Text = Val(varFilterResult(0)("DisPer"))
                                                                .CellTag = Val(varFilterResult(0)("ConQty"))
                                                                .Col = COLDiscAmt
                                                                .Text = Val(varFilterResult(0)("Rate"))
                                                                .Col = COLExciseLedger
                                                                .Text = Trim(varFilterResult(0)("ExciseLedger"))
                                                                .CellTag = Val(varFilterResult(0)("ExciseId"))
                                                                .Col = COLExcisePer
                                                                .Text = Trim(varFilterResult(0)("ExcisePer"))
                                                            End If
                                                        End If
                                                        If uomhelpreq = "Y" Then
                                                            .Col = COLAct_Unit
                                                            .Text = ""
                                                            .CellTag = Val(varFilterResult(0)("PriUOM_Id"))
                                                            ActUOMId = Val(.CellTag)
                                                        Else
                                                            .Col = COLAct_Unit
                                                            .Text = Trim(varFilterResult(0)("PriUOM_Description"))
                                                            .CellTag = Val(varFilterResult(0)("PriUOM_Id"))
                                                        End If
                                                        .Col = COLMRP
                                                        .Text = Format(Val(varFilterResult(0)("MRP_Rate")), "#0.00")
                                                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                        If Trim(MultiProductHelp.UOMtype) = "S" Then
                                                            If ThreedigitsReqinSales = "Y" Then
                                                                .Col = COLAct_Rate
                                                                ' Under "S" the rates scale by ConQty as in the
                                                                ' item-code column. Example: a stored 3 with ConQty
                                                                ' 10 and 5% tax writes 30.000 to the actual and
                                                                ' primary cells, 31.500 to the net rate and 3.000 to
                                                                ' the secondary cell.
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                .Col = COLNetrate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                                .Col = COLPri_Rate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                .Col = COLSec_Rate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                            Else
                                                                .Col = COLAct_Rate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .Col = COLNetrate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .Col = COLPri_Rate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .Col = COLSec_Rate
                                                                .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                            End If
                                                            If QuotationQtyNeeded = "Y" Then
                                                                .Col = COLAct_Qty
                                                                .Text = 0
                                                            Else
                                                                .Col = COLAct_Qty
                                                                .Text = Val(varFilterResult(0)("Quantity")) / Val(MultiProductHelp.ConQty(i))
                                                            End If
                                                        Else
                                                            .Col = COLAct_Rate
                                                            If ThreedigitsReqinSales = "Y" Then
                                                                .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                            Else
                                                                .Text = Format(Val(varFilterResult(0)("Rate")), "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                            End If
                                                            .Col = COLNetrate
                                                            If ThreedigitsReqinSales = "Y" Then
                                                                ' Here the net rate uses the tax percentage stored
                                                                ' on the earlier quotation row, not the master's tax
                                                                ' percentage.
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * (100 + Val(varFilterResult(0)("Tax_percentage"))) / 100, "#0.000")
                                                            Else
                                                                .Text = Format(Val(varFilterResult(0)("Rate")) * (100 + Val(varFilterResult(0)("Tax_percentage"))) / 100, "#0.00")
                                                                .CellType = CellTypeConstants.CellTypeNumber
                                                            End If
                                                            ' This is the same primary-or-secondary split as in
                                                            ' the item-code branch, but it compares the actual
                                                            ' unit id with the primary unit id.
                                                            If ActUOMId = PriUOMId Then
                                                                If ThreedigitsReqinSales = "Y" Then
                                                                    .Col = COLPri_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                                    .Col = COLSec_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                Else
                                                                    .Col = COLPri_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")), "#0.00")
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                    .Col = COLSec_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                End If
                                                                ' In the per-primary-unit case the purchase cells
                                                                ' are written unformatted. Example: 1440 with ConQty
                                                                ' 12 writes 120 to COLPurRate and
                                                                ' COLAct_PurchaseRate, and 1440 to
                                                                ' COLSec_PurchaseRate.
                                                                .Col = COLPurRate
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i))
                                                                .Col = COLSec_PurchaseRate
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i))
                                                                .Col = COLAct_PurchaseRate
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i))
                                                            Else
                                                                If ThreedigitsReqinSales = "Y" Then
                                                                    .Col = COLPri_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")) / Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                    .Col = COLSec_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                Else
                                                                    .Col = COLPri_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")) / Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                    .Col = COLSec_Rate
                                                                    .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                                End If
                                                                .Col = COLPri_Rate
                                                                .Col = COLSec_PurchaseRate
                                                                ' In the per-secondary-unit case the secondary and
                                                                ' actual purchase cells take the purchase rate
                                                                ' whole, and only COLPurRate divides it, as in the
                                                                ' item-code column.
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i))
                                                                .Col = COLAct_PurchaseRate
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i))
                                                                .Col = COLPurRate
                                                                .Text = Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i))
                                                            End If
                                                            If QuotationQtyNeeded = "Y" Then
                                                                .Col = COLAct_Qty
                                                                .Text = 0
                                                            Else
                                                                .Col = COLAct_Qty
                                                                .Text = Val(varFilterResult(0)("Quantity"))
                                                            End If
                                                        End If
                                                        .Col = COLCGSTPer
                                                        .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                                        .CellType = CellTypeConstants.CellTypeStaticText
                                                        ChkFlg = True
                                                        strColVal = " - " + Trim(.Text)
                                                    Else
                                                        ChkFlg = False
                                                    End If
                                                Else
                                                    strColVal = " - 0.00 "
                                                End If
                                            Else
                                                strColVal = " - 0.00 "
                                            End If
                                        End If
                                        ' This is the fallback for quotation picks and for
                                        ' products with no earlier quotation row: quotation-line
                                        ' or master values fill the row.
                                        If ChkFlg = False Then
                                            ' The fallback splits on the source. Quotation picks
                                            ' take the picked line's quantity, discount, excise
                                            ' and rate. Master picks take the master sales rate
                                            ' and other description, and leave quantity, discount
                                            ' and excise as the row had them.
                                            If ChkItemFromQuotation.Checked = True Then
                                                If QuotationQtyNeeded = "Y" Then
                                                    .Col = COLAct_Qty
                                                    .Text = ""
                                                    .Col = COLDiscountPer
                                                    .Text = ""
                                                    .CellTag = Val(0)
                                                    .Col = COLExciseLedger
                                                    .Text = ""
                                                    .CellTag = Val(0)
                                                    .Col = COLExcisePer
                                                    .Text = ""
                                                    .Col = COLOtherDesc
                                                    .Text = ""
                                                Else
                                                    ' Quantity, discount, excise and other description
                                                    ' are copied from the quotation line unscaled, and
                                                    ' the discount tag is reset to the pick's ConQty.
                                                    .Col = COLAct_Qty
                                                    .Text = Val(MultiProductHelp.Quotation_Qty(i))
                                                    .Col = COLDiscountPer
                                                    .Text = Val(MultiProductHelp.DisPer(i))
                                                    .CellTag = Val(MultiProductHelp.ConQty(i))
                                                    .Col = COLExciseLedger
                                                    .Text = Trim(MultiProductHelp.DutyLedger(i))
                                                    .CellTag = Val(MultiProductHelp.ExciseId(i))
                                                    .Col = COLExcisePer
                                                    .Text = Val(MultiProductHelp.DutyPer(i))
                                                    .Col = COLOtherDesc
                                                    .Text = Trim(MultiProductHelp.OtherDesc(i))
                                                End If
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Col = COLAct_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.000")
                                                    .Col = COLNetrate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                    .Row = ixd
                                                    .Col = COLSec_Rate
                                                    ' Here the secondary rate is the quotation rate
                                                    ' divided by ConQty, where the item-code column
                                                    ' copies it unchanged. Example: 120 with ConQty 12
                                                    ' gives 10.000, while the actual and primary cells
                                                    ' show 120.000.
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)) / Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                    .Row = ixd
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.000")
                                                Else
                                                    .Col = COLAct_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Col = COLNetrate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLSec_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)) / Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(MultiProductHelp.Quotation_Rate(i)), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                End If
                                            Else
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Col = COLAct_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                                    .Col = COLNetrate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                    .Row = ixd
                                                    .Col = COLSec_Rate
                                                    ' The primary and actual cells take the master sales
                                                    ' rate as it is, and the secondary cell divides it
                                                    ' by ConQty. Example: 96 with ConQty 8 gives 96.000
                                                    ' and 12.000, and 5% tax makes the net rate 100.800.
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) / Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                    .Row = ixd
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                                Else
                                                    .Col = COLAct_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Col = COLNetrate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLSec_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) / Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                    .Row = ixd
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                    .CellType = CellTypeConstants.CellTypeNumber
                                                End If
                                                ' Master picks carry the master's other description
                                                ' unless QuotationQtyNeeded asks the user for it.
                                                If QuotationQtyNeeded = "Y" Then
                                                    .Col = COLOtherDesc
                                                    .Text = ""
                                                Else
                                                    .Col = COLOtherDesc
                                                    .Text = Trim(MultiProductHelp.OtherDesc(i))
                                                End If
                                            End If
                                            ' Units come from the picked product. With uomhelpreq
                                            ' "Y", the actual unit text stays blank so a unit has
                                            ' to be chosen, while its tag already holds the
                                            ' primary unit id.
                                            .Col = COLSec_Unit
                                            .Text = Trim(MultiProductHelp.SUOM_Description(i))
                                            .CellTag = Val(MultiProductHelp.Snd_UOM(i))
                                            .Row = ixd
                                            .Col = COLPri_Unit
                                            .Text = Trim(MultiProductHelp.UOM_Description(i))
                                            .CellTag = Val(MultiProductHelp.UOM_Id(i))
                                            If uomhelpreq = "Y" Then
                                                .Row = ixd
                                                .Col = COLAct_Unit
                                                .Text = ""
                                                .CellTag = Val(MultiProductHelp.UOM_Id(i))
                                            Else
                                                .Row = ixd
                                                .Col = COLAct_Unit
                                                .Text = Trim(MultiProductHelp.UOM_Description(i))
                                                .CellTag = Val(MultiProductHelp.UOM_Id(i))
                                            End If
                                            .Row = ixd
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                            .CellType = CellTypeConstants.CellTypeStaticText
                                            strColVal = Trim(.Text) + strColVal
                                            .CellTag = strColVal
                                            LabelSalRateQcRate.Text = strColVal
                                            .Row = ixd
                                            .Col = COLPurRate
                                            .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)), Gen_Roundoff_Format)
                                            .Row = ixd
                                            .Col = COLSec_PurchaseRate
                                            .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                            .Row = ixd
                                            .Col = COLAct_PurchaseRate
                                            .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)), Gen_Roundoff_Format)
                                        Else
                                            strColVal = Format(Val(MultiProductHelp.Sales_Rate(i)), Gen_Roundoff_Format) + strColVal
                                            .CellTag = strColVal
                                            LabelSalRateQcRate.Text = strColVal
                                        End If

                                        Dim StockId As String = Val(MultiProductHelp.Product_Details_Id(i))
                                        If Not ResultAct_Stock Is Nothing Then
                                            If ResultAct_Stock.Tables.Count > 0 Then
                                                If ResultAct_Stock.Tables(0).Rows.Count > 0 Then
                                                    Dim varFilterResult As DataRow() = ResultAct_Stock.Tables(0).Select("Product_Details_Id='" & StockId & "'")
                                                    If varFilterResult.Length <> 0 Then
                                                        .Col = COLSec_Qty
                                                        .CellTag = Val(varFilterResult(0)("SQty_On_Hand"))
                                                        TextBoxStockQty.Text = Format((Val(varFilterResult(0)("SQty_On_Hand")) / Val(MultiProductHelp.ConQty(i))), "#0.00")
                                                    End If
                                                End If
                                            End If
                                        End If

                                        .Row = ixd
                                        .Col = COLGSTPer
                                        .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                        Dim GstTaxPer As Integer = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                        .Col = COLCGSTPer
                                        .Text = Format(Val(MultiProductHelp.CGSTPer(i)), Gen_Roundoff_Format)
                                        Dim TaxPer As Single = Format(Val(MultiProductHelp.CGSTPer(i)), Gen_Roundoff_Format)
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & TaxPer & "' AND TaxCat = 'CGST' ")
                                            If rowTax.Length > 0 Then
                                                .Col = COLCGSTDesc
                                                .Text = Trim(rowTax(0)("Customer_Name"))
                                                .CellTag = Val(rowTax(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        .Col = COLSGSTPer
                                        .Text = Format(Val(MultiProductHelp.SGSTPer(i)), Gen_Roundoff_Format)
                                        Dim TaxSPer As Single = Format(Val(MultiProductHelp.SGSTPer(i)), Gen_Roundoff_Format)
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & TaxSPer & "' AND TaxCat = 'SGST' ")
                                            If rowTax.Length > 0 Then
                                                .Col = COLSGSTDesc
                                                .Text = Trim(rowTax(0)("Customer_Name"))
                                                .CellTag = Val(rowTax(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        .Col = COLIGSTPer
                                        .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                        Dim IgstTaxPer As Single = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                        .CellType = CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & IgstTaxPer & "' AND TaxCat = 'IGST' ")
                                            If rowTax.Length > 0 Then
                                                .Col = COLIGSTDesc
                                                .Text = Trim(rowTax(0)("Customer_Name"))
                                                .CellTag = Val(rowTax(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        ixd = ixd + 1
                                    Next
                                End If
                                objlookup = Nothing
                                MultiProductHelp = Nothing
                                GridCalculationRows(GridDetails.ActiveRow)
                                TotalCallAmt(GridDetails.ActiveRow)
                                GetStockRow(GridDetails.ActiveRow)
                            Else
                                'Replace the product of a filled row
                                .Row = .ActiveRow
                                .Col = COLPINo
                                PINoId = Val(.CellTag)
                                .Row = .ActiveRow
                                .Col = COLOrderNo
                                OrderNoId = Val(.CellTag)
                                .Row = .ActiveRow
                                .Col = COLCustDCNo
                                DCNoId = Val(.CellTag)
                                If PINoId = "0" And OrderNoId = "0" And DCNoId = "0" Then
                                    ' The old product's ledger names are cleared first. Without
                                    ' this, a new product with a zero CGST, SGST or IGST share
                                    ' would still show the old product's ledger name, because zero
                                    ' shares skip the ledger lookup.
                                    With GridDetails
                                        .Row = .ActiveRow
                                        .Col = COLDesc
                                        ' OldItemcode keeps the row's product from before the
                                        ' lookup. The keep-or-refill rules for rates and quantity
                                        ' compare each pick with it.
                                        OldItemcode = Val(.CellTag)
                                        ' Only the ledger texts are cleared. Their tags keep the
                                        ' old ledger ids until a non-zero share with a matching
                                        ' ledger entry writes new ones.
                                        .Col = COLCGSTDesc
                                        .Text = ""
                                        .Col = COLSGSTDesc
                                        .Text = ""
                                        .Col = COLIGSTDesc
                                        .Text = ""
                                    End With
                                    ' Every product in the grid except this row's own product is
                                    ' excluded, so the row's current product can still be picked
                                    ' again.
                                    If DupProduct = "N" Then
                                        .Col = COLDesc
                                        .Row = .ActiveRow
                                        ' ItemCodeDup is set only here. With duplicates allowed it
                                        ' stays empty, so Val of it is 0 and the routing below
                                        ' never treats a pick as the row's own product.
                                        ItemCodeDup = Val(.CellTag)
                                        For intRow As Integer = 1 To .MaxRows
                                            .Row = intRow
                                            .Col = COLDesc
                                            ' Example: description tags 5, 7 and 9 with the active
                                            ' row holding 7 build "5,9". Product 7 stays available
                                            ' for this row, while 5 and 9 are barred.
                                            If Val(.CellTag) <> 0 And Val(.CellTag) <> CDbl(ItemCodeDup) Then
                                                strln = strln & Val(.CellTag) & ","
                                            End If
                                        Next
                                        If Len(Trim(strln)) > 0 Then
                                            strln = VB.Left(strln, strln.Length - 1)
                                            strConstsql = strConstsql & " And V.Product_Details_Id Not in (" & strln & ")"
                                        End If
                                    End If
                                    Dim objlookup As New clsGblSearch
                                    Dim MultiProductHelp As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                                    .Row = lngActRow
                                    If ChkItemFromQuotation.Checked = False Then
                                        If WithInv = "Y" And Stock_Applicable = "Y" Then
                                            If Val(TxtWarehouse.Tag) <> 0 Then
                                                strConstsql = strConstsql & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                                            End If
                                            strConstsql = strConstsql + " and (Stock<>0  OR Servicetype='Y') "
                                        End If
                                    Else
                                        If WithInv = "Y" And Stock_Applicable = "Y" Then
                                            If Val(TxtWarehouse.Tag) <> 0 Then
                                                strConstsql = strConstsql & " and Warehouse_Id = " & Val(TxtWarehouse.Tag)
                                            End If
                                            strConstsql = strConstsql + " and Stock<>0 "
                                        End If
                                    End If
                                    strConstsql = strConstsql + " and V.Active = 'Y'"
                                    .Col = COLDesc
                                    Dim ProductHelpFlg As Boolean = False
                                    If ChkItemFromQuotation.Checked = False Then
                                        MultiProductHelp = objlookup.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strConstsql, "COLProduct")
                                        ProductHelpFlg = True
                                    Else
                                        strConstsql = strConstsql & " and QH.Company_Id=" & Val(gblCompId)
                                        strConstsql = strConstsql & " and QH.Branch_Id=" & Val(gblBranchId)
                                        strConstsql = strConstsql & " and QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag)
                                        If RbtExport.Checked = True Then
                                            strConstsql = strConstsql + " and QH.QuoType='Export'"
                                        Else
                                            strConstsql = strConstsql + " and QH.QuoType='Local'"
                                        End If
                                        If gblUserDet.Auth_User = "N" Then
                                            strConstsql = strConstsql & " and QH.Created_by=" & Val(gblUserId)
                                        End If
                                        MultiProductHelp = objlookup.ELMEVEX_GetProductFromQuotationMultihelpNew(Trim(.Text), strConstsql, "COLProduct")
                                        If MultiProductHelp.Ret = True Then
                                            If MultiProductHelp.Quotationno.Length = 1 Then
                                                txtOrderNo.Text = MultiProductHelp.RefNo(0)
                                            End If
                                        End If
                                    End If
                                    ' A cancelled search leaves the row as it was, apart from the
                                    ' three ledger texts cleared above. The calculation, totals
                                    ' and stock refresh still run afterwards.
                                    If MultiProductHelp.Ret = True Then
                                        ' The active row is reused for the first product written,
                                        ' so one row fewer is added than products picked. Example:
                                        ' with the active row last, three picks grow the grid by
                                        ' two and leave no blank row after them.
                                        .MaxRows = .MaxRows + MultiProductHelp.Product_Details_Id.Length - 1
                                        ' InsertRows opens the gap directly below the active row,
                                        ' so products already below it move down instead of being
                                        ' overwritten. Example: with row 4 active and three picks,
                                        ' two rows are inserted at 5, and the products that sat in
                                        ' rows 5 and 6 move to 7 and 8.
                                        If MultiProductHelp.Product_Details_Id.Length > 1 Then .InsertRows(.ActiveRow + 1, MultiProductHelp.Product_Details_Id.Length - 1)
                                        Dim ixd As Long = .ActiveRow
                                        Dim strPdt As String = ""
                                        For Each pdtdetid As String In MultiProductHelp.Product_Details_Id
                                            strPdt = strPdt & "," & pdtdetid
                                        Next
                                        strPdt = Mid(strPdt, 2)
                                        Dim ChkItemFromQuotationRate As New DataSet
                                        If ChkItemFromQuotation.Checked = False Then
                                            ChkItemFromQuotationRate = Get_Quotation_Rate_UOM(strPdt, Val(0))
                                        End If
                                        Dim ResultAct_Stock As New DataSet
                                        ResultAct_Stock = Get_Stock2(strPdt, gblBranchId)
                                        ' DupFlg marks that the row's own product is among the
                                        ' picks. It is set before the write loop, so the active
                                        ' row stays reserved for that product wherever it sits in
                                        ' the list. Example: picks 9, 7, 11 still send 9 to row 5
                                        ' and leave row 4 for product 7.
                                        Dim intPos As Integer = 0
                                        Dim DupFlg As Integer = 0
                                        For Each pdtid As String In MultiProductHelp.Product_Details_Id
                                            ' The text id is compared with a Double, so the test
                                            ' is numeric. With duplicates allowed ItemCodeDup is
                                            ' empty and Val gives 0, so no non-zero id sets
                                            ' DupFlg.
                                            If MultiProductHelp.Product_Details_Id(intPos) = Val(ItemCodeDup) Then
                                                DupFlg = 1
                                            End If
                                            intPos = intPos + 1
                                        Next
                                        Dim cnt As Integer = MultiProductHelp.Product_Details_Id.Length - 1
                                        ' Each pick is routed by whether it is the product already
                                        ' in this row. Example: row 4 holds product 7 and the
                                        ' picks are 7, 9 and 11. Product 7 only refreshes row 4's
                                        ' description, 9 lands in row 5 and 11 in row 6. With
                                        ' picks 9 and 11 instead, 9 overwrites row 4 and 11 goes
                                        ' to row 5.
                                        For i As Integer = 0 To cnt
                                            If MultiProductHelp.Product_Details_Id(i) = Val(ItemCodeDup) Then
                                                ' The row's own product keeps every cell except its
                                                ' description text, which is refreshed from the
                                                ' pick, and ixd does not move for it.
                                                .Row = .ActiveRow
                                                .Col = COLDesc
                                                .Text = Trim(MultiProductHelp.Product_Details_Description(i))
                                            Else
                                                ' The write position skips past the active row once,
                                                ' for the first other product, and only when the
                                                ' row's own product was picked. DupFlg is then
                                                ' cleared, so later products advance only through
                                                ' the increment at the end of the loop body.
                                                If DupFlg = 1 Then
                                                    ixd = ixd + 1
                                                    DupFlg = 0
                                                Else
                                                    ixd = ixd
                                                End If
                                                .Row = ixd
                                                .Col = COLSno
                                                .Text = 1
                                                .Row = ixd
                                                .Col = COLItemCode
                                                If ProductCodeRequired = "Y" Then
                                                    .Text = Trim(MultiProductHelp.Product_Details_Code(i))
                                                Else
                                                    .Text = Trim(MultiProductHelp.ItemCode(i))
                                                End If
                                                .Row = ixd
                                                .Col = COLDesc
                                                .Text = Trim(MultiProductHelp.Product_Details_Description(i))
                                                .CellTag = Val(MultiProductHelp.Product_Details_Id(i))
                                                ' strProduct holds the product now written to this
                                                ' row, and is compared with OldItemcode below.
                                                strProduct = Val(MultiProductHelp.Product_Details_Id(i))
                                                .Col = COLBrand
                                                .Text = Trim(MultiProductHelp.Brand(i)) + "/" + Trim(MultiProductHelp.Category_Description(i))
                                                ' In this method, only this branch writes the
                                                ' category into its own column with the category id
                                                ' as tag. Here the brand cell gets text only.
                                                .Col = COLCategory : .Text = Trim(MultiProductHelp.Category_Description(i)) : .CellTag = Val(MultiProductHelp.Category_Id(i))
                                                .Col = COLHSNCode
                                                .Text = Trim(MultiProductHelp.P_HSNCode(i))
                                                If ProcessReqd = "Y" Then
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        .Col = COLProcessRateinAED
                                                        .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i)))), "#0.000")
                                                        .Col = COLProcessRate
                                                        .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i))) / Val(txtExRate.Text)), "#0.000")
                                                    Else
                                                        .Col = COLProcessRateinAED
                                                        .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i)))), "#0.00")
                                                        .CellType = CellTypeConstants.CellTypeNumber
                                                        .Col = COLProcessRate
                                                        .Text = Format(Val(Get_Process_Rate(Val(MultiProductHelp.Product_Details_Id(i))) / Val(txtExRate.Text)), "#0.00")
                                                        .CellType = CellTypeConstants.CellTypeNumber
                                                    End If
                                                Else
                                                    .Col = COLProcessRateinAED
                                                    .Text = Val(0)
                                                    .Col = COLProcessRate
                                                    .Text = Val(0)
                                                End If
                                                .Col = COLDiscountPer
                                                .CellTag = Trim(MultiProductHelp.ConQty(i))
                                                If Trim(MultiProductHelp.UOMtype) = "S" Then
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        .Col = ColProductSalesRate
                                                        .Text = Format(Val(MultiProductHelp.Sales_Rate(i) * Val(MultiProductHelp.ConQty(i))), "#0.000")
                                                    Else
                                                        .Col = ColProductSalesRate
                                                        .Text = Format(Val(MultiProductHelp.Sales_Rate(i) * Val(MultiProductHelp.ConQty(i))), "#0.00")
                                                        .CellType = CellTypeConstants.CellTypeNumber
                                                    End If
                                                Else
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        .Col = ColProductSalesRate
                                                        .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                                    Else
                                                        .Col = ColProductSalesRate
                                                        .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                        .CellType = CellTypeConstants.CellTypeNumber
                                                    End If
                                                End If
                                                ' The master MRP is written after the product sales
                                                ' rate here, and the earlier-quotation path below
                                                ' replaces it with that row's MRP.
                                                .Col = COLMRP
                                                .Text = Format(Val(MultiProductHelp.mRP_Rate(i)), "#0.00")
                                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                .Col = COLSerial
                                                .CellTag = Trim(MultiProductHelp.CheckBoxSerialNo(i))
                                                If Trim(MultiProductHelp.CheckBoxSerialNo(i)) = "N" Then
                                                    .CellType = CellTypeConstants.CellTypeStaticText
                                                End If
                                                Dim ActUOMId As Double = 0
                                                Dim PriUOMId As Double = 0
                                                Dim ChkFlg As Boolean = False
                                                If Not ChkItemFromQuotationRate Is Nothing Then
                                                    If ChkItemFromQuotationRate.Tables.Count > 0 Then
                                                        If ChkItemFromQuotationRate.Tables(0).Rows.Count > 0 Then
                                                            Dim varFilterResult As DataRow() = ChkItemFromQuotationRate.Tables(0).Select("Product_Details_Id='" & Val(MultiProductHelp.Product_Details_Id(i)) & "'")
                                                            If varFilterResult.Length <> 0 Then
                                                                ' Here the other description is copied from the
                                                                ' earlier quotation row whatever QuotationQtyNeeded
                                                                ' says. Its tag is set to 0, and ActUOMId takes
                                                                ' PriUOM_id directly rather than from a tag.
                                                                .Col = COLOtherDesc
                                                                .Text = Trim(varFilterResult(0)("OtherDesc"))
                                                                .CellTag = Val(0)
                                                                ActUOMId = Val(varFilterResult(0)("PriUOM_id"))
                                                                .Col = COLSec_Unit
                                                                .Text = Trim(varFilterResult(0)("UOM_Description"))
                                                                .CellTag = Val(varFilterResult(0)("UOM_Id"))
                                                                .CellType = CellTypeConstants.CellTypeStaticText
                                                                .Col = COLPri_Unit
                                                                .Text = Trim(varFilterResult(0)("PriUOM_Description"))
                                                                .CellTag = Val(varFilterResult(0)("UOM_Id"))
                                                                .CellType = CellTypeConstants.CellTypeStaticText
                                                                PriUOMId = Val(.CellTag)
                                                                ' With "N", the source of discount and excise
                                                                ' follows ProductHelpFlg as in the empty-row
                                                                ' branches. With "Y" they are not written, so a
                                                                ' replaced row keeps the discount and excise it had
                                                                ' before.
                                                                If QuotationQtyNeeded = "N" Then
                                                                    If ProductHelpFlg = False Then
                                                                        .Col = COLDiscountPer
                                                                        .Text = Val(MultiProductHelp.DisPer(i))
                                                                        .CellTag = Val(MultiProductHelp.ConQty(i))
                                                                        .Col = COLDiscAmt
                                                                        .Text = Val(MultiProductHelp.DisAmt(i))
                                                                        .Col = COLExciseLedger
                                                                        .Text = Trim(MultiProductHelp.DutyLedger(i))
                                                                        .CellTag = Val(MultiProductHelp.ExciseId(i))
                                                                        .Col = COLExcisePer
                                                                        .Text = Trim(MultiProductHelp.DutyPer(i))
                                                                    Else
                                                                        .Col = COLDiscountPer
                                                                        .Text = Val(varFilterResult(0)("DisPer"))
                                                                        .CellTag = Val(varFilterResult(0)("ConQty"))
                                                                        .Col = COLDiscAmt
                                                                        .Text = Val(varFilterResult(0)("Rate"))
                                                                        .Col = COLExciseLedger
                                                                        .Text = Trim(varFilterResult(0)("ExciseLedger"))
                                                                        .CellTag = Val(varFilterResult(0)("ExciseId"))
                                                                        .Col = COLExcisePer
                                                                        .Text = Trim(varFilterResult(0)("ExcisePer"))
                                                                    End If
                                                                End If
                                                                If uomhelpreq = "Y" Then
                                                                    .Col = COLAct_Unit
                                                                    .Text = ""
                                                                    .CellTag = Val(varFilterResult(0)("PriUOM_Id"))
                                                                    ActUOMId = Val(.CellTag)
                                                                Else
                                                                    .Col = COLAct_Unit
                                                                    .Text = Trim(varFilterResult(0)("PriUOM_Description"))
                                                                    .CellTag = Val(varFilterResult(0)("PriUOM_Id"))
                                                                End If
                                                                ' Under "S", rates and quantity are scaled by ConQty
                                                                ' as in the empty-row branches. They overwrite the
                                                                ' row's values only when the product changed or the
                                                                ' cell is zero or blank.
                                                                If Trim(MultiProductHelp.UOMtype) = "S" Then
                                                                    If ThreedigitsReqinSales = "Y" Then
                                                                        .Col = COLAct_Rate
                                                                        ' OldItemcode is the product the row held before the
                                                                        ' lookup. A different product gets all rates
                                                                        ' rewritten. The same product keeps a rate already
                                                                        ' keyed and only fills a zero or blank one. The same
                                                                        ' id can reach this line only when DupProduct is not
                                                                        ' "N": ItemCodeDup then stays empty and no pick
                                                                        ' takes the description-only path above.
                                                                        If OldItemcode <> strProduct Then
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                            .Col = COLNetrate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                                            .Col = COLPri_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                            .Col = COLSec_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                            .Col = COLNetrate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                                            .Col = COLPri_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                            .Col = COLSec_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                                        End If
                                                                    Else
                                                                        .Col = COLAct_Rate
                                                                        If OldItemcode <> strProduct Then
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .Col = COLNetrate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .Col = COLPri_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .Col = COLSec_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .Col = COLNetrate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .Col = COLPri_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .Col = COLSec_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                                        End If
                                                                    End If
                                                                    If QuotationQtyNeeded = "Y" Then
                                                                        .Col = COLAct_Qty
                                                                        ' With QuotationQtyNeeded "Y" both outcomes write 0,
                                                                        ' so the quantity ends at 0 unless the same product
                                                                        ' keeps a keyed non-zero quantity.
                                                                        If OldItemcode <> strProduct Then
                                                                            .Text = 0
                                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                            .Text = 0
                                                                        End If
                                                                    Else
                                                                        ' Quantity follows the same keep-or-refill rule as
                                                                        ' the rates: a changed product resets it, and the
                                                                        ' same product only fills a zero or blank quantity.
                                                                        .Col = COLAct_Qty
                                                                        If OldItemcode <> strProduct Then
                                                                            ' Under "S" the refill divides the quotation row's
                                                                            ' quantity by ConQty: 36 with ConQty 12 writes 3.
                                                                            .Text = Val(varFilterResult(0)("quantity")) / Val(MultiProductHelp.ConQty(i))
                                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                            .Text = Val(varFilterResult(0)("quantity")) / Val(MultiProductHelp.ConQty(i))
                                                                        End If
                                                                    End If
                                                                Else
                                                                    .Col = COLAct_Rate
                                                                    If ThreedigitsReqinSales = "Y" Then
                                                                        If OldItemcode <> strProduct Then
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                                        End If
                                                                    Else
                                                                        If OldItemcode <> strProduct Then
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                        End If
                                                                    End If
                                                                    ' The net rate is rewritten on every pick of this
                                                                    ' path, whether or not the product changed, using
                                                                    ' the quotation row's own tax percentage. Example: a
                                                                    ' stored 100 at 18% writes 118.00.
                                                                    .Col = COLNetrate
                                                                    If ThreedigitsReqinSales = "Y" Then
                                                                        .Text = Format(Val(varFilterResult(0)("Rate")) * (100 + Val(varFilterResult(0)("Tax_percentage"))) / 100, "#0.000")
                                                                    Else
                                                                        .Text = Format(Val(varFilterResult(0)("Rate")) * (100 + Val(varFilterResult(0)("Tax_percentage"))) / 100, "#0.00")
                                                                        .CellType = CellTypeConstants.CellTypeNumber
                                                                    End If
                                                                    ' Unlike the actual rate, the primary, secondary and
                                                                    ' purchase rates are rewritten on every pick of this
                                                                    ' path, even when the same product keeps its keyed
                                                                    ' actual rate.
                                                                    If ActUOMId = PriUOMId Then
                                                                        If ThreedigitsReqinSales = "Y" Then
                                                                            .Col = COLPri_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), "#0.000")
                                                                            .Col = COLSec_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                        Else
                                                                            .Col = COLPri_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .Col = COLSec_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) * Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                        End If
                                                                        .Col = COLPurRate
                                                                        .Text = Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i))
                                                                        .Col = COLSec_PurchaseRate
                                                                        .Text = Val(MultiProductHelp.Purchase_Rate(i))
                                                                        .Col = COLAct_PurchaseRate
                                                                        .Text = Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i))
                                                                    Else
                                                                        If ThreedigitsReqinSales = "Y" Then
                                                                            .Col = COLPri_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) / Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                            .Col = COLSec_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                        Else
                                                                            .Col = COLPri_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")) / Val(MultiProductHelp.ConQty(i)), "#0.00")
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                            .Col = COLSec_Rate
                                                                            .Text = Format(Val(varFilterResult(0)("Rate")), Gen_Roundoff_Format)
                                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                                        End If
                                                                        .Col = COLPri_Rate
                                                                        .Col = COLSec_PurchaseRate
                                                                        .Text = Val(MultiProductHelp.Purchase_Rate(i))
                                                                        .Col = COLAct_PurchaseRate
                                                                        .Text = Val(MultiProductHelp.Purchase_Rate(i))
                                                                        .Col = COLPurRate
                                                                        .Text = Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i))
                                                                    End If
                                                                    If QuotationQtyNeeded = "Y" Then
                                                                        .Col = COLAct_Qty
                                                                        If OldItemcode <> strProduct Then
                                                                            .Text = 0
                                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                            .Text = 0
                                                                        End If
                                                                    Else
                                                                        .Col = COLAct_Qty
                                                                        If OldItemcode <> strProduct Then
                                                                            ' Without "S" the refill copies the quotation row's
                                                                            ' quantity unscaled: 36 stays 36.
                                                                            .Text = Val(varFilterResult(0)("Quantity"))
                                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                            .Text = Val(varFilterResult(0)("Quantity"))
                                                                        End If
                                                                    End If
                                                                End If
                                                                ' MRP from the earlier quotation row replaces the
                                                                ' master MRP written above.
                                                                .Col = COLMRP
                                                                .Text = Format(Val(varFilterResult(0)("MRP_Rate")), "#0.00")
                                                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                                .Col = COLCGSTPer
                                                                .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                                                .CellType = CellTypeConstants.CellTypeStaticText
                                                                ChkFlg = True
                                                                strColVal = " - " + Trim(.Text)
                                                            End If
                                                        Else
                                                            strColVal = " - 0.00 "
                                                        End If
                                                    Else
                                                        strColVal = " - 0.00 "
                                                    End If
                                                End If
                                                ' This is the fallback when there is no earlier
                                                ' quotation row: units and rates come from the
                                                ' picked master or quotation line.
                                                If ChkFlg = False Then
                                                    .Col = COLSec_Unit
                                                    .Text = Trim(MultiProductHelp.SUOM_Description(i))
                                                    .CellTag = Val(MultiProductHelp.Snd_UOM(i))
                                                    .Row = ixd
                                                    .Col = COLPri_Unit
                                                    .Text = Trim(MultiProductHelp.UOM_Description(i))
                                                    .CellTag = Val(MultiProductHelp.UOM_Id(i))
                                                    If uomhelpreq = "Y" Then
                                                        .Row = ixd
                                                        .Col = COLAct_Unit
                                                        .Text = ""
                                                        .CellTag = Val(MultiProductHelp.UOM_Id(i))
                                                    Else
                                                        .Row = ixd
                                                        .Col = COLAct_Unit
                                                        .Text = Trim(MultiProductHelp.UOM_Description(i))
                                                        .CellTag = Val(MultiProductHelp.UOM_Id(i))
                                                    End If
                                                    ' Rates follow the keep-or-refill rule. A changed
                                                    ' product rewrites them, and the same product only
                                                    ' fills a zero or blank actual rate.
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        ' Any error while writing the three-decimal rates is
                                                        ' caught and dropped. Cells written before the error
                                                        ' keep their new values, and the loop goes on with
                                                        ' quantity, stock and tax.
                                                        Try
                                                            .Col = COLAct_Rate
                                                            ' A new product gets the master sales rate. Example:
                                                            ' 120 with ConQty 12 and 5% tax writes 120.000 to
                                                            ' the actual and primary cells, 126.000 to the net
                                                            ' rate and 10.000 to the secondary cell.
                                                            If OldItemcode <> strProduct Then
                                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                                                .Col = COLNetrate
                                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                                .Row = ixd
                                                                .Col = COLSec_Rate
                                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) / Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                .Row = ixd
                                                                .Col = COLPri_Rate
                                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                                            ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                                                .Col = COLNetrate
                                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.000")
                                                                .Row = ixd
                                                                .Col = COLSec_Rate
                                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) / Val(MultiProductHelp.ConQty(i)), "#0.000")
                                                                .Row = ixd
                                                                .Col = COLPri_Rate
                                                                .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.000")
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    Else
                                                        .Col = COLAct_Rate
                                                        If OldItemcode <> strProduct Then
                                                            .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                            .Col = COLNetrate
                                                            .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                            .Row = ixd
                                                            .Col = COLSec_Rate
                                                            .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) / Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                            .Row = ixd
                                                            .Col = COLPri_Rate
                                                            .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                        ElseIf Val(.Text) = 0 Or Trim(.Text) = "" Then
                                                            .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                            .Col = COLNetrate
                                                            .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) * (100 + Val(MultiProductHelp.Tax_Percentage(i))) / 100, "#0.00")
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                            .Row = ixd
                                                            .Col = COLSec_Rate
                                                            .Text = Format(Val(MultiProductHelp.Sales_Rate(i)) / Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                            .Row = ixd
                                                            .Col = COLPri_Rate
                                                            .Text = Format(Val(MultiProductHelp.Sales_Rate(i)), "#0.00")
                                                            .CellType = CellTypeConstants.CellTypeNumber
                                                        End If
                                                    End If
                                                    ' Under QuotationQtyNeeded "Y", quantity, discount,
                                                    ' excise percentage and other description are
                                                    ' blanked for every pick here, without the
                                                    ' keep-or-refill test, so the row's quantity is
                                                    ' blank after any pick under this setting.
                                                    If QuotationQtyNeeded = "Y" Then
                                                        .Col = COLAct_Qty
                                                        .Text = ""
                                                        .Col = COLDiscountPer
                                                        .Text = ""
                                                        .CellTag = Val(0)
                                                        .Col = COLExcisePer
                                                        .Text = ""
                                                        .Col = COLOtherDesc
                                                        .Text = ""
                                                    Else
                                                        ' Master picks take the master quantity and excise
                                                        ' percentage. Quotation picks take the quotation
                                                        ' quantity and duty percentage.
                                                        If ChkItemFromQuotation.Checked = False Then
                                                            .Col = COLAct_Qty
                                                            .Text = Val(MultiProductHelp.Quantity(i))
                                                        Else
                                                            .Col = COLAct_Qty
                                                            .Text = Val(MultiProductHelp.Quotation_Qty(i))
                                                        End If
                                                        .Col = COLDiscountPer
                                                        .Text = Val(MultiProductHelp.DisPer(i))
                                                        .CellTag = Val(MultiProductHelp.ConQty(i))
                                                        If ChkItemFromQuotation.Checked = False Then
                                                            .Col = COLExcisePer
                                                            .Text = Val(MultiProductHelp.ExcisePer(i))
                                                        Else
                                                            .Col = COLExcisePer
                                                            .Text = Val(MultiProductHelp.DutyPer(i))
                                                        End If
                                                        .Col = COLOtherDesc
                                                        .Text = Trim(MultiProductHelp.OtherDesc(i))
                                                    End If
                                                    .Row = ixd
                                                    .Col = COLCGSTPer
                                                    .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                                    .CellType = CellTypeConstants.CellTypeStaticText
                                                    strColVal = Trim(.Text) + strColVal
                                                    .CellTag = strColVal
                                                    LabelSalRateQcRate.Text = strColVal
                                                    .Row = ixd
                                                    .Col = COLPurRate
                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)), Gen_Roundoff_Format)
                                                    .Row = ixd
                                                    .Col = COLSec_PurchaseRate
                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)) / Val(MultiProductHelp.ConQty(i)), Gen_Roundoff_Format)
                                                    .Row = ixd
                                                    .Col = COLAct_PurchaseRate
                                                    .Text = Format(Val(MultiProductHelp.Purchase_Rate(i)), Gen_Roundoff_Format)
                                                Else
                                                    strColVal = Format(Val(MultiProductHelp.Sales_Rate(i)), Gen_Roundoff_Format) + strColVal
                                                    .CellTag = strColVal
                                                    LabelSalRateQcRate.Text = strColVal
                                                End If

                                                ' Stock is handled as in the empty-row branches: the
                                                ' tag keeps the on-hand quantity, and the box shows
                                                ' it divided by ConQty.
                                                Dim StockId As String = Val(MultiProductHelp.Product_Details_Id(i))
                                                If Not ResultAct_Stock Is Nothing Then
                                                    If ResultAct_Stock.Tables.Count > 0 Then
                                                        If ResultAct_Stock.Tables(0).Rows.Count > 0 Then
                                                            Dim varFilterResult As DataRow() = ResultAct_Stock.Tables(0).Select("Product_Details_Id='" & StockId & "'")
                                                            If varFilterResult.Length <> 0 Then
                                                                .Col = COLSec_Qty
                                                                .CellTag = Val(varFilterResult(0)("SQty_On_Hand"))
                                                                TextBoxStockQty.Text = Format((Val(varFilterResult(0)("SQty_On_Hand")) / Val(MultiProductHelp.ConQty(i))), "#0.00")
                                                            End If
                                                        End If
                                                    End If
                                                End If

                                                ' Tax shares and ledger lookups follow the same
                                                ' rules as in the empty-row branches.
                                                .Row = ixd
                                                .Col = COLGSTPer
                                                .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                                .CellType = CellTypeConstants.CellTypeStaticText
                                                .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                                                .Col = COLCGSTPer
                                                .Text = Format(Val(MultiProductHelp.CGSTPer(i)), Gen_Roundoff_Format)
                                                Dim TaxPer As Single = Format(Val(MultiProductHelp.CGSTPer(i)), Gen_Roundoff_Format)
                                                .CellType = CellTypeConstants.CellTypeStaticText
                                                If Val(.Text) <> 0 Then
                                                    Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & TaxPer & "' AND TaxCat = 'CGST' ")
                                                    If rowTax.Length > 0 Then
                                                        .Col = COLCGSTDesc
                                                        .Text = Trim(rowTax(0)("Customer_Name"))
                                                        .CellTag = Val(rowTax(0)("Customer_Id"))
                                                    Else
                                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                    End If
                                                End If
                                                .Col = COLSGSTPer
                                                .Text = Format(Val(MultiProductHelp.SGSTPer(i)), Gen_Roundoff_Format)
                                                Dim TaxSPer As Single = Format(Val(MultiProductHelp.SGSTPer(i)), Gen_Roundoff_Format)
                                                .CellType = CellTypeConstants.CellTypeStaticText
                                                If Val(.Text) <> 0 Then
                                                    Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & TaxSPer & "' AND TaxCat = 'SGST' ")
                                                    If rowTax.Length > 0 Then
                                                        .Col = COLSGSTDesc
                                                        .Text = Trim(rowTax(0)("Customer_Name"))
                                                        .CellTag = Val(rowTax(0)("Customer_Id"))
                                                    Else
                                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                    End If
                                                End If
                                                .Col = COLIGSTPer
                                                .Text = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                                Dim IgstTaxPer As Single = Format(Val(MultiProductHelp.Tax_Percentage(i)), Gen_Roundoff_Format)
                                                .CellType = CellTypeConstants.CellTypeStaticText
                                                If Val(.Text) <> 0 Then
                                                    Dim rowTax() As DataRow = DsTaxDet.Tables(0).Select(" TaxPer ='" & IgstTaxPer & "' AND TaxCat = 'IGST' ")
                                                    If rowTax.Length > 0 Then
                                                        .Col = COLIGSTDesc
                                                        .Text = Trim(rowTax(0)("Customer_Name"))
                                                        .CellTag = Val(rowTax(0)("Customer_Id"))
                                                    Else
                                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                    End If
                                                End If
                                                ' ixd advances only for products written on this
                                                ' branch. The row's own product never takes a row of
                                                ' its own, and the next product fills the next free
                                                ' slot.
                                                ixd = ixd + 1
                                            End If
                                        Next
                                    End If
                                    objlookup = Nothing
                                    MultiProductHelp = Nothing
                                    MultiProductHelp = Nothing
                                    GridCalculationRows(GridDetails.ActiveRow)
                                    TotalCallAmt(GridDetails.ActiveRow)
                                    GetStockRow(GridDetails.ActiveRow)
                                End If
                            End If
                        End If
                        ' Focus goes back to the description cell of the active row whenever that
                        ' row is not tied to a document, whether or not a lookup ran.
                        .Row = .ActiveRow
                        .Col = COLDesc
                        .Focus()
                    End If
                ' strConstsql is still empty at this point, so the secondary-unit search is
                ' unfiltered.
                Case COLSec_Unit
                    'UOM Code Help
                    Dim objlookup As New clsGblSearch
                    Dim UOMHelp As clsGblSearch.ELMEVEX_UOMType
                    ' The search text is the trimmed secondary-unit text of row lngActRow, and the
                    ' result is written back to that same row.
                    .Row = lngActRow
                    .Col = COLSec_Unit
                    UOMHelp = objlookup.ELMEVEX_UOMHelp(Trim(.Text), strConstsql)
                    ' A cancelled search leaves the cell unchanged. Unlike the actual-unit column,
                    ' choosing a secondary unit runs no stock display, conversion or recalculation
                    ' here.
                    If UOMHelp.Ret = True Then
                        .Row = lngActRow
                        .Col = COLSec_Unit
                        .Text = Trim(UOMHelp.UOM_Description)
                        ' The tag stores the unit id as trimmed text rather than as a number.
                        .CellTag = Trim(UOMHelp.UOM_Id)
                    End If
                    objlookup = Nothing
                    UOMHelp = Nothing
                ' The actual-unit search is limited to the units of the row's product. With no
                ' product, with no units, or when UOM is "F1", every unit is offered.
                Case COLAct_Unit
                    ' The filter is cleared here, so only the product's unit list can narrow this
                    ' search.
                    strConstsql = ""
                    Dim strAct_Unit As String = ""
                    Dim objlookup As New clsGblSearch
                    Dim UOMHelp As clsGblSearch.ELMEVEX_UOMType
                    .Row = .ActiveRow
                    .Col = COLDesc
                    ' The product comes from the active row's description tag. A row with no
                    ' product leaves strAct_Unit empty, and the search gets no unit clause.
                    If Val(.CellTag) <> 0 Then
                        ' Get_Product_UOM returns the product's unit ids in a form that is placed
                        ' directly inside the In clause.
                        strAct_Unit = Get_Product_UOM(Val(.CellTag))
                    End If
                    If strAct_Unit <> "" Then
                        ' Example: a product whose units come back as "3,7" gives " and UOM_Id in
                        ' (3,7)".
                        strConstsql = " and UOM_Id in (" & strAct_Unit & ")"
                    End If
                    .Row = lngActRow
                    .Col = COLAct_Unit
                    If UOM = "F1" Then
                        UOMHelp = objlookup.ELMEVEX_UOMHelp(Trim(.Text), "")
                    Else
                        UOMHelp = objlookup.ELMEVEX_UOMHelp(Trim(.Text), strConstsql)
                    End If

                    ' A cancelled search writes nothing and skips the stock display, conversion
                    ' and calculation.
                    If UOMHelp.Ret = True Then
                        .Row = lngActRow
                        .Col = COLAct_Unit
                        .Text = Trim(UOMHelp.UOM_Description)
                        .CellTag = Trim(UOMHelp.UOM_Id)
                        ' After a unit is chosen, stock is shown again and primary and secondary
                        ' values are converted before the row is recalculated. The calculation
                        ' therefore sees the converted values.
                        Show_Stock()
                        ' The conversion gets ActiveRow and the row calculation gets lngActRow, so
                        ' both work on the same row only when the lookup was started from the
                        ' active row.
                        ConvertPri_Sec_Values_UOM(GridDetails.ActiveRow)
                        GridCalculation(lngActRow)
                    End If
                    objlookup = Nothing
                    UOMHelp = Nothing
                Case COLOrderNo
                    ' The order and proforma columns hand over to their own helpers; no filter
                    ' built in this method is passed to them.
                    OrderNo_Help_Grid()
                Case COLPINo
                    PINo_Help()
                Case COLCustDCNo
                    ' Chellans are limited to this warehouse, company, branch and customer, and
                    ' cancelled chellans are left out.
                    strConstsql = strConstsql & " and DCH.Warehouse_Id= " & Val(TxtWarehouse.Tag)
                    strConstsql = strConstsql & " and DCH.Company_Id = " & Val(gblCompDet.CompanyId)
                    strConstsql = strConstsql & " and DCH.CBranch_Id = " & Val(gblBranchId)
                    strConstsql = strConstsql & " and DCH.Customer_Id = " & Val(TextBoxCustomerName.Tag)
                    strConstsql = strConstsql & " and DCH.Cancellation = 'N'"
                    ' When all chellans are requested and a branch is chosen, only that branch's
                    ' chellans are listed.
                    If CheckBoxAllDC.Checked = True Then
                        If Val(TextBoxBranch.Tag) <> 0 Then
                            ' The branch tag goes into the clause as quoted text, unlike the
                            ' numeric clauses above.
                            strConstsql = strConstsql & " and DCH.Branch_Id = '" & TextBoxBranch.Tag & "'"
                        End If
                    End If
                    ' A chosen delivery-to party further limits the list to chellans for that
                    ' consignee.
                    If Val(TextBoxDeliveryToName.Tag) <> 0 Then
                        ' The consignee id is likewise quoted text, taken straight from the tag.
                        strConstsql = strConstsql & " and DCH.Consignee_Id = '" & TextBoxDeliveryToName.Tag & "'"
                    End If
                    Dim dcrefno As String = ""
                    Dim intcntdc As Integer
                    ' Chellan detail ids already on the bill are gathered from the COLVouRef tags
                    ' so those lines are not offered again.
                    For intcntdc = 0 To GridDetails.MaxRows
                        GridDetails.Row = intcntdc
                        GridDetails.Col = COLVouRef
                        If Val(GridDetails.CellTag) <> 0 Then
                            ' Example: tags 101 and 102 on two rows build "101,102,". The trailing
                            ' comma is cut before the Not in clause is added.
                            dcrefno = dcrefno & Val(GridDetails.CellTag) & ","
                        End If
                    Next
                    ' For new and edited bills, chellan lines already on the bill are excluded,
                    ' and only lines with quantity still left to bill are shown. Example: a
                    ' chellan line of 10 with 6 sold still appears, while one with 10 sold does
                    ' not. With DCPendingForPIRequired "N", lines already raised on a proforma
                    ' invoice are hidden too.
                    If Optype = "New" Or Optype = "Edit" Then
                        If Len(Trim(dcrefno)) > 0 Then
                            Dim Lenrefno As String = dcrefno
                            Dim Lenrefno1 = Lenrefno.Length
                            dcrefno = VB.Left(Lenrefno, Lenrefno1 - 1)
                            strConstsql = strConstsql & " And DCD.Delivery_Chellan_Detail_Id Not in (" & dcrefno & ")"
                            strConstsql = strConstsql + " And Quantity > SaleQty "
                            If DCPendingForPIRequired = "N" Then
                                strConstsql = strConstsql + "and PF_Inv_Raised = 'N'"
                            End If
                        Else
                            strConstsql = strConstsql + " And Quantity > SaleQty "
                            If DCPendingForPIRequired = "N" Then
                                strConstsql = strConstsql + "and PF_Inv_Raised = 'N'"
                            End If
                        End If
                    ElseIf Optype = "Edit" Then
                        If Len(Trim(dcrefno)) > 0 Then
                            Dim Lenrefno As String = dcrefno
                            Dim Lenrefno1 = Lenrefno.Length
                            dcrefno = VB.Left(Lenrefno, Lenrefno1 - 1)
                            strConstsql = strConstsql + " And Quantity > SaleQty "
                            If DCPendingForPIRequired = "N" Then
                                strConstsql = strConstsql + "and PF_Inv_Raised = 'N'"
                            End If
                        End If
                    End If
                    ' The delivery type must match the bill's local or export choice.
                    If RbtLocal.Checked = True Then
                        strConstsql = strConstsql + "and DeliveryType = 'L'"
                    ElseIf RbtExport.Checked = True Then
                        strConstsql = strConstsql + "and DeliveryType = 'E'"
                    End If
                    Dim objlookup As New clsGblSearch
                    Dim DChellanHelp As clsGblSearch.ELMEVEX_SalesBillMultiDeliveryChellanType
                    .Row = lngActRow
                    .Col = COLCustDCNo
                    ' The cell's number is passed as the starting search text. A blank or zero
                    ' cell passes an empty string.
                    DChellanHelp = objlookup.ELMEVEX_SalesBillMultipleDeliveryChellanHelp(IIf(Val(.Text) <> 0, Val(.Text), ""), strConstsql)
                    If DChellanHelp.Ret = True Then
                        ' IIf returns a Boolean that Trim turns into "True" or "False", which is
                        ' converted back when assigned to Checked. The flag is read from
                        ' IgstApplicable at index Cnt.
                        ChckboxIgstapplicable.Checked = Trim(IIf(DChellanHelp.IgstApplicable(Cnt) = "Y", True, False))
                    End If
                    'To get DC_No
                    Dim TotDCCharge As Double
                    Dim DCNo As String = ""
                    Dim DCId As String = ""
                    Dim DeliveryChellan As String = ""
                    ' Picked chellans are collected into number and id lists, and their round-off
                    ' amounts are netted by sign: "+" adds and anything else subtracts. Example:
                    ' +0.40, -0.25 and +0.10 net to 0.25.
                    For Intcnt As Integer = 0 To UBound(DChellanHelp.Delivery_Chellan_No)
                        ' Chellan numbers and ids go through Val, so both lists hold plain
                        ' numbers. Example: picks 15 and 16 with ids 201 and 202 build "15,16,"
                        ' and "201,202," before the trailing commas are cut.
                        DCNo = DCNo & Val(DChellanHelp.Delivery_Chellan_No(Intcnt)) & ","
                        DCId = DCId & Val(DChellanHelp.Delivery_Chellan_Id(Intcnt)) & ","
                        ' Only an exact "+" after trimming adds; a blank or any other sign
                        ' subtracts, as "-" does.
                        If Trim(DChellanHelp.RoundOff(Intcnt)) = "+" Then
                            TotDCCharge = TotDCCharge + Val(DChellanHelp.RoundOffAmt(Intcnt))
                        Else
                            TotDCCharge = TotDCCharge - Val(DChellanHelp.RoundOffAmt(Intcnt))
                        End If
                    Next
                    ' The trailing commas are cut off both lists. The net round-off goes to the
                    ' bill as an absolute amount, with its sign in the combo: index 0 for a
                    ' positive total, index 1 for zero or negative. Example: a net of -0.15 shows
                    ' 0.15 with index 1.
                    If Len(Trim(DCNo)) > 0 Then
                        Dim LenNo As String = DCNo
                        Dim LenNo1 = LenNo.Length
                        DCNo = VB.Left(LenNo, LenNo1 - 1)
                        Dim LenId As String = DCId
                        Dim LenId1 = LenId.Length
                        DCId = VB.Left(LenId, LenId1 - 1)
                        DeliveryChellan = " And DC.Delivery_Chellan_No in (" & DCNo & ")"
                        ' getId is not local, so the picked chellan id list outlives this call.
                        getId = DCId.ToString
                        ' Math.Abs gives a Double that is written as text without fixed decimals,
                        ' so a net of 0.25 shows 0.25 and 0.5 shows 0.5.
                        txtRoundOff.Text = Math.Abs(TotDCCharge)
                        If TotDCCharge > 0 Then
                            cmbRoundOff.SelectedIndex = 0
                        Else
                            cmbRoundOff.SelectedIndex = 1
                        End If
                    End If
                    If InvoiceType = "R" Then
                        strConstsql = strConstsql & " and Type = '" + InvoiceType + "'"
                    ElseIf WithODC = "Y" Then
                        strConstsql = strConstsql & " and Type = '" + InvoiceType + "'"
                    End If
                    ' The clause passed to Retrive_New always carries the customer filter. When
                    ' chellans were picked, it first limits them to those numbers. Example:
                    ' chellans 15 and 16 for customer 42 give " And DC.Delivery_Chellan_No in
                    ' (15,16) And DC.Customer_Id = 42".
                    DeliveryChellan = DeliveryChellan & " And DC.Customer_Id = " & Val(TextBoxCustomerName.Tag)
                    ' When no chellan numbers were collected, Retrive_New gets only the customer
                    ' clause, for example " And DC.Customer_Id = 42".
                    Retrive_New(DeliveryChellan)
                    If DChellanHelp.Ret = True Then
                        ' The branch is read from the first picked chellan only. A failed query
                        ' gives an empty DataSet, which the check below skips.
                        DS = ExecuateQuery("select DH.Branch_Id,Branch_Name from elmevex_delivery_chellan_header  as DH inner join elmevex_branch_mst AS BM on DH.Branch_Id=BM.Branch_Id where Delivery_Chellan_Id=" & DChellanHelp.Delivery_Chellan_Id(0) & " ")
                        If DS Is Nothing Then Exit Sub
                        If DS.Tables.Count <> 0 Then
                        End If
                    End If
            End Select
        End With
    End Sub
End Class
End Namespace
